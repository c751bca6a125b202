/*
 * Bridges a COM event source to .NET events for the AxUnZipX control. The class implements the
 * ZTVXSuite.IUnZipXEvents callback interface, and every callback wraps its arguments in an
 * event-argument object and passes it to the parent control's matching RaiseOn method, with the
 * parent as sender. For callbacks with ref parameters, values that handlers change on the event
 * object are copied back into those parameters once the raise call returns. That is how
 * subscribers can cancel, rename or supply a password to the caller.
 */
namespace AxZTVXSuite {
    
    
    /// <summary>
    /// Carries the name of the excluded file. Unlike the ref-parameter callbacks, nothing is read
    /// back from it, so a handler changing fileName does not reach the caller.
    /// </summary>
    public class IUnZipXEvents_OnExcludeFileEvent {
        
        public string fileName;
        
        public IUnZipXEvents_OnExcludeFileEvent(string fileName) {
            this.fileName = fileName;
        }
    }

    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so the object is
    /// reachable only through the interfaces it implements, here the event interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnZipXEventMulticaster : ZTVXSuite.IUnZipXEvents {
        
        /// <summary>
        /// The control that receives every forwarded event and is also the sender. It is set once
        /// by the constructor.
        /// </summary>
        private AxUnZipX parent;
        
        public AxUnZipXEventMulticaster(AxUnZipX parent) {
            this.parent = parent;
        }
        
        public virtual void OnActivate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnActivate(this.parent, e);
        }
        
        /// <summary>
        /// The incoming extract value seeds e.extract, and whatever a handler leaves there is
        /// written back. If extract arrives true and a handler sets it false, the caller sees
        /// false.
        /// </summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            IUnZipXEvents_OnBeginEvent e = new IUnZipXEvents_OnBeginEvent(fileName, count, extract);
            this.parent.RaiseOnOnBegin(this.parent, e);
            extract = e.extract;
        }
        
        public virtual void OnDeactivate() {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnDeactivate(this.parent, e);
        }
        
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            IUnZipXEvents_OnEndEvent e = new IUnZipXEvents_OnEndEvent(fileName, cRC_PASS);
            this.parent.RaiseOnOnEnd(this.parent, e);
        }
        
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            IUnZipXEvents_OnErrorEvent e = new IUnZipXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            this.parent.RaiseOnOnError(this.parent, e);
        }
        
        /// <summary>
        /// Both password and tryAgain are round-tripped through the event object. They are read
        /// back only after the raise returns, so a handler can supply the password.
        /// </summary>
        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain) {
            IUnZipXEvents_OnGetPasswordEvent e = new IUnZipXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            this.parent.RaiseOnOnGetPassword(this.parent, e);
            password = e.password;
            tryAgain = e.tryAgain;
        }
        
        /// <summary>
        /// Only volumeName and cancel are copied back. volumeID and fExists are passed by value, so
        /// handler edits to them on the event object go nowhere.
        /// </summary>
        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel) {
            IUnZipXEvents_OnNextVolumeEvent e = new IUnZipXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            this.parent.RaiseOnOnNextVolume(this.parent, e);
            volumeName = e.volumeName;
            cancel = e.cancel;
        }
        
        public virtual void OnGetZipFirstDisk(ref bool cancel) {
            IUnZipXEvents_OnGetZipFirstDiskEvent e = new IUnZipXEvents_OnGetZipFirstDiskEvent(cancel);
            this.parent.RaiseOnOnGetZipFirstDisk(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void OnGetZipNextDisk(string volumeName, ref bool cancel) {
            IUnZipXEvents_OnGetZipNextDiskEvent e = new IUnZipXEvents_OnGetZipNextDiskEvent(volumeName, cancel);
            this.parent.RaiseOnOnGetZipNextDisk(this.parent, e);
            cancel = e.cancel;
        }
        
        public virtual void OnGetZipLastDisk(ref bool cancel) {
            IUnZipXEvents_OnGetZipLastDiskEvent e = new IUnZipXEvents_OnGetZipLastDiskEvent(cancel);
            this.parent.RaiseOnOnGetZipLastDisk(this.parent, e);
            cancel = e.cancel;
        }
        
        /// <summary>
        /// newFileName and overwriteMode return to the caller after the raise. fSize and fDate only
        /// inform the handler.
        /// </summary>
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            IUnZipXEvents_OnFileExistsEvent e = new IUnZipXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            this.parent.RaiseOnOnFileExists(this.parent, e);
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            IUnZipXEvents_OnProgressEvent e = new IUnZipXEvents_OnProgressEvent(progressByFile, progressByArchive);
            this.parent.RaiseOnOnProgress(this.parent, e);
        }
        
        public virtual void OnRenameFile(string fileName, ref string newFileName) {
            IUnZipXEvents_OnRenameFileEvent e = new IUnZipXEvents_OnRenameFileEvent(fileName, newFileName);
            this.parent.RaiseOnOnRenameFile(this.parent, e);
            newFileName = e.newFileName;
        }
        
        public virtual void OnElapsedTime(float elapsedTime) {
            IUnZipXEvents_OnElapsedTimeEvent e = new IUnZipXEvents_OnElapsedTimeEvent(elapsedTime);
            this.parent.RaiseOnOnElapsedTime(this.parent, e);
        }
        
        /// <summary>
        /// cancel is returned to the caller, but headFlags is not, since it is passed by value.
        /// </summary>
        public virtual void OnCorruptZipHeader(short headFlags, ref bool cancel) {
            IUnZipXEvents_OnCorruptZipHeaderEvent e = new IUnZipXEvents_OnCorruptZipHeaderEvent(headFlags, cancel);
            this.parent.RaiseOnOnCorruptZipHeader(this.parent, e);
            cancel = e.cancel;
        }
        
        /// <summary>
        /// No value flows back here, so handlers can only observe the exclusion.
        /// </summary>
        public virtual void OnExcludeFile(string fileName) {
            IUnZipXEvents_OnExcludeFileEvent e = new IUnZipXEvents_OnExcludeFileEvent(fileName);
            this.parent.RaiseOnOnExcludeFile(this.parent, e);
        }
    }
}
