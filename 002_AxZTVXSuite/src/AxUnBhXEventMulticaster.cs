#pragma warning disable 1591

namespace AxZTVXSuite {
    
    
    /// <summary>
    ///Supports the IUnBhXEvents interface and is an event sink for AxUnBhX events.
    ///</summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnBhXEventMulticaster : ZTVXSuite.IUnBhXEvents {
        
        /// <summary>
        /// Every event is raised on this control, with it as the sender, so handlers see the
        /// control rather than this sink.
        /// </summary>
        private AxUnBhX parent;
        
        /// public AxUnBhXEventMulticaster(AxUnBhX parent)
        public AxUnBhXEventMulticaster(AxUnBhX parent) {
            this.parent = parent;
        }
        
        /// <summary>
        ///Adapts the OnDeactivate event to the .Net event model.
        ///</summary>
        /// public virtual void OnDeactivate()
        public virtual void OnDeactivate() {
            // Activation events carry no data, so empty EventArgs are passed and nothing is
            // returned to the control.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }
        
        /// <summary>
        ///Adapts the OnProgress event to the .Net event model.
        ///</summary>
        /// public virtual void OnProgress(short progressByFile, short progressByArchive)
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            IUnBhXEvents_OnProgressEvent e = new IUnBhXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        
        /// <summary>
        ///Adapts the OnBegin event to the .Net event model.
        ///</summary>
        /// public virtual void OnBegin(string fileName, int count, ref bool extract)
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            // The args are seeded with the incoming extract flag, so with no handler attached the
            // control's default decision stands.
            IUnBhXEvents_OnBeginEvent e = new IUnBhXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            // Copying the handler's value back through the ref parameter is what returns the
            // answer to the control. It must run after the raise, or the control only ever sees
            // the value it sent.
            extract = e.extract;
        }
        
        /// <summary>
        ///Adapts the OnEnd event to the .Net event model.
        ///</summary>
        /// public virtual void OnEnd(string fileName, bool cRC_PASS)
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            IUnBhXEvents_OnEndEvent e = new IUnBhXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }
        
        /// <summary>
        ///Adapts the OnError event to the .Net event model.
        ///</summary>
        /// public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            IUnBhXEvents_OnErrorEvent e = new IUnBhXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        
        /// <summary>
        ///Adapts the OnFileExists event to the .Net event model.
        ///</summary>
        /// public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode)
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            IUnBhXEvents_OnFileExistsEvent e = new IUnBhXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            // Both ref values go back only after every handler has run. A handler that leaves them
            // alone returns the control's own values unchanged.
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        
        /// <summary>
        ///Adapts the OnGetPassword event to the .Net event model.
        ///</summary>
        /// public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain) {
            IUnBhXEvents_OnGetPasswordEvent e = new IUnBhXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(parent, e);
            // The handler's password and tryAgain answer goes back to the control here. Dropping
            // either line silently discards the host's reply.
            password = e.password;
            tryAgain = e.tryAgain;
        }
        
        /// <summary>
        ///Adapts the OnRenameFile event to the .Net event model.
        ///</summary>
        /// public virtual void OnRenameFile(string fileName, ref string newFileName)
        public virtual void OnRenameFile(string fileName, ref string newFileName) {
            IUnBhXEvents_OnRenameFileEvent e = new IUnBhXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            // The rename answer reaches the control only through this copy-back.
            newFileName = e.newFileName;
        }
        
        /// <summary>
        ///Adapts the OnElapsedTime event to the .Net event model.
        ///</summary>
        /// public virtual void OnElapsedTime(float elapsedTime)
        public virtual void OnElapsedTime(float elapsedTime) {
            IUnBhXEvents_OnElapsedTimeEvent e = new IUnBhXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
        
        /// <summary>
        ///Adapts the OnActivate event to the .Net event model.
        ///</summary>
        /// public virtual void OnActivate()
        public virtual void OnActivate() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }
        
        /// <summary>
        ///Adapts the OnExcludeFile event to the .Net event model.
        ///</summary>
        /// public virtual void OnExcludeFile(string fileName)
        public virtual void OnExcludeFile(string fileName) {
            IUnBhXEvents_OnExcludeFileEvent e = new IUnBhXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
    
    /// <summary>
    ///OnExcludeFile Event
    ///</summary>
    public class IUnCabXEvents_OnExcludeFileEvent {
        
        public string fileName;
        
        /// public IUnCabXEvents_OnExcludeFileEvent(string fileName)
        public IUnCabXEvents_OnExcludeFileEvent(string fileName) {
            this.fileName = fileName;
        }
    }
}
#pragma warning restore 1591
