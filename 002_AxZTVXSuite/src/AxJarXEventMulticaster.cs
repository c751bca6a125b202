/*
 * Turns each callback of the COM event interface ZTVXSuite.IJarXEvents into a .NET event raised on
 * an owning AxJarX. AxJarXEventMulticaster receives each callback, packs its arguments into a
 * matching event-argument object and passes it to the parent's RaiseOnOn… method for that event,
 * with the parent itself as sender. For callbacks with ref parameters, the argument object's field
 * is read back after the raise call returns, so a handler's choice reaches the caller.
 * IJarXEvents_OnExcludeFileEvent is the argument object for the exclude-file callback.
 */
namespace AxZTVXSuite {
    /// <summary>
    /// Carries the one value of the exclude-file callback; OnExcludeFile builds it and hands it to
    /// the parent unchanged.
    /// </summary>
    public class IJarXEvents_OnExcludeFileEvent {
        public string fileName;
        
        public IJarXEvents_OnExcludeFileEvent(string fileName) {
            this.fileName = fileName;
        }
    }
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM callers
    /// reach this object only through the event interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxJarXEventMulticaster : ZTVXSuite.IJarXEvents {
        
        /// <summary>
        /// Every callback forwards to this control, so it must be set before the first callback;
        /// the constructor does not check it, and a null value makes each callback throw
        /// NullReferenceException.
        /// </summary>
        private AxJarX parent;
        
