/*
 * Receives the ZipSplitterX control's events through the IZipSplitterXEvents interface and
 * forwards each one to the owning AxZipSplitterX wrapper. Each handler packs its arguments into an
 * event-argument object, or a plain EventArgs when the event has no arguments. It then calls the
 * parent's matching RaiseOn method with the parent as sender. For parameters passed by ref, it
 * copies the possibly changed fields back afterwards so the caller sees the subscriber's decision.
 * Warning 1591 about missing XML doc comments is turned off for the whole file and turned back on
 * at its end.
 */
#pragma warning disable 1591

namespace AxZTVXSuite
{
    using DispatchWrapper = System.Runtime.InteropServices.DispatchWrapper;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    using ZTVXSuite;
    using System;

    /// <summary>
    /// Argument object for OnExcludeFile; it holds only the excluded file name in a public field.
    /// Because the matching handler has no ref parameter, nothing written to this field is passed
    /// back to the caller.
    /// </summary>
    public class IZipSplitterXEvents_OnExcludeFileEvent
    {
        public string fileName;

        public IZipSplitterXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    /// <summary>
    ///AxHost infrastructure for 'ZipSplitterX'.
    ///</summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxZipSplitterXEventMulticaster : IZipSplitterXEvents
    {
        /// <summary>
        /// Wrapper that receives every forwarded event, stored once by the constructor; each
        /// handler dereferences it, so a null parent makes any event throw NullReferenceException.
        /// </summary>
        private AxZipSplitterX parent;

        public AxZipSplitterXEventMulticaster(AxZipSplitterX parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Both progress values arrive as short and are handed on unchanged; nothing flows back to
        /// the caller.
        /// </summary>
        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            IZipSplitterXEvents_OnProgressEvent e = new IZipSplitterXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent,e);
        }

