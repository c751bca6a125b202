namespace ZTVXSuite {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;


    /// <summary>
    /// Receives the component's events and passes each to its delegate field; an event whose field
    /// is null is dropped. ClassInterfaceType.None means COM sees only the implemented event
    /// interface, not a generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IBlakHoleXEvents_SinkHelper : IBlakHoleXEvents {
        
        public IBlakHoleXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        
        public IBlakHoleXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public IBlakHoleXEvents_OnBeginEventHandler m_OnBeginDelegate;
        
        public IBlakHoleXEvents_OnEndEventHandler m_OnEndDelegate;
        
        public IBlakHoleXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        
        public IBlakHoleXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public IBlakHoleXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        
        public IBlakHoleXEvents_OnReadEventHandler m_OnReadDelegate;
        
        public IBlakHoleXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        
        public IBlakHoleXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        
        public IBlakHoleXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        
        public IBlakHoleXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        
        public IBlakHoleXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IBlakHoleXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IBlakHoleXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        public IBlakHoleXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        
        public IBlakHoleXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        
        public IBlakHoleXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        
        /// <summary>
        /// Starts at 0 from the constructor; nothing in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The ref argument carries the handler's answer back to the component. With no delegate
        /// set, b returns exactly as it arrived.
        /// </summary>
        public void OnNonWriteableArchive(string a, ref bool b) {
            // Invoking a null delegate would throw NullReferenceException inside the event call.
            // This check makes an unset handler a silent no-op, and every event method here uses
            // the same check.
            if ((this.m_OnNonWriteableArchiveDelegate != null)) {
                this.m_OnNonWriteableArchiveDelegate(a, ref b);
            }
        }
        
        public void OnProgress(short a, short b) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(a, b);
            }
        }
        
        public void OnBegin(string a, int b, ref bool c) {
            if ((this.m_OnBeginDelegate != null)) {
                this.m_OnBeginDelegate(a, b, ref c);
            }
        }
        
        public void OnEnd(string a, bool b) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(a, b);
            }
        }
        
        public void OnDeleteFile(string a, int b, int c) {
            if ((this.m_OnDeleteFileDelegate != null)) {
                this.m_OnDeleteFileDelegate(a, b, c);
            }
        }
        
        public void OnError(string a, string b, string c, int d) {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(a, b, c, d);
            }
        }
        
        public void OnRecurseDir(string a) {
            if ((this.m_OnRecurseDirDelegate != null)) {
                this.m_OnRecurseDirDelegate(a);
            }
        }
        
        public void OnRead(int a, int b) {
            if ((this.m_OnReadDelegate != null)) {
                this.m_OnReadDelegate(a, b);
            }
        }
        
        /// <summary>
        /// Both b and c go back to the component, so a handler can supply a new name in b as well
        /// as set the flag in c.
        /// </summary>
        public void OnRenameDupeFile(string a, ref string b, ref bool c) {
            if ((this.m_OnRenameDupeFileDelegate != null)) {
                this.m_OnRenameDupeFileDelegate(a, ref b, ref c);
            }
        }
        
        public void OnTmpFileMoveBegin(string a, string b, ref bool c) {
            if ((this.m_OnTmpFileMoveBeginDelegate != null)) {
                this.m_OnTmpFileMoveBeginDelegate(a, b, ref c);
            }
        }
        
        public void OnTmpFileMoveEnd() {
            if ((this.m_OnTmpFileMoveEndDelegate != null)) {
                this.m_OnTmpFileMoveEndDelegate();
            }
        }
        
        public void OnTmpFileProgress(short a, short b) {
            if ((this.m_OnTmpFileProgressDelegate != null)) {
                this.m_OnTmpFileProgressDelegate(a, b);
            }
        }
        
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
            }
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
            }
        }
        
        public void OnElapsedTime(float a) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(a);
            }
        }
        
        /// <summary>
        /// Only i goes back to the component; the other eight values are inputs. Without a handler,
        /// i keeps the caller's value.
        /// </summary>
        public void OnReplaceFile(string a, string b, System.DateTime c, System.DateTime d, string e, string f, int g, int h, ref bool i) {
            if ((this.m_OnReplaceFileDelegate != null)) {
                this.m_OnReplaceFileDelegate(a, b, c, d, e, f, g, h, ref i);
            }
        }
        
        public void OnFileScanStatus(string a, int b, string c) {
            if ((this.m_OnFileScanStatusDelegate != null)) {
                this.m_OnFileScanStatusDelegate(a, b, c);
            }
        }
        
        public void OnExcludeFile(string a) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(a);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink. The assignments repeat the
        /// field defaults, so every event is ignored until a delegate is stored.
        /// </summary>
        internal IBlakHoleXEvents_SinkHelper() {
            m_dwCookie = 0;
            m_OnNonWriteableArchiveDelegate = null;
            m_OnProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnEndDelegate = null;
            m_OnDeleteFileDelegate = null;
            m_OnErrorDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnReadDelegate = null;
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
