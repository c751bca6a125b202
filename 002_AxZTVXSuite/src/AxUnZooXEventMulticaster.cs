/*
 * Turns each ZTVXSuite.IUnZooXEvents callback into an event raised on an AxUnZooX control. Every
 * callback packs its arguments into a matching event object, or a plain EventArgs when it has
 * none. It then calls the parent's Raise method, passing the parent as the sender. For callbacks
 * with ref parameters, the values are read back from the event object after the handlers run, so a
 * handler's answer returns to the caller.
 */
namespace AxZTVXSuite {
    using System;
    
    
    /// <summary>
    /// Event object for OnExcludeFile, holding only the file name passed to that callback.
    /// </summary>
    public class IUnZooXEvents_OnExcludeFileEvent
	{
		public string fileName;
		public IUnZooXEvents_OnExcludeFileEvent(string fileName)
		{
			this.fileName = fileName;
		}
	}

    /// <summary>
    /// With ClassInterfaceType.None no class interface is generated, so interop sees this type only
    /// through the IUnZooXEvents interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnZooXEventMulticaster : ZTVXSuite.IUnZooXEvents {
        
        /// <summary>
        /// Target of every callback; each event is raised on this control with it as the sender.
        /// </summary>
        private AxUnZooX parent;
        
        public AxUnZooXEventMulticaster(AxUnZooX parent) {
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
            AxZTVXSuite.IUnZooXEvents_OnProgressEvent e = new AxZTVXSuite.IUnZooXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            AxZTVXSuite.IUnZooXEvents_OnBeginEvent e = new AxZTVXSuite.IUnZooXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            // Reading e.extract back after the handlers run lets a handler that sets it to false
            // reach the caller through the ref parameter; without this line that choice is
            // dropped.
            extract = e.extract;
        }
        
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            AxZTVXSuite.IUnZooXEvents_OnEndEvent e = new AxZTVXSuite.IUnZooXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }
        
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            AxZTVXSuite.IUnZooXEvents_OnErrorEvent e = new AxZTVXSuite.IUnZooXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            AxZTVXSuite.IUnZooXEvents_OnFileExistsEvent e = new AxZTVXSuite.IUnZooXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            // Both ref values are read back, so a handler can supply a new name and choose the
            // overwrite mode for this file.
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        
        public virtual void OnRenameFile(string fileName, ref string newFileName) {
            AxZTVXSuite.IUnZooXEvents_OnRenameFileEvent e = new AxZTVXSuite.IUnZooXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            // A handler's change to e.newFileName reaches the caller only through this copy back.
            newFileName = e.newFileName;
        }
        
        public virtual void OnElapsedTime(float elapsedTime) {
            AxZTVXSuite.IUnZooXEvents_OnElapsedTimeEvent e = new AxZTVXSuite.IUnZooXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
        
        public virtual void OnExcludeFile(string fileName) {
            AxZTVXSuite.IUnZooXEvents_OnExcludeFileEvent e = new AxZTVXSuite.IUnZooXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
}
