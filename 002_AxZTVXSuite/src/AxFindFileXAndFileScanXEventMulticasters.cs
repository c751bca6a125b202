#pragma warning disable 1591

namespace AxZTVXSuite {
    
    
    /// <summary>
    ///OnCurrentFile Delegate class
    ///</summary>
    public class IFindFileXEvents_OnCurrentFileEvent {
        
        /// <summary>
        ///fileName Parameter
        ///</summary>
        public string fileName;
        
        /// <summary>
        ///OnCurrentFileEvent Constructor
        ///</summary>
        public IFindFileXEvents_OnCurrentFileEvent(string fileName) {
            // The name is stored exactly as received, with no null check or trimming.
            this.fileName = fileName;
        }
    }
    
    /// <summary>
    /// With no class interface generated, COM sees this type only through the event interface it
    /// implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxFindFileXEventMulticaster : ZTVXSuite.IFindFileXEvents {
        
        private AxFindFileX parent;
        
        /// <summary>
        /// The parent must not be null. Every event method calls back into it and also passes it as
        /// the sender.
        /// </summary>
        public AxFindFileXEventMulticaster(AxFindFileX parent) {
            this.parent = parent;
        }
        
        /// <summary>
        ///OnActivate ()
        ///</summary>
        public virtual void OnActivate() {
            // Events without parameters get a plain EventArgs. Nothing flows back to the component
            // from these events.
            System.EventArgs e = new System.EventArgs();;
            parent.RaiseOnOnActivate(parent, e);
        }
        
        /// <summary>
        ///OnDeactivate ()
        ///</summary>
        public virtual void OnDeactivate() {
            System.EventArgs e = new System.EventArgs();;
            parent.RaiseOnOnDeactivate(parent, e);
        }
        
        /// <summary>
        ///OnChangeDir (dir AS String)
        ///</summary>
        public virtual void OnChangeDir(string dir) {
            IFindFileXEvents_OnChangeDirEvent e = new IFindFileXEvents_OnChangeDirEvent(dir);
            parent.RaiseOnOnChangeDir(parent, e);
        }
        
        /// <summary>
        ///OnCurrentDir (dir AS String)
        ///</summary>
        public virtual void OnCurrentDir(string dir) {
            IFindFileXEvents_OnCurrentDirEvent e = new IFindFileXEvents_OnCurrentDirEvent(dir);
            parent.RaiseOnOnCurrentDir(parent, e);
        }
        
        /// <summary>
        ///OnCurrentFile (fileName AS String)
        ///</summary>
        public virtual void OnCurrentFile(string fileName) {
            IFindFileXEvents_OnCurrentFileEvent e = new IFindFileXEvents_OnCurrentFileEvent(fileName);
            parent.RaiseOnOnCurrentFile(parent, e);
        }
        
        /// <summary>
        ///OnExtractActivate ()
        ///</summary>
        public virtual void OnExtractActivate() {
            System.EventArgs e = new System.EventArgs();;
            parent.RaiseOnOnExtractActivate(parent, e);
        }
        
        /// <summary>
        ///OnExtractBegin (fileName AS STRING, count AS LONG, extract AS BOOLEAN)
        ///</summary>
        public virtual void OnExtractBegin(string fileName, int count, ref bool extract) {
            // The incoming extract value seeds the event object, so it is both the default and the
            // value a handler can override.
            IFindFileXEvents_OnExtractBeginEvent e = new IFindFileXEvents_OnExtractBeginEvent(fileName, count, extract);
            parent.RaiseOnOnExtractBegin(parent, e);
            // Copy the flag back only after every handler has run, so the last value a handler set
            // on e.extract is what the component sees.
            extract = e.extract;
        }
        
        /// <summary>
        ///OnExtractDeactivate ()
        ///</summary>
        public virtual void OnExtractDeactivate() {
            System.EventArgs e = new System.EventArgs();;
            parent.RaiseOnOnExtractDeactivate(parent, e);
        }
        
        /// <summary>
        ///OnExtractEnd (fileName AS STRING, CRC_PASS AS BOOLEAN)
        ///</summary>
        public virtual void OnExtractEnd(string fileName, bool cRC_PASS) {
            IFindFileXEvents_OnExtractEndEvent e = new IFindFileXEvents_OnExtractEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnExtractEnd(parent, e);
        }
        
        /// <summary>
        ///OnError (fileName AS STRING,extendedMsg AS STRING, volumeID AS STRING , eCode AS LONG)
        ///</summary>
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            // The error code and all three strings go to handlers unchanged, and nothing is
            // returned to the component.
            IFindFileXEvents_OnErrorEvent e = new IFindFileXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        
        /// <summary>
        ///OnFoundFile ()
        ///</summary>
        public virtual void OnFoundFile() {
            System.EventArgs e = new System.EventArgs();;
            parent.RaiseOnOnFoundFile(parent, e);
        }
        
        /// <summary>
        ///OnCurrentArchive (archiveFile AS String)
        ///</summary>
        public virtual void OnCurrentArchive(string archiveFile) {
            IFindFileXEvents_OnCurrentArchiveEvent e = new IFindFileXEvents_OnCurrentArchiveEvent(archiveFile);
            parent.RaiseOnOnCurrentArchive(parent, e);
        }
        
