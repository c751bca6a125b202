/*
 * Relays the callbacks of the IJarXEvents interface to .NET delegates. Each of the 23 interface
 * methods reads its matching public delegate field and, if that field is not null, invokes it with
 * the same arguments in the same order. Ref parameters go to the handler by reference, so whatever
 * the handler assigns is what the caller of the interface method sees afterward. The internal
 * constructor starts every delegate field at null and the cookie at 0, so until code in the
 * assembly assigns a field, its event is silently ignored.
 */
namespace ZTVXSuite {
    using System.Runtime.InteropServices;
    /// <summary>
    /// With ClassInterfaceType.None, COM clients reach this object only through the interfaces it
    /// implements, not through a generated class interface, and FHidden hides the type from type
    /// library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IJarXEvents_SinkHelper : ZTVXSuite.IJarXEvents {
        
        /// <summary>
        /// Each m_…Delegate field holds at most one handler (or a multicast delegate) for one
        /// event. The fields are public, so any code holding the helper can replace or clear a
        /// handler at any time.
        /// </summary>
        public IJarXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public IJarXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        
        public IJarXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        
        public IJarXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        
        public IJarXEvents_OnBeginEventHandler m_OnBeginDelegate;
        
        public IJarXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        
        public IJarXEvents_OnDiskWriteProtectErrEventHandler m_OnDiskWriteProtectErrDelegate;
        
        public IJarXEvents_OnDiskInDrvErrEventHandler m_OnDiskInDrvErrDelegate;
        
        public IJarXEvents_OnDiskSpanFileExistsEventHandler m_OnDiskSpanFileExistsDelegate;
        
        public IJarXEvents_OnEndEventHandler m_OnEndDelegate;
        
        public IJarXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        
        public IJarXEvents_OnInsertDiskEventHandler m_OnInsertDiskDelegate;
        
        public IJarXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        
        public IJarXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public IJarXEvents_OnReadEventHandler m_OnReadDelegate;
        
        public IJarXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        
        public IJarXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IJarXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IJarXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        public IJarXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        
        public IJarXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        
        public IJarXEvents_OnClearDiskEventHandler m_OnClearDiskDelegate;
        
