/*
 * Receives the component's COM event callbacks and forwards each one to the owning AxUUDecodeX
 * wrapper, so .NET handlers attached there see them as ordinary events. Each callback packs its
 * arguments into an event-args object and passes the parent as sender. Callbacks with ref
 * parameters then copy the handler's edited values back, so the COM caller gets them once the
 * handler returns.
 */
namespace AxZTVXSuite {
    
    
    /// <summary>
    /// ClassInterfaceType.None generates no class interface, so COM reaches this object only
    /// through the event interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUUDecodeXEventMulticaster : ZTVXSuite.IUUDecodeXEvents {
        
        /// <summary>
        /// Owning wrapper; every callback raises its event through it and uses it as the sender.
        /// </summary>
        private AxUUDecodeX parent;
        
        
        public AxUUDecodeXEventMulticaster(AxUUDecodeX parent) {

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
        
        public virtual void OnBegin(System.String fileName, System.Int32 count, ref System.Boolean extract) {
            IUUDecodeXEvents_OnBeginEvent e = new IUUDecodeXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            // Copies the handler's choice back; without this line, setting extract in a handler
            // would not reach the component.
            extract = e.extract;
        }
        
        public virtual void OnEnd(System.String fileName, System.Boolean cRC_PASS) {
            IUUDecodeXEvents_OnEndEvent e = new IUUDecodeXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }
        
        public virtual void OnError(System.String fileName, System.String extendedMsg, System.String volumeID, System.Int32 eCode) {
            IUUDecodeXEvents_OnErrorEvent e = new IUUDecodeXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        
        public virtual void OnProgress(System.Int16 progressByFile, System.Int16 progressByArchive) {
            IUUDecodeXEvents_OnProgressEvent e = new IUUDecodeXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        
        public virtual void OnFileExists(System.String fileName, ref System.String newFileName, System.Int32 fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            IUUDecodeXEvents_OnFileExistsEvent e = new IUUDecodeXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            // Both ref values are written back after handlers run, so a handler can rename the
            // target file or change the overwrite mode.
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        
        public virtual void OnNextVolume(ref System.String volumeName, System.Int32 volumeID, System.Boolean fExists, ref System.Boolean cancel) {
            IUUDecodeXEvents_OnNextVolumeEvent e = new IUUDecodeXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            // Returns a changed volume name or a cancel request to the component.
            volumeName = e.volumeName;
            cancel = e.cancel;
        }
        
        public virtual void OnElapsedTime(System.Single elapsedTime) {
            IUUDecodeXEvents_OnElapsedTimeEvent e = new IUUDecodeXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
    }
}
