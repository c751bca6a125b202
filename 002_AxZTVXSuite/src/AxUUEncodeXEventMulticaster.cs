/*
 * Receives the UUEncodeX control's COM event callbacks and forwards each one to the wrapper
 * control. Each method packs its arguments into an event-args object and calls the matching Raise
 * method on the stored parent, passing the parent as the sender. For OnBegin, OnFileExists and
 * OnNonWriteableArchive, it copies the args field back into the ref parameter after handlers run,
 * so a handler's choice reaches the control.
 */
#pragma warning disable 1591

namespace AxZTVXSuite {
    
    
    /// <summary>
    /// With ClassInterfaceType.None, COM sees this object only through the interfaces it
    /// implements, such as IUUEncodeXEvents.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUUEncodeXEventMulticaster : ZTVXSuite.IUUEncodeXEvents {
        
        /// <summary>
        /// Set once in the constructor with no null check, so a null parent makes every callback
        /// throw NullReferenceException.
        /// </summary>
        private AxUUEncodeX parent;
        
        public AxUUEncodeXEventMulticaster(AxUUEncodeX parent) {
            this.parent = parent;
        }
        
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            IUUEncodeXEvents_OnBeginEvent e = new IUUEncodeXEvents_OnBeginEvent(fileName, count, extract);
            this.parent.RaiseOnOnBegin(parent, e);
            // Without this copy-back, any change a handler makes to e.extract would be lost and
            // the control would get the original value.
            extract = e.extract;
        }
        
        public virtual void OnDeleteFile(string fileName, int count, int maxCount) {
            IUUEncodeXEvents_OnDeleteFileEvent e = new IUUEncodeXEvents_OnDeleteFileEvent(fileName, count, maxCount);
            this.parent.RaiseOnOnDeleteFile(parent, e);
        }
        
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            IUUEncodeXEvents_OnEndEvent e = new IUUEncodeXEvents_OnEndEvent(fileName, cRC_PASS);
            this.parent.RaiseOnOnEnd(parent, e);
        }
        
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            IUUEncodeXEvents_OnErrorEvent e = new IUUEncodeXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            this.parent.RaiseOnOnError(parent, e);
        }
        
        public virtual void OnFileExists(string fileName, System.DateTime fileDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            IUUEncodeXEvents_OnFileExistsEvent e = new IUUEncodeXEvents_OnFileExistsEvent(fileName, fileDate, overwriteMode);
            this.parent.RaiseOnOnFileExists(parent, e);
            // Returns whatever overwrite mode the last handler left in the args to the control.
            overwriteMode = e.overwriteMode;
        }
        
        public virtual void OnRecurseDir(string directory) {
            IUUEncodeXEvents_OnRecurseDirEvent e = new IUUEncodeXEvents_OnRecurseDirEvent(directory);
            this.parent.RaiseOnOnRecurseDir(parent, e);
        }
        
        public virtual void OnNonWriteableArchive(string archiveFile, ref bool writeToFile) {
            IUUEncodeXEvents_OnNonWriteableArchiveEvent e = new IUUEncodeXEvents_OnNonWriteableArchiveEvent(archiveFile, writeToFile);
            this.parent.RaiseOnOnNonWriteableArchive(parent, e);
            // Same copy-back as in OnBegin, so handlers can change writeToFile.
            writeToFile = e.writeToFile;
        }
        
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            IUUEncodeXEvents_OnProgressEvent e = new IUUEncodeXEvents_OnProgressEvent(progressByFile, progressByArchive);
            this.parent.RaiseOnOnProgress(parent, e);
        }
        
        public virtual void OnActivate() {
            // A plain EventArgs is used because this callback carries no data.
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnActivate(parent, e);
        }
        
        public virtual void OnDeactivate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnDeactivate(parent, e);
        }
        
        public virtual void OnElapsedTime(float elapsedTime) {
            IUUEncodeXEvents_OnElapsedTimeEvent e = new IUUEncodeXEvents_OnElapsedTimeEvent(elapsedTime);
            this.parent.RaiseOnOnElapsedTime(parent, e);
        }
        
        /// <summary>
        /// The size arrives as a string and is passed through without parsing.
        /// </summary>
        public virtual void OnFileScanStatus(string fileName, int filesCount, string filesSize) {
            IUUEncodeXEvents_OnFileScanStatusEvent e = new IUUEncodeXEvents_OnFileScanStatusEvent(fileName, filesCount, filesSize);
            this.parent.RaiseOnOnFileScanStatus(parent, e);
        }
    }
}
#pragma warning restore 1591