        public IJarXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        
        /// <summary>
        /// Holds an integer that starts at 0. Nothing in this class reads or changes it after the
        /// constructor.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Each forwarding method follows one pattern: a null check, then a direct call. The empty
        /// else branch means a missing handler turns the event into a no-op with no error and no
        /// return value.
        /// </summary>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode) {
            // Without this check, invoking an unassigned delegate field would throw
            // NullReferenceException back into the caller of the event.
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
            else {
            }
        }
        
        /// <summary>
        /// Both progress values are shorts and are handed on unchanged, with no scaling or range
        /// check here.
        /// </summary>
        public void OnTmpFileProgress(short ProgressByFile, short ProgressByArchive) {
            if ((this.m_OnTmpFileProgressDelegate != null)) {
                this.m_OnTmpFileProgressDelegate(ProgressByFile, ProgressByArchive);
            }
            else {
            }
        }
        
        /// <summary>
        /// The ref bool Cancel is passed through to the handler, so a value the handler sets is what the
        /// native caller reads back. With no handler, Cancel keeps the value the caller passed in.
        /// </summary>
        public void OnTmpFileMoveBegin(string Archive, string TempFileName, ref bool Cancel) {
            if ((this.m_OnTmpFileMoveBeginDelegate != null)) {
                this.m_OnTmpFileMoveBeginDelegate(Archive, TempFileName, ref Cancel);
            }
            else {
            }
        }
        
        public void OnTmpFileMoveEnd() {
            if ((this.m_OnTmpFileMoveEndDelegate != null)) {
                this.m_OnTmpFileMoveEndDelegate();
            }
            else {
            }
        }
        
        /// <summary>
        /// Extract is ref, so the handler's answer flows back to the caller. For example, if the
        /// caller passes Extract = true and the handler sets it to false, the caller reads false;
        /// with no handler it reads true again.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract) {
            if ((this.m_OnBeginDelegate != null)) {
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
            }
            else {
            }
        }
        
        /// <summary>
        /// Count and MaxCount are passed through as given. This method neither compares them nor
        /// checks their order.
        /// </summary>
        public void OnDeleteFile(string FileName, int Count, int MaxCount) {
            if ((this.m_OnDeleteFileDelegate != null)) {
                this.m_OnDeleteFileDelegate(FileName, Count, MaxCount);
            }
            else {
            }
        }
        
        /// <summary>
        /// Abort is ref, so a handler can change the value the caller reads back. With no handler,
        /// Abort keeps the caller's value.
        /// </summary>
        public void OnDiskWriteProtectErr(ref bool Abort) {
            if ((this.m_OnDiskWriteProtectErrDelegate != null)) {
                this.m_OnDiskWriteProtectErrDelegate(ref Abort);
            }
            else {
            }
        }
        
        /// <summary>
        /// Uses the same ref Abort pass-through as OnDiskWriteProtectErr, but with a separate
        /// delegate field, so each event can have its own handler.
        /// </summary>
        public void OnDiskInDrvErr(ref bool Abort) {
            if ((this.m_OnDiskInDrvErrDelegate != null)) {
                this.m_OnDiskInDrvErrDelegate(ref Abort);
            }
            else {
            }
        }
        
        /// <summary>
        /// The handler picks the overwrite mode through ref OverwriteMode. When no handler is attached, the
        /// caller's own value of OverwriteMode comes back unchanged.
        /// </summary>
        public void OnDiskSpanFileExists(string FileName, System.DateTime FileDate, ref ztvOverwriteMode OverwriteMode) {
            if ((this.m_OnDiskSpanFileExistsDelegate != null)) {
                this.m_OnDiskSpanFileExistsDelegate(FileName, FileDate, ref OverwriteMode);
            }
            else {
            }
        }
        
        /// <summary>
        /// CRC_PASS is a plain bool passed by value, so a handler can read it but cannot send a
        /// different result back.
        /// </summary>
        public void OnEnd(string FileName, bool CRC_PASS) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(FileName, CRC_PASS);
            }
            else {
            }
        }
        
        /// <summary>
        /// Forwards the directory string unchanged; a null string is passed along as null.
        /// </summary>
        public void OnRecurseDir(string Directory) {
            if ((this.m_OnRecurseDirDelegate != null)) {
                this.m_OnRecurseDirDelegate(Directory);
            }
            else {
            }
        }
        
        /// <summary>
        /// The handler answers through ref Cancel; a null handler leaves Cancel as the caller set it.
        /// </summary>
        public void OnInsertDisk(string VolumeName, ref bool Cancel) {
            if ((this.m_OnInsertDiskDelegate != null)) {
                this.m_OnInsertDiskDelegate(VolumeName, ref Cancel);
            }
            else {
            }
        }
        
        /// <summary>
        /// WriteToFile is ref, so the handler's choice reaches the caller. An unattached handler
        /// leaves it as the caller passed it.
        /// </summary>
        public void OnNonWriteableArchive(string ArchiveFile, ref bool WriteToFile) {
            if ((this.m_OnNonWriteableArchiveDelegate != null)) {
                this.m_OnNonWriteableArchiveDelegate(ArchiveFile, ref WriteToFile);
            }
            else {
            }
        }
        
        /// <summary>
        /// Mirrors OnTmpFileProgress but uses its own delegate field, so the two progress events
        /// can go to different handlers or only one of them.
        /// </summary>
        public void OnProgress(short ProgressByFile, short ProgressByArchive) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
            else {
            }
        }
        
        /// <summary>
        /// Offset and Filenum are plain ints forwarded by value.
        /// </summary>
        public void OnRead(int Offset, int Filenum) {
            if ((this.m_OnReadDelegate != null)) {
                this.m_OnReadDelegate(Offset, Filenum);
            }
            else {
            }
        }
        
        /// <summary>
        /// Both NewFileName and Rename are ref, so a handler may rewrite the name in NewFileName as well as set the flag in
        /// Rename. Without a handler, both keep the caller's values.
        /// </summary>
        public void OnRenameDupeFile(string FileName, ref string NewFileName, ref bool Rename) {
            if ((this.m_OnRenameDupeFileDelegate != null)) {
                this.m_OnRenameDupeFileDelegate(FileName, ref NewFileName, ref Rename);
            }
            else {
            }
        }
        
        /// <summary>
        /// Takes no arguments, so the handler only learns that the event happened.
        /// </summary>
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
            }
            else {
            }
        }
        
        /// <summary>
        /// Like OnActivate, but with a separate field, so attaching one handler does not attach the
        /// other.
        /// </summary>
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
            }
            else {
            }
        }
        
        /// <summary>
        /// ElapsedTime is forwarded as a float with no conversion or unit change in this method.
        /// </summary>
        public void OnElapsedTime(float ElapsedTime) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
            }
            else {
            }
        }
        
        /// <summary>
        /// Only Replace is passed by reference; the eight values before it are copies, so the handler can
        /// answer only through Replace.
        /// </summary>
        public void OnReplaceFile(string FileName, string NewFileName, System.DateTime OldDate, System.DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace) {
            if ((this.m_OnReplaceFileDelegate != null)) {
                this.m_OnReplaceFileDelegate(FileName, NewFileName, OldDate, NewDate, FileSize, NewFileSize, Attr, NewAttr, ref Replace);
            }
            else {
            }
        }
        
        /// <summary>
        /// FilesSize arrives as a string, not a number, and is passed on as text.
        /// </summary>
        public void OnFileScanStatus(string FileName, int FilesCount, string FilesSize) {
            if ((this.m_OnFileScanStatusDelegate != null)) {
                this.m_OnFileScanStatusDelegate(FileName, FilesCount, FilesSize);
            }
            else {
            }
        }
        
        /// <summary>
        /// The three space values are strings passed by value; only Cancel is ref. A handler that
        /// sets Cancel is therefore the only way to send an answer back.
        /// </summary>
        public void OnClearDisk(string Drive, string RequiredSpace, string FreeSpace, string TotalSpace, ref bool Cancel) {
            if ((this.m_OnClearDiskDelegate != null)) {
                this.m_OnClearDiskDelegate(Drive, RequiredSpace, FreeSpace, TotalSpace, ref Cancel);
            }
            else {
            }
        }
        
        /// <summary>
        /// Forwards the excluded file name; there is no way here to reverse the exclusion, since
        /// nothing is passed by reference.
        /// </summary>
        public void OnExcludeFile(string FileName) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(FileName);
            }
            else {
            }
        }
        
        /// <summary>
        /// The constructor is internal, so only code in this assembly can create the helper. Every
        /// delegate field starts at null, so no event reaches a handler until one is assigned.
        /// </summary>
        internal IJarXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnErrorDelegate = null;
            this.m_OnTmpFileProgressDelegate = null;
            this.m_OnTmpFileMoveBeginDelegate = null;
            this.m_OnTmpFileMoveEndDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnDeleteFileDelegate = null;
            this.m_OnDiskWriteProtectErrDelegate = null;
            this.m_OnDiskInDrvErrDelegate = null;
            this.m_OnDiskSpanFileExistsDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnRecurseDirDelegate = null;
            this.m_OnInsertDiskDelegate = null;
            this.m_OnNonWriteableArchiveDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnReadDelegate = null;
            this.m_OnRenameDupeFileDelegate = null;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnReplaceFileDelegate = null;
            this.m_OnFileScanStatusDelegate = null;
            this.m_OnClearDiskDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }
    }
}
