#pragma warning disable 1591

namespace ZTVXSuite
{
    /// <summary>
    /// FHidden marks the type as hidden in its type library, and ClassInterfaceType.None stops COM
    /// from generating a class interface, so COM clients see only the interfaces the class
    /// implements, here ITarXEvents.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class ITarXEvents_SinkHelper : ITarXEvents
    {
        /// <summary>
        /// WriteToFile is passed by reference. With no delegate set, the caller gets back exactly
        /// the value it passed in. Otherwise it gets whatever the delegate left there.
        /// </summary>
        public void OnNonWriteableArchive (string ArchiveFile, ref bool WriteToFile)
        {
            if (m_OnNonWriteableArchiveDelegate != null) m_OnNonWriteableArchiveDelegate (ArchiveFile, ref WriteToFile);
        }

        /// <summary>
        /// Both progress values arrive as short and are forwarded unchanged, with no range check or
        /// scaling here.
        /// </summary>
        public void OnProgress (short ProgressByFile, short ProgressByArchive)
        {
            if (m_OnProgressDelegate != null) m_OnProgressDelegate (ProgressByFile, ProgressByArchive);
        }

        /// <summary>
        /// Setting Extract inside the delegate is the only way the handler's decision reaches the
        /// event source. If no delegate is set, Extract keeps its incoming value.
        /// </summary>
        public void OnBegin (string FileName, int Count, ref bool Extract)
        {
            if (m_OnBeginDelegate != null) m_OnBeginDelegate (FileName, Count, ref Extract);
        }

        public void OnDeleteFile (string FileName, int Count, int MaxCount)
        {
            if (m_OnDeleteFileDelegate != null) m_OnDeleteFileDelegate (FileName, Count, MaxCount);
        }

        public void OnEnd (string FileName, bool CRC_PASS)
        {
            if (m_OnEndDelegate != null) m_OnEndDelegate (FileName, CRC_PASS);
        }

        public void OnError (string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if (m_OnErrorDelegate != null) m_OnErrorDelegate (FileName, ExtendedMsg, VolumeID, ECode);
        }

        public void OnRecurseDir (string Directory)
        {
            if (m_OnRecurseDirDelegate != null) m_OnRecurseDirDelegate (Directory);
        }

        public void OnRead (int Offset, int Filenum)
        {
            if (m_OnReadDelegate != null) m_OnReadDelegate (Offset, Filenum);
        }

        public void OnRenameFile (string FileName, ref string NewFileName)
        {
            if (m_OnRenameFileDelegate != null) m_OnRenameFileDelegate (FileName, ref NewFileName);
        }

        /// <summary>
        /// Both NewFileName and Rename flow back to the caller, so a handler can supply a new name
        /// and a yes/no decision in one call.
        /// </summary>
        public void OnRenameDupeFile (string FileName, ref string NewFileName, ref bool Rename)
        {
            if (m_OnRenameDupeFileDelegate != null) m_OnRenameDupeFileDelegate (FileName, ref NewFileName, ref Rename);
        }

        /// <summary>
        /// The caller sees Cancel only after the delegate returns. Leaving it untouched keeps
        /// whatever default the event source passed in.
        /// </summary>
        public void OnTmpFileMoveBegin (string Archive, string TempFileName, ref bool Cancel)
        {
            if (m_OnTmpFileMoveBeginDelegate != null) m_OnTmpFileMoveBeginDelegate (Archive, TempFileName, ref Cancel);
        }

        public void OnTmpFileMoveEnd ()
        {
            if (m_OnTmpFileMoveEndDelegate != null) m_OnTmpFileMoveEndDelegate ();
        }

        public void OnTmpFileProgress (short ProgressByFile, short ProgressByArchive)
        {
            if (m_OnTmpFileProgressDelegate != null) m_OnTmpFileProgressDelegate (ProgressByFile, ProgressByArchive);
        }

        public void OnActivate ()
        {
            if (m_OnActivateDelegate != null) m_OnActivateDelegate ();
        }

        public void OnDeactivate ()
        {
            if (m_OnDeactivateDelegate != null) m_OnDeactivateDelegate ();
        }

        public void OnElapsedTime (float ElapsedTime)
        {
            if (m_OnElapsedTimeDelegate != null) m_OnElapsedTimeDelegate (ElapsedTime);
        }

        /// <summary>
        /// File sizes come in as strings rather than numbers and are passed through as is. Only
        /// Replace is sent back to the caller.
        /// </summary>
        public void OnReplaceFile (string FileName, string NewFileName, System.DateTime OldDate, System.DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace)
        {
            if (m_OnReplaceFileDelegate != null) m_OnReplaceFileDelegate (FileName, NewFileName, OldDate, NewDate, FileSize, NewFileSize, Attr, NewAttr, ref Replace);
        }

        public void OnFileScanStatus (string FileName, int FilesCount, string FilesSize)
        {
            if (m_OnFileScanStatusDelegate != null) m_OnFileScanStatusDelegate (FileName, FilesCount, FilesSize);
        }

        public void OnExcludeFile (string FileName)
        {
            if (m_OnExcludeFileDelegate != null) m_OnExcludeFileDelegate (FileName);
        }

        /// <summary>
        /// There is one delegate per interface method, and null means that event is dropped. If a
        /// field holds a combined multicast delegate, each handler in turn sees the ref values left
        /// by the one before, so for example the last handler's Replace value is what comes back.
        /// </summary>
        public ITarXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        public ITarXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public ITarXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public ITarXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        public ITarXEvents_OnEndEventHandler m_OnEndDelegate;
        public ITarXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public ITarXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        public ITarXEvents_OnReadEventHandler m_OnReadDelegate;
        public ITarXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
        public ITarXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        public ITarXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        public ITarXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        public ITarXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        public ITarXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public ITarXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public ITarXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public ITarXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        public ITarXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        public ITarXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

        /// <summary>
        /// Starts at zero, and nothing else in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Being internal, only code in this assembly can create the helper.
        /// </summary>
        internal ITarXEvents_SinkHelper ()
        {
            // These assignments give the same values the fields would hold by default anyway, so
            // removing them would change nothing.
            m_dwCookie = 0;
            m_OnNonWriteableArchiveDelegate = null;
            m_OnProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnDeleteFileDelegate = null;
            m_OnEndDelegate = null;
            m_OnErrorDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnReadDelegate = null;
            m_OnRenameFileDelegate = null;
            m_OnRenameDupeFileDelegate = null;
            m_OnTmpFileMoveBeginDelegate = null;
            m_OnTmpFileMoveEndDelegate = null;
            m_OnTmpFileProgressDelegate = null;
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnReplaceFileDelegate = null;
            m_OnFileScanStatusDelegate = null;
            m_OnExcludeFileDelegate = null;
        }
    }
}
