namespace AxZTVXSuite
{
    
    
    /// <summary>
    ///Support class for the OnExcludeFileEvent event of the AxZTVXSuite.AxBlakHoleX control.
    ///</summary>
    public class IBlakHoleXEvents_OnExcludeFileEvent
    {
        
        /// <summary>
        /// This field is public and mutable. A handler may overwrite it, but OnExcludeFile never
        /// reads it back, so such a change does not reach the component.
        /// </summary>
        public string fileName;
        
        /// <summary>
        /// Stores the name exactly as given; a null name is accepted without a check.
        /// </summary>
        public IBlakHoleXEvents_OnExcludeFileEvent(  string fileName)
        {
            this.fileName = fileName;
        }
    }

    /// <summary>
    ///Handles event from default interface of BlakHoleX
    ///</summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxBlakHoleXEventMulticaster : ZTVXSuite.IBlakHoleXEvents
    {
        
        // Reference to the real object hosting the ActiveX Control.
        private AxBlakHoleX parent;
        
        /// <summary>
        /// The host control is stored once here. Every notification is routed through its Raise
        /// methods with the host as sender.
        /// </summary>
        public AxBlakHoleXEventMulticaster(AxBlakHoleX parent)
        {
            this.parent = parent;
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnNonWriteableArchiveEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnNonWriteableArchive event.
        ///</summary>
        public virtual void OnNonWriteableArchive(string archiveFile, ref bool writeToFile)
        {
            // The component's current writeToFile value seeds the event args, so handlers see the
            // incoming choice and can override it.
            AxZTVXSuite.IBlakHoleXEvents_OnNonWriteableArchiveEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnNonWriteableArchiveEvent(archiveFile, writeToFile);
            // parent is passed as the sender, so handlers receive the host control rather than
            // this multicaster.
            this.parent.RaiseOnOnNonWriteableArchive(parent, e);
            // Copies the handlers' decision back into the ref parameter, and it must run after the
            // raise. Without this step the component would never see a handler's change to
            // e.writeToFile.
            writeToFile = e.writeToFile;
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnProgressEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnProgress event.
        ///</summary>
        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnProgressEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnProgressEvent(progressByFile, progressByArchive);
            // Both progress values are passed through as short, with no scaling or range check.
            // Nothing flows back to the component from this event.
            this.parent.RaiseOnOnProgress(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnBeginEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnBegin event.
        ///</summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnBeginEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnBeginEvent(fileName, count, extract);
            this.parent.RaiseOnOnBegin(parent, e);
            // This is the same round trip as OnNonWriteableArchive. Whatever the handlers leave in
            // e.extract goes back to the component as its extract decision.
            extract = e.extract;
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnEndEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnEnd event.
        ///</summary>
        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnEndEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnEndEvent(fileName, cRC_PASS);
            this.parent.RaiseOnOnEnd(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnDeleteFileEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnDeleteFile event.
        ///</summary>
        public virtual void OnDeleteFile(string fileName, int count, int maxCount)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnDeleteFileEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnDeleteFileEvent(fileName, count, maxCount);
            // count and maxCount are forwarded unchanged, and no value is returned to the
            // component.
            this.parent.RaiseOnOnDeleteFile(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnErrorEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnError event.
        ///</summary>
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnErrorEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            // eCode and the message strings are forwarded as received. Handlers cannot send a
            // response back through this event.
            this.parent.RaiseOnOnError(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnRecurseDirEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnRecurseDir event.
        ///</summary>
        public virtual void OnRecurseDir(string directory)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnRecurseDirEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnRecurseDirEvent(directory);
            this.parent.RaiseOnOnRecurseDir(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnReadEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnRead event.
        ///</summary>
        public virtual void OnRead(int offset, int filenum)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnReadEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnReadEvent(offset, filenum);
            this.parent.RaiseOnOnRead(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnRenameDupeFileEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnRenameDupeFile event.
        ///</summary>
        public virtual void OnRenameDupeFile(string fileName, ref string newFileName, ref bool rename)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnRenameDupeFileEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnRenameDupeFileEvent(fileName, newFileName, rename);
            this.parent.RaiseOnOnRenameDupeFile(parent, e);
            // Both ref values are written back independently. A handler can supply a new name and
            // separately decide whether renaming happens, and each value is taken from e on its
            // own.
            newFileName = e.newFileName;
            rename = e.rename;
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnTmpFileMoveBeginEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnTmpFileMoveBegin event.
        ///</summary>
        public virtual void OnTmpFileMoveBegin(string archive, string tempFileName, ref bool cancel)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnTmpFileMoveBeginEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnTmpFileMoveBeginEvent(archive, tempFileName, cancel);
            this.parent.RaiseOnOnTmpFileMoveBegin(parent, e);
            // Returns the cancel flag as the handlers left it in e. The component reads it through
            // the ref parameter once this method returns.
            cancel = e.cancel;
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnTmpFileMoveEnd and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnTmpFileMoveEnd event.
        ///</summary>
        public virtual void OnTmpFileMoveEnd()
        {
            // Events without a payload get a fresh System.EventArgs on each notification instead
            // of a typed args class.
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnTmpFileMoveEnd(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnTmpFileProgressEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnTmpFileProgress event.
        ///</summary>
        public virtual void OnTmpFileProgress(short progressByFile, short progressByArchive)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnTmpFileProgressEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnTmpFileProgressEvent(progressByFile, progressByArchive);
            this.parent.RaiseOnOnTmpFileProgress(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnActivate and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnActivate event.
        ///</summary>
        public virtual void OnActivate()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnActivate(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnDeactivate and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnDeactivate event.
        ///</summary>
        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnDeactivate(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnElapsedTimeEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnElapsedTime event.
        ///</summary>
        public virtual void OnElapsedTime(float elapsedTime)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnElapsedTimeEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnElapsedTimeEvent(elapsedTime);
            this.parent.RaiseOnOnElapsedTime(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnReplaceFileEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnReplaceFile event.
        ///</summary>
        public virtual void OnReplaceFile(string fileName, string newFileName, System.DateTime oldDate, System.DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, ref bool replace)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnReplaceFileEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnReplaceFileEvent(fileName, newFileName, oldDate, newDate, fileSize, newFileSize, attr, newAttr, replace);
            this.parent.RaiseOnOnReplaceFile(parent, e);
            // The replace decision left in e by the handlers goes back to the component through
            // the ref parameter. The other eight arguments are informational only and are not read
            // back.
            replace = e.replace;
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnFileScanStatusEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnFileScanStatus event.
        ///</summary>
        public virtual void OnFileScanStatus(string fileName, int filesCount, string filesSize)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnFileScanStatusEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnFileScanStatusEvent(fileName, filesCount, filesSize);
            this.parent.RaiseOnOnFileScanStatus(parent, e);
        }
        
        /// <summary>
        ///Handles ZTVXSuite.IBlakHoleXEvents_OnExcludeFileEvent and raises the
        ///AxZTVXSuite.AxBlakHoleX.OnOnExcludeFile event.
        ///</summary>
        public virtual void OnExcludeFile(string fileName)
        {
            AxZTVXSuite.IBlakHoleXEvents_OnExcludeFileEvent e = new AxZTVXSuite.IBlakHoleXEvents_OnExcludeFileEvent(fileName);
            this.parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
}