        /// <summary>
        ///OnGetPassword (fileName AS STRING, password AS STRING, tryAgain AS VARIANT_BOOL)
        ///</summary>
        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain) {
            // The event object starts with the component's own password and tryAgain values, so
            // handlers that leave them alone hand the same values back.
            IFindFileXEvents_OnGetPasswordEvent e = new IFindFileXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(parent, e);
            // Both ref values are written back after the raise. Skipping either line would drop a
            // handler's answer, and the component would keep its original value.
            password = e.password;
            tryAgain = e.tryAgain;
        }
        
        /// <summary>
        ///OnGetZipFirstDisk(cancel AS BOOLEAN)
        ///</summary>
        public virtual void OnGetZipFirstDisk(ref bool cancel) {
            IFindFileXEvents_OnGetZipFirstDiskEvent e = new IFindFileXEvents_OnGetZipFirstDiskEvent(cancel);
            parent.RaiseOnOnGetZipFirstDisk(parent, e);
            // Whatever the handlers leave in e.cancel goes back to the component. If no handler
            // changes it, the incoming value returns unchanged.
            cancel = e.cancel;
        }
        
        /// <summary>
        ///OnGetZipNextDisk(volumeName AS STRING,cancel AS BOOLEAN)
        ///</summary>
        public virtual void OnGetZipNextDisk(string volumeName, ref bool cancel) {
            IFindFileXEvents_OnGetZipNextDiskEvent e = new IFindFileXEvents_OnGetZipNextDiskEvent(volumeName, cancel);
            parent.RaiseOnOnGetZipNextDisk(parent, e);
            // Same write-back as the first-disk request. The volume name only goes out to the
            // handlers and is never returned.
            cancel = e.cancel;
        }
        
        /// <summary>
        ///OnGetZipLastDisk(cancel AS BOOLEAN)
        ///</summary>
        public virtual void OnGetZipLastDisk(ref bool cancel) {
            IFindFileXEvents_OnGetZipLastDiskEvent e = new IFindFileXEvents_OnGetZipLastDiskEvent(cancel);
            parent.RaiseOnOnGetZipLastDisk(parent, e);
            // Same write-back as the other disk requests. Without it, a cancel set by a handler
            // would never reach the component.
            cancel = e.cancel;
        }
        
        /// <summary>
        ///OnProgress (progressByFile AS INT, progressByArchive AS INT)
        ///</summary>
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            // Both progress values are passed on as the component reports them. No range check or
            // scaling is done here.
            IFindFileXEvents_OnProgressEvent e = new IFindFileXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        
        /// <summary>
        ///OnElapsedTime (elapsedTime AS FLOAT)
        ///</summary>
        public virtual void OnElapsedTime(float elapsedTime) {
            IFindFileXEvents_OnElapsedTimeEvent e = new IFindFileXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
    }
    
    /// <summary>
    /// As with the find-file multicaster, COM reaches this type only through its event interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxFileScanXEventMulticaster : ZTVXSuite.IFileScanXEvents {
        
        private AxFileScanX parent;
        
        public AxFileScanXEventMulticaster(AxFileScanX parent) {
            this.parent = parent;
        }
        
        /// <summary>
        ///OnRootDirChange (dir AS String)
        ///</summary>
        public virtual void OnRootDirChange(string dir) {
            IFileScanXEvents_OnRootDirChangeEvent e = new IFileScanXEvents_OnRootDirChangeEvent(dir);
            parent.RaiseOnOnRootDirChange(parent, e);
        }
        
        /// <summary>
        ///OnRecurseDir (directory AS String)
        ///</summary>
        public virtual void OnRecurseDir(string directory) {
            IFileScanXEvents_OnRecurseDirEvent e = new IFileScanXEvents_OnRecurseDirEvent(directory);
            parent.RaiseOnOnRecurseDir(parent, e);
        }
        
        /// <summary>
        ///OnScanFile (fileName AS String, filesCount AS LONG, filesSize AS String)
        ///</summary>
        public virtual void OnScanFile(string fileName, int filesCount, string filesSize) {
            // The size arrives as a string and is forwarded unparsed. The count and size are
            // whatever the component reports at this call.
            IFileScanXEvents_OnScanFileEvent e = new IFileScanXEvents_OnScanFileEvent(fileName, filesCount, filesSize);
            parent.RaiseOnOnScanFile(parent, e);
        }
        
        /// <summary>
        ///OnFinished (filesCount AS LONG, filesSize AS STRING)
        ///</summary>
        public virtual void OnFinished(int filesCount, string filesSize) {
            IFileScanXEvents_OnFinishedEvent e = new IFileScanXEvents_OnFinishedEvent(filesCount, filesSize);
            parent.RaiseOnOnFinished(parent, e);
        }
        
        /// <summary>
        ///OnListFoundFiles (fileName AS String, attr AS String, size AS String, dateTime AS DATE, fullPath AS String)
        ///</summary>
        public virtual void OnListFoundFiles(string fileName, string attr, string size, System.DateTime dateTime, string fullPath) {
            // The date arrives already marshalled as a DateTime. The attribute and size strings
            // are forwarded without parsing.
            IFileScanXEvents_OnListFoundFilesEvent e = new IFileScanXEvents_OnListFoundFilesEvent(fileName, attr, size, dateTime, fullPath);
            parent.RaiseOnOnListFoundFiles(parent, e);
        }
        
        /// <summary>
        ///OnListBegin ()
        ///</summary>
        public virtual void OnListBegin() {
            System.EventArgs e = new System.EventArgs();;
            parent.RaiseOnOnListBegin(parent, e);
        }
        
        /// <summary>
        ///OnListEnd ()
        ///</summary>
        public virtual void OnListEnd() {
            System.EventArgs e = new System.EventArgs();;
            parent.RaiseOnOnListEnd(parent, e);
        }
    }
}

#pragma warning restore 1591
