namespace ZTVXSuite {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// Receives the component's event calls through COM and forwards each one to the delegate
    /// registered for it. Hidden from type-library browsers and exposes no class interface, so COM
    /// sees it only through ILhaXEvents.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class ILhaXEvents_SinkHelper : ZTVXSuite.ILhaXEvents {
        
        public ZTVXSuite.ILhaXEvents_OnBeginEventHandler m_OnBeginDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnEndEventHandler m_OnEndDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnReadEventHandler m_OnReadDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        
        public int m_dwCookie;
        
        public void OnBegin(string a, int b, ref bool c) {
            if ((this.m_OnBeginDelegate != null)) {
                // The handler gets c by reference, so whatever it stores there goes back to the
                // component. With no handler, c keeps the value the component passed in.
                this.m_OnBeginDelegate(a, b, ref c);
                return;
            }
        }
        
        public void OnDeleteFile(string a, int b, int c) {
            if ((this.m_OnDeleteFileDelegate != null)) {
                this.m_OnDeleteFileDelegate(a, b, c);
                return;
            }
        }
        
        public void OnEnd(string a, bool b) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(a, b);
                return;
            }
        }
        
        public void OnError(string a, string b, string c, int d) {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(a, b, c, d);
                return;
            }
        }
        
        /// <summary>
        /// When no handler is set, b goes back to the component unchanged, so the component's own
        /// default decides what happens with the non-writeable archive.
        /// </summary>
        public void OnNonWriteableArchive(string a, ref bool b) {
            if ((this.m_OnNonWriteableArchiveDelegate != null)) {
                this.m_OnNonWriteableArchiveDelegate(a, ref b);
                return;
            }
        }
        
        public void OnRecurseDir(string a) {
            if ((this.m_OnRecurseDirDelegate != null)) {
                this.m_OnRecurseDirDelegate(a);
                return;
            }
        }
        
        public void OnProgress(short a, short b) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(a, b);
                return;
            }
        }
        
        public void OnRead(int a, int b) {
            if ((this.m_OnReadDelegate != null)) {
                this.m_OnReadDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// The handler may overwrite b, and the component receives the new name. Without a handler
        /// the component gets b exactly as it sent it.
        /// </summary>
        public void OnRenameFile(string a, ref string b) {
            if ((this.m_OnRenameFileDelegate != null)) {
                this.m_OnRenameFileDelegate(a, ref b);
                return;
            }
        }
        
        /// <summary>
        /// Both b and c are by reference, so a handler can supply a different name for the
        /// duplicate and set the flag. Each value goes back to the component as the handler left
        /// it.
        /// </summary>
        public void OnRenameDupeFile(string a, ref string b, ref bool c) {
            if ((this.m_OnRenameDupeFileDelegate != null)) {
                this.m_OnRenameDupeFileDelegate(a, ref b, ref c);
                return;
            }
        }
        
        /// <summary>
        /// c is passed by reference so the handler's choice reaches the component. If no handler is
        /// registered, the component's value is left as it was.
        /// </summary>
        public void OnTmpFileMoveBegin(string a, string b, ref bool c) {
            if ((this.m_OnTmpFileMoveBeginDelegate != null)) {
                this.m_OnTmpFileMoveBeginDelegate(a, b, ref c);
                return;
            }
        }
        
        public void OnTmpFileMoveEnd() {
            if ((this.m_OnTmpFileMoveEndDelegate != null)) {
                this.m_OnTmpFileMoveEndDelegate();
                return;
            }
        }
        
        public void OnTmpFileProgress(short a, short b) {
            if ((this.m_OnTmpFileProgressDelegate != null)) {
                this.m_OnTmpFileProgressDelegate(a, b);
                return;
            }
        }
        
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// This handler takes no arguments, so a call only signals that the event happened.
        /// </summary>
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
                return;
            }
        }
        
        public void OnElapsedTime(float a) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(a);
                return;
            }
        }
        
        /// <summary>
        /// Only i is by reference, so it is the one value a handler can send back. The other eight
        /// arguments, including both DateTime values, reach the handler read-only.
        /// </summary>
        public void OnReplaceFile(string a, string b, System.DateTime c, System.DateTime d, string e, string f, int g, int h, ref bool i) {
            if ((this.m_OnReplaceFileDelegate != null)) {
                this.m_OnReplaceFileDelegate(a, b, c, d, e, f, g, h, ref i);
                return;
            }
        }
        
        public void OnFileScanStatus(string a, int b, string c) {
            if ((this.m_OnFileScanStatusDelegate != null)) {
                this.m_OnFileScanStatusDelegate(a, b, c);
                return;
            }
        }
        
        public void OnExcludeFile(string a) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(a);
                return;
            }
        }
        
        /// <summary>
        /// Internal constructor, so only code inside this assembly can create a sink. All handlers
        /// start null, which turns every event into a no-op until a delegate is assigned.
        /// </summary>
        internal ILhaXEvents_SinkHelper() {
            // Starts at zero and holds the connection cookie once the sink is advised, so the
            // connection can later be found and removed by that value.
            this.m_dwCookie = 0;
            this.m_OnBeginDelegate = null;
            this.m_OnDeleteFileDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnNonWriteableArchiveDelegate = null;
            this.m_OnRecurseDirDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnReadDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnRenameDupeFileDelegate = null;
            this.m_OnTmpFileMoveBeginDelegate = null;
            this.m_OnTmpFileMoveEndDelegate = null;
            this.m_OnTmpFileProgressDelegate = null;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnReplaceFileDelegate = null;
            this.m_OnFileScanStatusDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }
    }
}
