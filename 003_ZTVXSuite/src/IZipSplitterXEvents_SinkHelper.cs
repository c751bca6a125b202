/*
 * Receives calls from a COM component through the IZipSplitterXEvents interface and relays each
 * one to a matching .NET delegate. Every event method checks its own delegate field and invokes
 * that delegate with the same arguments when it is set. When the field is empty, the call returns
 * at once and any ref arguments keep the values the caller supplied. The delegate fields are
 * public, so code holding an instance attaches or removes a handler by assigning to the field, and
 * each event is handled independently of the others. The only other state is an integer field,
 * which the constructor sets to zero.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    /// <summary>
    /// ClassInterfaceType.None stops interop from generating a class interface, so COM sees this
    /// object only through IZipSplitterXEvents. FHidden marks the type as hidden in the type
    /// library, so browsers do not list it.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IZipSplitterXEvents_SinkHelper : IZipSplitterXEvents
    {
        /// <summary>
        /// There is one delegate per event method, and each stays null until something assigns it.
        /// A null field means the event is dropped. Several handlers combined into one field run in
        /// order, and for events with ref parameters each later handler sees the value the previous
        /// one left.
        /// </summary>
        public IZipSplitterXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IZipSplitterXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IZipSplitterXEvents_OnSplitNewVolumeEventHandler m_OnSplitNewVolumeDelegate;
        public IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler m_OnSplitDeleteVolumeDelegate;
        public IZipSplitterXEvents_OnSplitBeginEventHandler m_OnSplitBeginDelegate;
        public IZipSplitterXEvents_OnSplitEndEventHandler m_OnSplitEndDelegate;
        public IZipSplitterXEvents_OnSplitProgressEventHandler m_OnSplitProgressDelegate;
        public IZipSplitterXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IZipSplitterXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        public IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler m_OnDiskWriteProtectErrDelegate;
        public IZipSplitterXEvents_OnDiskInDrvErrEventHandler m_OnDiskInDrvErrDelegate;
        public IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler m_OnDiskSpanFileExistsDelegate;
        public IZipSplitterXEvents_OnEndEventHandler m_OnEndDelegate;
        public IZipSplitterXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IZipSplitterXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        public IZipSplitterXEvents_OnInsertDiskEventHandler m_OnInsertDiskDelegate;
        public IZipSplitterXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        public IZipSplitterXEvents_OnReadEventHandler m_OnReadDelegate;
        public IZipSplitterXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        public IZipSplitterXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IZipSplitterXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IZipSplitterXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        public IZipSplitterXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        public IZipSplitterXEvents_OnClearDiskEventHandler m_OnClearDiskDelegate;
        public IZipSplitterXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        public IZipSplitterXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        public IZipSplitterXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        /// <summary>
        /// Integer kept alongside the delegates; the constructor sets it to 0, and none of the
        /// event methods read or write it.
        /// </summary>
        public int m_dwCookie;
        #region IZipSplitterXEvents_Event Members
        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            // Both progress values arrive as short and are forwarded without scaling or range
            // checks, so the handler receives exactly the numbers the component sent.
            if (m_OnProgressDelegate != null)
            {
                m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }

        /// <summary>
        /// The ref parameters VolumeName and Cancel are passed straight through to the handler. Whatever the
        /// handler assigns is what the component reads back once this method returns.
        /// </summary>
        public void OnNextVolume(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel)
        {
            // With no handler, VolumeName and Cancel go back unchanged, so the outcome rests
            // entirely on the values the component passed in. VolumeID and fExists are input only.
            if (m_OnNextVolumeDelegate != null)
            {
                m_OnNextVolumeDelegate(ref VolumeName, VolumeID, fExists, ref Cancel);
            }
        }

        /// <summary>
        /// Notification only: neither argument is by reference, so nothing the handler does is
        /// reported back through this call.
        /// </summary>
        public void OnSplitNewVolume(int Index, string NewVolumeName)
        {
            if (m_OnSplitNewVolumeDelegate != null)
            {
                m_OnSplitNewVolumeDelegate(Index, NewVolumeName);
            }
        }

        /// <summary>
        /// If no handler is attached, DeleteToRecycleBin keeps the value the component passed in. Any decision
        /// carried by DeleteToRecycleBin then comes from the component's own default.
        /// </summary>
        public void OnSplitDeleteVolume(string VolumeName, ref bool DeleteToRecycleBin)
        {
            if (m_OnSplitDeleteVolumeDelegate != null)
            {
                m_OnSplitDeleteVolumeDelegate(VolumeName, ref DeleteToRecycleBin);
            }
        }

        /// <summary>
        /// Cancel is the only value the handler can hand back. Archive and TempFileName are passed
        /// by value, so changing them inside the handler has no effect here.
        /// </summary>
        public void OnSplitBegin(string Archive, string TempFileName, ref bool Cancel)
        {
            if (m_OnSplitBeginDelegate != null)
            {
                m_OnSplitBeginDelegate(Archive, TempFileName, ref Cancel);
            }
        }

        /// <summary>
        /// VolumesCreated is relayed as received, and the method returns nothing to the component.
        /// </summary>
        public void OnSplitEnd(int VolumesCreated)
        {
            if (m_OnSplitEndDelegate != null)
            {
                m_OnSplitEndDelegate(VolumesCreated);
            }
        }

        /// <summary>
        /// Uses the same two-short shape as OnProgress but its own delegate field, so attaching a
        /// handler to one does not deliver the other.
        /// </summary>
        public void OnSplitProgress(short ByFile, short ByArchive)
        {
            if (m_OnSplitProgressDelegate != null)
            {
                m_OnSplitProgressDelegate(ByFile, ByArchive);
            }
        }

        /// <summary>
        /// Extract is a ref flag the handler may change. If no handler is attached, the flag stays
        /// at the value the component passed. FileName and Count are input only.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract)
        {
            if (m_OnBeginDelegate != null)
            {
                m_OnBeginDelegate(FileName, Count, ref Extract);
            }
        }

        /// <summary>
        /// Count and MaxCount are forwarded unchanged, and nothing here checks how the two relate.
        /// </summary>
        public void OnDeleteFile(string FileName, int Count, int MaxCount)
        {
            if (m_OnDeleteFileDelegate != null)
            {
                m_OnDeleteFileDelegate(FileName, Count, MaxCount);
            }
        }

        /// <summary>
        /// This event has no data beyond the ref flag, so the handler's only effect on the
        /// component is the value it leaves in Abort.
        /// </summary>
        public void OnDiskWriteProtectErr(ref bool Abort)
        {
            if (m_OnDiskWriteProtectErrDelegate != null)
            {
                m_OnDiskWriteProtectErrDelegate(ref Abort);
            }
        }

        /// <summary>
        /// Has the same shape as OnDiskWriteProtectErr: Abort is the only argument, and it comes
        /// back unchanged when no handler is set.
        /// </summary>
        public void OnDiskInDrvErr(ref bool Abort)
        {
            if (m_OnDiskInDrvErrDelegate != null)
            {
                m_OnDiskInDrvErrDelegate(ref Abort);
            }
        }

        /// <summary>
        /// The handler can change the overwrite mode through OverwriteMode. If no handler is attached, the mode
        /// the component supplied is returned unchanged.
        /// </summary>
        public void OnDiskSpanFileExists(string FileName, DateTime FileDate, ref ztvOverwriteMode OverwriteMode)
        {
            if (m_OnDiskSpanFileExistsDelegate != null)
            {
                // OverwriteMode is passed by reference, so the ztvOverwriteMode value the handler
                // leaves becomes the mode returned to the caller.
                m_OnDiskSpanFileExistsDelegate(FileName, FileDate, ref OverwriteMode);
            }
        }

        /// <summary>
        /// CRC_PASS is passed by value, so the handler can read the check result but cannot change
        /// it.
        /// </summary>
        public void OnEnd(string FileName, bool CRC_PASS)
        {
            if (m_OnEndDelegate != null)
            {
                m_OnEndDelegate(FileName, CRC_PASS);
            }
        }

        /// <summary>
        /// All four arguments, including the numeric ECode, are input only. This event reports a
        /// failure but gives the handler no ref value to influence what follows.
        /// </summary>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if (m_OnErrorDelegate != null)
            {
                m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }

        /// <summary>
        /// Only the directory name is forwarded, and nothing flows back.
        /// </summary>
        public void OnRecurseDir(string Directory)
        {
            if (m_OnRecurseDirDelegate != null)
            {
                m_OnRecurseDirDelegate(Directory);
            }
        }

        /// <summary>
        /// Cancel is returned by reference, and VolumeName is input only. Without a handler, Cancel
        /// keeps the caller's value.
        /// </summary>
        public void OnInsertDisk(string VolumeName, ref bool Cancel)
        {
            if (m_OnInsertDiskDelegate != null)
            {
                m_OnInsertDiskDelegate(VolumeName, ref Cancel);
            }
        }

        /// <summary>
        /// WriteToFile carries the handler's answer back by reference. ArchiveFile is input only.
        /// </summary>
        public void OnNonWriteableArchive(string ArchiveFile, ref bool WriteToFile)
        {
            if (m_OnNonWriteableArchiveDelegate != null)
            {
                m_OnNonWriteableArchiveDelegate(ArchiveFile, ref WriteToFile);
            }
        }

        /// <summary>
        /// Offset and Filenum are plain ints, passed through without conversion or bounds checks.
        /// </summary>
        public void OnRead(int Offset, int Filenum)
        {
            if (m_OnReadDelegate != null)
            {
                m_OnReadDelegate(Offset, Filenum);
            }
        }

        /// <summary>
        /// Both the name in NewFileName and the flag in Rename go back to the component. A handler must leave both
        /// with valid values, because they are passed back as they stand after the call.
        /// </summary>
        public void OnRenameDupeFile(string FileName, ref string NewFileName, ref bool Rename)
        {
            if (m_OnRenameDupeFileDelegate != null)
            {
                m_OnRenameDupeFileDelegate(FileName, ref NewFileName, ref Rename);
            }
        }

        /// <summary>
        /// Parameterless event: invoking the delegate is the whole effect, and nothing is returned.
        /// </summary>
        public void OnActivate()
        {
            if (m_OnActivateDelegate != null)
            {
                m_OnActivateDelegate();
            }
        }

        public void OnDeactivate()
        {
            if (m_OnDeactivateDelegate != null)
            {
                m_OnDeactivateDelegate();
            }
        }

        /// <summary>
        /// ElapsedTime is a float forwarded as received; no units or rounding are applied here.
        /// </summary>
        public void OnElapsedTime(float ElapsedTime)
        {
            if (m_OnElapsedTimeDelegate != null)
            {
                m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }

        /// <summary>
        /// Follows the same pattern as OnSplitBegin, with a separate delegate field. Only Cancel
        /// goes back, and it keeps the caller's value if no handler is set.
        /// </summary>
        public void OnTmpFileMoveBegin(string Archive, string TempFileName, ref bool Cancel)
        {
            if (m_OnTmpFileMoveBeginDelegate != null)
            {
                m_OnTmpFileMoveBeginDelegate(Archive, TempFileName, ref Cancel);
            }
        }

        /// <summary>
        /// Parameterless counterpart to OnTmpFileMoveBegin; it gives the handler no way to signal
        /// anything back.
        /// </summary>
        public void OnTmpFileMoveEnd()
        {
            if (m_OnTmpFileMoveEndDelegate != null)
            {
                m_OnTmpFileMoveEndDelegate();
            }
        }

        /// <summary>
        /// Only Cancel goes back to the component. The four strings are input only, and changes the
        /// handler makes to them are not returned.
        /// </summary>
        public void OnClearDisk(string Drive, string RequiredSpace, string FreeSpace, string TotalSpace, ref bool Cancel)
        {
            if (m_OnClearDiskDelegate != null)
            {
                m_OnClearDiskDelegate(Drive, RequiredSpace, FreeSpace, TotalSpace, ref Cancel);
            }
        }

        /// <summary>
        /// FilesSize arrives as a string rather than a number and is forwarded as text, next to the
        /// integer FilesCount.
        /// </summary>
        public void OnFileScanStatus(string FileName, int FilesCount, string FilesSize)
        {
            if (m_OnFileScanStatusDelegate != null)
            {
                m_OnFileScanStatusDelegate(FileName, FilesCount, FilesSize);
            }
        }

        /// <summary>
        /// Of the nine arguments, only Replace is returned to the component. The two DateTime values and
        /// the two ints are passed through as received.
        /// </summary>
        public void OnReplaceFile(string FileName, string NewFileName, DateTime OldDate, DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace)
        {
            if (m_OnReplaceFileDelegate != null)
            {
                m_OnReplaceFileDelegate(FileName, NewFileName, OldDate, NewDate, FileSize, NewFileSize, Attr, NewAttr, ref Replace);
            }
        }

        /// <summary>
        /// Only the file name is passed, and the handler has no ref value to change.
        /// </summary>
        public void OnExcludeFile(string FileName)
        {
            if (m_OnExcludeFileDelegate != null)
            {
                m_OnExcludeFileDelegate(FileName);
            }
        }

        #endregion

        #region Sink Helper Constructor

        /// <summary>
        /// Internal, so only code in the same assembly can create the sink. Every assignment below
        /// sets the value the field would hold by default anyway, so a new sink starts with no
        /// handlers and each event call does nothing until a delegate is assigned.
        /// </summary>
        internal IZipSplitterXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnProgressDelegate = null;
            m_OnNextVolumeDelegate = null;
            m_OnSplitNewVolumeDelegate = null;
            m_OnSplitDeleteVolumeDelegate = null;
            m_OnSplitBeginDelegate = null;
            m_OnSplitEndDelegate = null;
            m_OnSplitProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnDeleteFileDelegate = null;
            m_OnDiskWriteProtectErrDelegate = null;
            m_OnDiskInDrvErrDelegate = null;
            m_OnDiskSpanFileExistsDelegate = null;
            m_OnEndDelegate = null;
            m_OnErrorDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnInsertDiskDelegate = null;
            m_OnNonWriteableArchiveDelegate = null;
            m_OnReadDelegate = null;
            m_OnRenameDupeFileDelegate = null;
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnTmpFileMoveBeginDelegate = null;
            m_OnTmpFileMoveEndDelegate = null;
            m_OnClearDiskDelegate = null;
            m_OnFileScanStatusDelegate = null;
            m_OnReplaceFileDelegate = null;
            m_OnExcludeFileDelegate = null;
        }
        #endregion
    }
}
