/*
 * Receives callbacks from a COM event source through the IArchiveSplitterXEvents interface and
 * forwards each one to the owning AxArchiveSplitterX by wrapping its arguments in an event-args
 * object and calling the parent's matching Raise method. For callbacks with ref parameters, the
 * incoming value is copied into the args, handlers may change it, and the result is copied back so
 * the COM caller sees the decision. The only state is the parent reference.
 */
namespace AxZTVXSuite {
    
    
    /// <summary>
    /// Event multicaster for com event interface ZTVXSuite.IArchiveSplitterXEvents
    /// </summary>
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxArchiveSplitterXEventMulticaster : global::ZTVXSuite.IArchiveSplitterXEvents {
        
        /// <summary>
        /// Multicaster receives events from COM and raises an event to corresponding event subscribers.
        /// </summary>
        private AxArchiveSplitterX parent;
        
        /// <summary>
        /// The parent is stored without a null check, and every callback dereferences it, so a null
        /// parent fails only when the first event arrives.
        /// </summary>
        public AxArchiveSplitterXEventMulticaster(AxArchiveSplitterX parent) {
            this.parent = parent;
        }
        
        /// <summary>
        /// OnBegin carries no data, so a plain EventArgs is passed.
        /// </summary>
        public virtual void OnBegin() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnBegin(parent, e);
        }
        
        public virtual void OnSplitDeleteVolume(string volumeName, ref bool deleteToRecycleBin) {
            IArchiveSplitterXEvents_OnSplitDeleteVolumeEvent e = new IArchiveSplitterXEvents_OnSplitDeleteVolumeEvent(volumeName, deleteToRecycleBin);
            parent.RaiseOnOnSplitDeleteVolume(parent, e);
            // Copies back whatever value is left in e after the handlers run; without this, a
            // handler's choice would never reach the COM caller.
            deleteToRecycleBin = e.deleteToRecycleBin;
        }
        
        public virtual void OnEnd(int volumesCreated) {
            IArchiveSplitterXEvents_OnEndEvent e = new IArchiveSplitterXEvents_OnEndEvent(volumesCreated);
            parent.RaiseOnOnEnd(parent, e);
        }
        
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            IArchiveSplitterXEvents_OnErrorEvent e = new IArchiveSplitterXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        
        public virtual void OnFileExists(string splitArchiveFile, ref bool overwrite) {
            IArchiveSplitterXEvents_OnFileExistsEvent e = new IArchiveSplitterXEvents_OnFileExistsEvent(splitArchiveFile, overwrite);
            parent.RaiseOnOnFileExists(parent, e);
            // Same write-back as deleteToRecycleBin: the overwrite decision returns to the COM
            // caller through the ref parameter.
            overwrite = e.overwrite;
        }
        
        /// <summary>
        /// Both progress values are passed on unchanged, with no scaling or range check.
        /// </summary>
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            IArchiveSplitterXEvents_OnProgressEvent e = new IArchiveSplitterXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        
        public virtual void OnSplitNewVolume(int index, string newVolumeName) {
            IArchiveSplitterXEvents_OnSplitNewVolumeEvent e = new IArchiveSplitterXEvents_OnSplitNewVolumeEvent(index, newVolumeName);
            parent.RaiseOnOnSplitNewVolume(parent, e);
        }
        
        public virtual void OnElapsedTime(float elapsedTime) {
            IArchiveSplitterXEvents_OnElapsedTimeEvent e = new IArchiveSplitterXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
    }
}
