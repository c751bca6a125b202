namespace ZTVXSuite {
    using System.Runtime.InteropServices;
    /// <summary>
    /// Receives the native component's event calls through the IJarXEvents interface and hands each
    /// one to the matching delegate field. ClassInterfaceType.None keeps COM callers limited to
    /// IJarXEvents, so the sink exposes no separate class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IJarXEvents_SinkHelper : ZTVXSuite.IJarXEvents {
        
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
        /// Stays 0 from the constructor; nothing in this class sets or reads it afterwards.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Every notification method follows the same pattern: if its delegate field is null, the
        /// call returns without doing anything, so the native side never waits on a managed handler
        /// that is not there. A handler is read straight from its public field each time, so
        /// assigning the field takes effect on the next call.
        /// </summary>
        public void OnError(string a, string b, string c, int d) {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(a, b, c, d);
            }
            else {
            }
        }
        
        public void OnTmpFileProgress(short a, short b) {
            if ((this.m_OnTmpFileProgressDelegate != null)) {
                this.m_OnTmpFileProgressDelegate(a, b);
            }
            else {
            }
        }
        
        /// <summary>
        /// The ref bool c is passed through to the handler, so a value the handler sets is what the
        /// native caller reads back. With no handler, c keeps the value the caller passed in.
        /// </summary>
        public void OnTmpFileMoveBegin(string a, string b, ref bool c) {
            if ((this.m_OnTmpFileMoveBeginDelegate != null)) {
                this.m_OnTmpFileMoveBeginDelegate(a, b, ref c);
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
        
        public void OnBegin(string a, int b, ref bool c) {
            if ((this.m_OnBeginDelegate != null)) {
                this.m_OnBeginDelegate(a, b, ref c);
            }
            else {
            }
        }
        
        public void OnDeleteFile(string a, int b, int c) {
            if ((this.m_OnDeleteFileDelegate != null)) {
                this.m_OnDeleteFileDelegate(a, b, c);
            }
            else {
            }
        }
        
        /// <summary>
        /// The bool reply is by reference; without a handler it goes back exactly as the caller
        /// passed it.
        /// </summary>
        public void OnDiskWriteProtectErr(ref bool a) {
            if ((this.m_OnDiskWriteProtectErrDelegate != null)) {
                this.m_OnDiskWriteProtectErrDelegate(ref a);
            }
            else {
            }
        }
        
        public void OnDiskInDrvErr(ref bool a) {
            if ((this.m_OnDiskInDrvErrDelegate != null)) {
                this.m_OnDiskInDrvErrDelegate(ref a);
            }
            else {
            }
        }
        
        /// <summary>
        /// The handler picks the overwrite mode through ref c. When no handler is attached, the
        /// caller's own value of c comes back unchanged.
        /// </summary>
        public void OnDiskSpanFileExists(string a, System.DateTime b, ref ztvOverwriteMode c) {
            if ((this.m_OnDiskSpanFileExistsDelegate != null)) {
                this.m_OnDiskSpanFileExistsDelegate(a, b, ref c);
            }
            else {
            }
        }
        
        public void OnEnd(string a, bool b) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(a, b);
            }
            else {
            }
        }
        
        public void OnRecurseDir(string a) {
            if ((this.m_OnRecurseDirDelegate != null)) {
                this.m_OnRecurseDirDelegate(a);
            }
            else {
            }
        }
        
        /// <summary>
        /// The handler answers through ref b; a null handler leaves b as the caller set it.
        /// </summary>
        public void OnInsertDisk(string a, ref bool b) {
            if ((this.m_OnInsertDiskDelegate != null)) {
                this.m_OnInsertDiskDelegate(a, ref b);
            }
            else {
            }
        }
        
        public void OnNonWriteableArchive(string a, ref bool b) {
            if ((this.m_OnNonWriteableArchiveDelegate != null)) {
                this.m_OnNonWriteableArchiveDelegate(a, ref b);
            }
            else {
            }
        }
        
        public void OnProgress(short a, short b) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(a, b);
            }
            else {
            }
        }
        
        public void OnRead(int a, int b) {
            if ((this.m_OnReadDelegate != null)) {
                this.m_OnReadDelegate(a, b);
            }
            else {
            }
        }
        
        /// <summary>
        /// Both b and c are ref, so a handler may rewrite the name in b as well as set the flag in
        /// c. Without a handler, both keep the caller's values.
        /// </summary>
        public void OnRenameDupeFile(string a, ref string b, ref bool c) {
            if ((this.m_OnRenameDupeFileDelegate != null)) {
                this.m_OnRenameDupeFileDelegate(a, ref b, ref c);
            }
            else {
            }
        }
        
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
            }
            else {
            }
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
            }
            else {
            }
        }
        
        public void OnElapsedTime(float a) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(a);
            }
            else {
            }
        }
        
        /// <summary>
        /// Only i is passed by reference; the eight values before it are copies, so the handler can
        /// answer only through i.
        /// </summary>
        public void OnReplaceFile(string a, string b, System.DateTime c, System.DateTime d, string e, string f, int g, int h, ref bool i) {
            if ((this.m_OnReplaceFileDelegate != null)) {
                this.m_OnReplaceFileDelegate(a, b, c, d, e, f, g, h, ref i);
            }
            else {
            }
        }
        
        public void OnFileScanStatus(string a, int b, string c) {
            if ((this.m_OnFileScanStatusDelegate != null)) {
                this.m_OnFileScanStatusDelegate(a, b, c);
            }
            else {
            }
        }
        
        public void OnClearDisk(string a, string b, string c, string d, ref bool e) {
            if ((this.m_OnClearDiskDelegate != null)) {
                this.m_OnClearDiskDelegate(a, b, c, d, ref e);
            }
            else {
            }
        }
        
        public void OnExcludeFile(string a) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(a);
            }
            else {
            }
        }
        
        /// <summary>
        /// internal keeps code outside this assembly from creating the sink. Every field is set
        /// explicitly so that a new sink starts with no handlers and a cookie of 0.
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