        public AxJarXEventMulticaster(AxJarX parent) {
            this.parent = parent;
        }
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            AxZTVXSuite.IJarXEvents_OnErrorEvent e = new AxZTVXSuite.IJarXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            this.parent.RaiseOnOnError(parent, e);
        }
        
        public virtual void OnTmpFileProgress(short progressByFile, short progressByArchive) {
            AxZTVXSuite.IJarXEvents_OnTmpFileProgressEvent e = new AxZTVXSuite.IJarXEvents_OnTmpFileProgressEvent(progressByFile, progressByArchive);
            this.parent.RaiseOnOnTmpFileProgress(parent, e);
        }

        /// <summary>
        /// The incoming cancel value seeds e.cancel, so a handler that leaves it alone passes the
        /// original value back unchanged.
        /// </summary>
        public virtual void OnTmpFileMoveBegin(string archive, string tempFileName, ref bool cancel) {
            AxZTVXSuite.IJarXEvents_OnTmpFileMoveBeginEvent e = new AxZTVXSuite.IJarXEvents_OnTmpFileMoveBeginEvent(archive, tempFileName, cancel);
            this.parent.RaiseOnOnTmpFileMoveBegin(parent, e);
            // Copied back only after the raise call returns, so the value seen by the caller is
            // whatever the last handler left in e.cancel.
            cancel = e.cancel;
        }
        
        public virtual void OnTmpFileMoveEnd() {
            // Callbacks without arguments still send a new EventArgs instance, so the raise
            // methods always get a non-null argument.
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnTmpFileMoveEnd(parent, e);
        }
        
        /// <summary>
        /// Same write-back pattern as the temp-file move: extract goes in through the event object
        /// and is returned from e.extract after the handlers run.
        /// </summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            AxZTVXSuite.IJarXEvents_OnBeginEvent e = new AxZTVXSuite.IJarXEvents_OnBeginEvent(fileName, count, extract);
            this.parent.RaiseOnOnBegin(parent, e);
            extract = e.extract;
        }
        
        public virtual void OnDeleteFile(string fileName, int count, int maxCount) {
            AxZTVXSuite.IJarXEvents_OnDeleteFileEvent e = new AxZTVXSuite.IJarXEvents_OnDeleteFileEvent(fileName, count, maxCount);
            this.parent.RaiseOnOnDeleteFile(parent, e);
        }
        
        public virtual void OnDiskWriteProtectErr(ref bool abort) {
            AxZTVXSuite.IJarXEvents_OnDiskWriteProtectErrEvent e = new AxZTVXSuite.IJarXEvents_OnDiskWriteProtectErrEvent(abort);
            this.parent.RaiseOnOnDiskWriteProtectErr(parent, e);
            abort = e.abort;
        }
        
        public virtual void OnDiskInDrvErr(ref bool abort) {
            AxZTVXSuite.IJarXEvents_OnDiskInDrvErrEvent e = new AxZTVXSuite.IJarXEvents_OnDiskInDrvErrEvent(abort);
            this.parent.RaiseOnOnDiskInDrvErr(parent, e);
            abort = e.abort;
        }
        
        /// <summary>
        /// Here the value written back is an overwrite mode rather than a flag, so a handler can
        /// pick any ztvOverwriteMode member for the existing span file.
        /// </summary>
        public virtual void OnDiskSpanFileExists(string fileName, System.DateTime fileDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            AxZTVXSuite.IJarXEvents_OnDiskSpanFileExistsEvent e = new AxZTVXSuite.IJarXEvents_OnDiskSpanFileExistsEvent(fileName, fileDate, overwriteMode);
            this.parent.RaiseOnOnDiskSpanFileExists(parent, e);
            overwriteMode = e.overwriteMode;
        }
        
        /// <summary>
        /// The CRC result is only reported; nothing is copied back, so handlers cannot change it.
        /// </summary>
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            AxZTVXSuite.IJarXEvents_OnEndEvent e = new AxZTVXSuite.IJarXEvents_OnEndEvent(fileName, cRC_PASS);
            this.parent.RaiseOnOnEnd(parent, e);
        }
        
        public virtual void OnRecurseDir(string directory) {
            AxZTVXSuite.IJarXEvents_OnRecurseDirEvent e = new AxZTVXSuite.IJarXEvents_OnRecurseDirEvent(directory);
            this.parent.RaiseOnOnRecurseDir(parent, e);
        }
        
        public virtual void OnInsertDisk(string volumeName, ref bool cancel) {
            AxZTVXSuite.IJarXEvents_OnInsertDiskEvent e = new AxZTVXSuite.IJarXEvents_OnInsertDiskEvent(volumeName, cancel);
            this.parent.RaiseOnOnInsertDisk(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void OnNonWriteableArchive(string archiveFile, ref bool writeToFile) {
            AxZTVXSuite.IJarXEvents_OnNonWriteableArchiveEvent e = new AxZTVXSuite.IJarXEvents_OnNonWriteableArchiveEvent(archiveFile, writeToFile);
            this.parent.RaiseOnOnNonWriteableArchive(parent, e);
            writeToFile = e.writeToFile;
        }
        
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            AxZTVXSuite.IJarXEvents_OnProgressEvent e = new AxZTVXSuite.IJarXEvents_OnProgressEvent(progressByFile, progressByArchive);
            this.parent.RaiseOnOnProgress(parent, e);
        }
        
        public virtual void OnRead(int offset, int filenum) {
            AxZTVXSuite.IJarXEvents_OnReadEvent e = new AxZTVXSuite.IJarXEvents_OnReadEvent(offset, filenum);
            this.parent.RaiseOnOnRead(parent, e);
        }
        
        /// <summary>
        /// Two ref values travel through one event object; both are read back after the raise call,
        /// so a handler can supply a new name and decide whether to rename in one pass.
        /// </summary>
        public virtual void OnRenameDupeFile(string fileName, ref string newFileName, ref bool rename) {
            AxZTVXSuite.IJarXEvents_OnRenameDupeFileEvent e = new AxZTVXSuite.IJarXEvents_OnRenameDupeFileEvent(fileName, newFileName, rename);
            this.parent.RaiseOnOnRenameDupeFile(parent, e);
            // Assigned before rename, so a handler that sets rename without touching newFileName
            // returns the name that came in.
            newFileName = e.newFileName;
            rename = e.rename;
        }
        
        public virtual void OnActivate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnActivate(parent, e);
        }
        
        public virtual void OnDeactivate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnDeactivate(parent, e);
        }
        
        public virtual void OnElapsedTime(float elapsedTime) {
            AxZTVXSuite.IJarXEvents_OnElapsedTimeEvent e = new AxZTVXSuite.IJarXEvents_OnElapsedTimeEvent(elapsedTime);
            this.parent.RaiseOnOnElapsedTime(parent, e);
        }
        
        /// <summary>
        /// Only replace is written back; the old and new dates, sizes and attributes are passed for
        /// the handler to compare and are not returned.
        /// </summary>
        public virtual void OnReplaceFile(string fileName, string newFileName, System.DateTime oldDate, System.DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, ref bool replace) {
            AxZTVXSuite.IJarXEvents_OnReplaceFileEvent e = new AxZTVXSuite.IJarXEvents_OnReplaceFileEvent(fileName, newFileName, oldDate, newDate, fileSize, newFileSize, attr, newAttr, replace);
            this.parent.RaiseOnOnReplaceFile(parent, e);
            replace = e.replace;
        }
        
        public virtual void OnFileScanStatus(string fileName, int filesCount, string filesSize) {
            AxZTVXSuite.IJarXEvents_OnFileScanStatusEvent e = new AxZTVXSuite.IJarXEvents_OnFileScanStatusEvent(fileName, filesCount, filesSize);
            this.parent.RaiseOnOnFileScanStatus(parent, e);
        }
        
        /// <summary>
        /// The space figures arrive as strings and are passed on as they are; only cancel comes
        /// back to the caller.
        /// </summary>
        public virtual void OnClearDisk(string drive, string requiredSpace, string freeSpace, string totalSpace, ref bool cancel) {
            AxZTVXSuite.IJarXEvents_OnClearDiskEvent e = new AxZTVXSuite.IJarXEvents_OnClearDiskEvent(drive, requiredSpace, freeSpace, totalSpace, cancel);
            this.parent.RaiseOnOnClearDisk(parent, e);
            cancel = e.cancel;
        }
        
        /// <summary>
        /// One-way notification like OnRecurseDir: the file name is forwarded and no value flows
        /// back.
        /// </summary>
        public virtual void OnExcludeFile(string fileName) {
            AxZTVXSuite.IJarXEvents_OnExcludeFileEvent e = new AxZTVXSuite.IJarXEvents_OnExcludeFileEvent(fileName);
            this.parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
}
