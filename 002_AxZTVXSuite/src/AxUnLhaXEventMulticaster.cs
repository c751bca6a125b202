/*
 * Relays callbacks from a ZTVXSuite.IUnLhaXEvents source to an AxUnLhaX host. Each interface
 * method wraps its arguments in an event object and hands it to the matching Raise method on the
 * parent, passing the parent as sender. Where a callback has ref parameters, the handler's edits
 * to the event object are copied back after the raise returns, so the caller sees the handler's
 * choices.
 */
namespace AxZTVXSuite {
    #region IUnLhaXEvents Event Class Definition
    /// <summary>
    /// Carries the file name reported by OnExcludeFile; the field is set only by the constructor.
    /// </summary>
    public class IUnLhaXEvents_OnExcludeFileEvent {
        public string fileName;
        public IUnLhaXEvents_OnExcludeFileEvent(string fileName) {
            this.fileName = fileName;
        }
    }
    #endregion IUnLhaXEvents Event Class Definition

    #region IUnLhaXEvents Multicaster Class Definition
    /// <summary>
    /// With ClassInterfaceType.None, COM sees no generated class interface, so callers reach this
    /// object only through IUnLhaXEvents.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnLhaXEventMulticaster :  ZTVXSuite.IUnLhaXEvents {
    
        /// <summary>
        /// Assigned once in the constructor and dereferenced by every callback, so a null parent
        /// makes each callback throw NullReferenceException.
        /// </summary>
        private AxUnLhaX parent;
    
        public AxUnLhaXEventMulticaster(AxUnLhaX parent) {
            this.parent = parent;
        }
    
    
        public virtual void OnActivate() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }
    
        public virtual void OnDeactivate() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }
    
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            IUnLhaXEvents_OnProgressEvent e = new IUnLhaXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
    
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            IUnLhaXEvents_OnBeginEvent e = new IUnLhaXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
          // Copying e.extract back after the raise lets a handler that sets it to false skip this
          // file; without it the change would be lost.
          extract = e.extract;
        }
    
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            IUnLhaXEvents_OnEndEvent e = new IUnLhaXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }
    
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            IUnLhaXEvents_OnErrorEvent e = new IUnLhaXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
    
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            IUnLhaXEvents_OnFileExistsEvent e = new IUnLhaXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
          // Both newFileName and overwriteMode are copied back, since a handler may change either
          // or both.
          newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
    
        public virtual void OnRenameFile(string fileName, ref string newFileName) {
            IUnLhaXEvents_OnRenameFileEvent e = new IUnLhaXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
          newFileName = e.newFileName;
        }
    
        public virtual void OnElapsedTime(float elapsedTime) {
            IUnLhaXEvents_OnElapsedTimeEvent e = new IUnLhaXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
    
        /// <summary>
        /// Only the file name is passed, and nothing is copied back afterwards.
        /// </summary>
        public virtual void OnExcludeFile(string fileName) {
            IUnLhaXEvents_OnExcludeFileEvent e = new IUnLhaXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    
    }
    #endregion IUnLhaXEvents Multicaster Class Definition 
}