        /// <summary>
        /// Subscribers may rename the next volume and cancel, so both values start in the event
        /// object and are read back after the raise.
        /// </summary>
        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IZipSplitterXEvents_OnNextVolumeEvent e = new IZipSplitterXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent,e);
            // Reading back only after RaiseOnOnNextVolume returns is what lets a subscriber's
            // change reach the caller; if a subscriber sets e.volumeName to "part2" and e.cancel
            // to true, the caller's volumeName becomes "part2" and cancel becomes true.
            volumeName = e.volumeName;
            cancel = e.cancel;
        }

        public virtual void OnSplitNewVolume(int index, string newVolumeName)
        {
            IZipSplitterXEvents_OnSplitNewVolumeEvent e = new IZipSplitterXEvents_OnSplitNewVolumeEvent(index, newVolumeName);
            parent.RaiseOnOnSplitNewVolume(parent,e);
        }

        /// <summary>
        /// The volume name is input only, while deleteToRecycleBin is seeded from the caller and
        /// replaced by whatever a subscriber left in the event object.
        /// </summary>
        public virtual void OnSplitDeleteVolume(string volumeName, ref bool deleteToRecycleBin)
        {
            IZipSplitterXEvents_OnSplitDeleteVolumeEvent e = new IZipSplitterXEvents_OnSplitDeleteVolumeEvent(volumeName, deleteToRecycleBin);
            parent.RaiseOnOnSplitDeleteVolume(parent,e);
            deleteToRecycleBin = e.deleteToRecycleBin;
        }

        /// <summary>
        /// The cancel flag is seeded from the caller's value, so if no subscriber touches e.cancel
        /// the caller gets its original value back.
        /// </summary>
        public virtual void OnSplitBegin(string archive, string tempFileName, ref bool cancel)
        {
            IZipSplitterXEvents_OnSplitBeginEvent e = new IZipSplitterXEvents_OnSplitBeginEvent(archive, tempFileName, cancel);
            parent.RaiseOnOnSplitBegin(parent,e);
            cancel = e.cancel;
        }

        public virtual void OnSplitEnd(int volumesCreated)
        {
            IZipSplitterXEvents_OnSplitEndEvent e = new IZipSplitterXEvents_OnSplitEndEvent(volumesCreated);
            parent.RaiseOnOnSplitEnd(parent,e);
        }

        public virtual void OnSplitProgress(short byFile, short byArchive)
        {
            IZipSplitterXEvents_OnSplitProgressEvent e = new IZipSplitterXEvents_OnSplitProgressEvent(byFile, byArchive);
            parent.RaiseOnOnSplitProgress(parent,e);
        }

        /// <summary>
        /// The extract flag is copied back after the raise, letting a subscriber change whether
        /// this file is processed.
        /// </summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            IZipSplitterXEvents_OnBeginEvent e = new IZipSplitterXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent,e);
            extract = e.extract;
        }

        public virtual void OnDeleteFile(string fileName, int count, int maxCount)
        {
            IZipSplitterXEvents_OnDeleteFileEvent e = new IZipSplitterXEvents_OnDeleteFileEvent(fileName, count, maxCount);
            parent.RaiseOnOnDeleteFile(parent,e);
        }

        /// <summary>
        /// The caller's abort value is passed in and overwritten with e.abort after subscribers
        /// run.
        /// </summary>
        public virtual void OnDiskWriteProtectErr(ref bool abort)
        {
            IZipSplitterXEvents_OnDiskWriteProtectErrEvent e = new IZipSplitterXEvents_OnDiskWriteProtectErrEvent(abort);
            parent.RaiseOnOnDiskWriteProtectErr(parent,e);
            abort = e.abort;
        }

        /// <summary>
        /// Same round trip as the write-protect handler: abort goes into the event object and comes
        /// back out after the raise.
        /// </summary>
        public virtual void OnDiskInDrvErr(ref bool abort)
        {
            IZipSplitterXEvents_OnDiskInDrvErrEvent e = new IZipSplitterXEvents_OnDiskInDrvErrEvent(abort);
            parent.RaiseOnOnDiskInDrvErr(parent,e);
            abort = e.abort;
        }

        /// <summary>
        /// overwriteMode is a ztvOverwriteMode value. A subscriber may replace it, and the new
        /// value is written to the caller's ref parameter.
        /// </summary>
        public virtual void OnDiskSpanFileExists(string fileName, DateTime fileDate, ref ztvOverwriteMode overwriteMode)
        {
            IZipSplitterXEvents_OnDiskSpanFileExistsEvent e = new IZipSplitterXEvents_OnDiskSpanFileExistsEvent(fileName, fileDate, overwriteMode);
            parent.RaiseOnOnDiskSpanFileExists(parent,e);
            overwriteMode = e.overwriteMode;
        }

        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            IZipSplitterXEvents_OnEndEvent e = new IZipSplitterXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent,e);
        }

        /// <summary>
        /// Error details, including the numeric eCode, are forwarded one way; a subscriber cannot
        /// change the outcome through this handler.
        /// </summary>
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IZipSplitterXEvents_OnErrorEvent e = new IZipSplitterXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent,e);
        }

        public virtual void OnRecurseDir(string directory)
        {
            IZipSplitterXEvents_OnRecurseDirEvent e = new IZipSplitterXEvents_OnRecurseDirEvent(directory);
            parent.RaiseOnOnRecurseDir(parent,e);
        }

        public virtual void OnInsertDisk(string volumeName, ref bool cancel)
        {
            IZipSplitterXEvents_OnInsertDiskEvent e = new IZipSplitterXEvents_OnInsertDiskEvent(volumeName, cancel);
            parent.RaiseOnOnInsertDisk(parent,e);
            cancel = e.cancel;
        }

        public virtual void OnNonWriteableArchive(string archiveFile, ref bool writeToFile)
        {
            IZipSplitterXEvents_OnNonWriteableArchiveEvent e = new IZipSplitterXEvents_OnNonWriteableArchiveEvent(archiveFile, writeToFile);
            parent.RaiseOnOnNonWriteableArchive(parent,e);
            writeToFile = e.writeToFile;
        }

        public virtual void OnRead(int offset, int filenum)
        {
            IZipSplitterXEvents_OnReadEvent e = new IZipSplitterXEvents_OnReadEvent(offset, filenum);
            parent.RaiseOnOnRead(parent,e);
        }

        /// <summary>
        /// Two values come back here: the replacement name and the rename flag, both read from the
        /// event object after the raise.
        /// </summary>
        public virtual void OnRenameDupeFile(string fileName, ref string newFileName, ref bool rename)
        {
            IZipSplitterXEvents_OnRenameDupeFileEvent e = new IZipSplitterXEvents_OnRenameDupeFileEvent(fileName, newFileName, rename);
            parent.RaiseOnOnRenameDupeFile(parent,e);
            newFileName = e.newFileName;
            rename = e.rename;
        }

        /// <summary>
        /// Events without arguments pass a fresh EventArgs, so subscribers get only the sender.
        /// </summary>
        public virtual void OnActivate()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnActivate(parent,e);
        }

        public virtual void OnDeactivate()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnDeactivate(parent,e);
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IZipSplitterXEvents_OnElapsedTimeEvent e = new IZipSplitterXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent,e);
        }

        /// <summary>
        /// Like OnSplitBegin, the cancel flag goes in through the event object and is read back
        /// once subscribers have run.
        /// </summary>
        public virtual void OnTmpFileMoveBegin(string archive, string tempFileName, ref bool cancel)
        {
            IZipSplitterXEvents_OnTmpFileMoveBeginEvent e = new IZipSplitterXEvents_OnTmpFileMoveBeginEvent(archive, tempFileName, cancel);
            parent.RaiseOnOnTmpFileMoveBegin(parent,e);
            cancel = e.cancel;
        }

        public virtual void OnTmpFileMoveEnd()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnOnTmpFileMoveEnd(parent,e);
        }

        /// <summary>
        /// Disk space figures arrive as strings and are passed through as they are; only cancel is
        /// written back to the caller.
        /// </summary>
        public virtual void OnClearDisk(string drive, string requiredSpace, string freeSpace, string totalSpace, ref bool cancel)
        {
            IZipSplitterXEvents_OnClearDiskEvent e = new IZipSplitterXEvents_OnClearDiskEvent(drive, requiredSpace, freeSpace, totalSpace, cancel);
            parent.RaiseOnOnClearDisk(parent,e);
            cancel = e.cancel;
        }

        public virtual void OnFileScanStatus(string fileName, int filesCount, string filesSize)
        {
            IZipSplitterXEvents_OnFileScanStatusEvent e = new IZipSplitterXEvents_OnFileScanStatusEvent(fileName, filesCount, filesSize);
            parent.RaiseOnOnFileScanStatus(parent,e);
        }

        /// <summary>
        /// Old and new file details travel one way; the replace flag is the only value returned to
        /// the caller.
        /// </summary>
        public virtual void OnReplaceFile(string fileName, string newFileName, DateTime oldDate, DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, ref bool replace)
        {
            IZipSplitterXEvents_OnReplaceFileEvent e = new IZipSplitterXEvents_OnReplaceFileEvent(fileName, newFileName, oldDate, newDate, fileSize, newFileSize, attr, newAttr, replace);
            parent.RaiseOnOnReplaceFile(parent,e);
            replace = e.replace;
        }

        /// <summary>
        /// The one-way exclusion notice uses the argument class declared above.
        /// </summary>
        public virtual void OnExcludeFile(string fileName)
        {
            IZipSplitterXEvents_OnExcludeFileEvent e = new IZipSplitterXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent,e);
        }
    }
}

#pragma warning restore 1591
