/*
 * Turns UnTarX COM event callbacks into .NET events on an AxUnTarX control. Each callback wraps
 * its arguments in an event-args object and passes it to the parent's matching Raise method, with
 * the parent as sender. For by-ref parameters, it copies the handler's values back afterwards so
 * the COM caller receives them.
 */
namespace AxZTVXSuite {
    
    
    /// <summary>
    /// Event-args holder for OnExcludeFile that carries only the file name; nothing is read back
    /// from it after the handlers run.
    /// </summary>
    public class IUnTarXEvents_OnExcludeFileEvent {
        
        public string fileName;
        
        public IUnTarXEvents_OnExcludeFileEvent(string fileName) {
            this.fileName = fileName;
        }
    }
    
    /// <summary>
    ///UnTarX Event Multicaster
    ///</summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnTarXEventMulticaster : ZTVXSuite.IUnTarXEvents {
        
        /// <summary>
        /// The control whose Raise methods receive every callback; it is set once in the
        /// constructor and never checked for null.
        /// </summary>
        private AxUnTarX parent;
        
        public AxUnTarXEventMulticaster(AxUnTarX parent) {
            this.parent = parent;
        }
        
        /// <summary>
        /// Activate and deactivate carry no data, so each call builds a fresh empty EventArgs.
        /// </summary>
        public virtual void OnActivate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnActivate(this.parent, e);
        }
        
        public virtual void OnDeactivate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnDeactivate(this.parent, e);
        }
        
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            IUnTarXEvents_OnProgressEvent e = new IUnTarXEvents_OnProgressEvent(progressByFile, progressByArchive);
            this.parent.RaiseOnOnProgress(this.parent, e);
        }
        
        /// <summary>
        /// extract goes in as its current value and is overwritten from e.extract after the
        /// handlers run, so the COM caller receives whatever the handlers left there.
        /// </summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            IUnTarXEvents_OnBeginEvent e = new IUnTarXEvents_OnBeginEvent(fileName, count, extract);
            this.parent.RaiseOnOnBegin(this.parent, e);
            extract = e.extract;
        }
        
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            IUnTarXEvents_OnEndEvent e = new IUnTarXEvents_OnEndEvent(fileName, cRC_PASS);
            this.parent.RaiseOnOnEnd(this.parent, e);
        }
        
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            IUnTarXEvents_OnErrorEvent e = new IUnTarXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            this.parent.RaiseOnOnError(this.parent, e);
        }
        
        /// <summary>
        /// newFileName and overwriteMode are written back after the handlers, while fSize and fDate
        /// are inputs only.
        /// </summary>
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            IUnTarXEvents_OnFileExistsEvent e = new IUnTarXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            this.parent.RaiseOnOnFileExists(this.parent, e);
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        
        /// <summary>
        /// Same round trip as OnFileExists: the handler's newFileName replaces the caller's value.
        /// </summary>
        public virtual void OnRenameFile(string fileName, ref string newFileName) {
            IUnTarXEvents_OnRenameFileEvent e = new IUnTarXEvents_OnRenameFileEvent(fileName, newFileName);
            this.parent.RaiseOnOnRenameFile(this.parent, e);
            newFileName = e.newFileName;
        }
        
        public virtual void OnElapsedTime(float elapsedTime) {
            IUnTarXEvents_OnElapsedTimeEvent e = new IUnTarXEvents_OnElapsedTimeEvent(elapsedTime);
            this.parent.RaiseOnOnElapsedTime(this.parent, e);
        }
        
        public virtual void OnExcludeFile(string fileName) {
            IUnTarXEvents_OnExcludeFileEvent e = new IUnTarXEvents_OnExcludeFileEvent(fileName);
            this.parent.RaiseOnOnExcludeFile(this.parent, e);
        }
    }
}
