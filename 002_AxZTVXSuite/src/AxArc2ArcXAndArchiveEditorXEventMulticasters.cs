namespace AxZTVXSuite
{
    using System;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Carries only the file name. OnRemoveTempfile reads nothing back from it, so assigning
    /// fileName in a handler has no effect.
    /// </summary>
    public class IArc2ArcXEvents_OnRemoveTempfileEvent
    {
        public IArc2ArcXEvents_OnRemoveTempfileEvent(string fileName)
        {
            this.fileName = fileName;
        }
        public string fileName;
    }


    /// <summary>
    /// Implements the component's COM event interface so each callback can be raised as a .NET
    /// event on the parent control. ClassInterfaceType.None means COM sees only the event
    /// interface, not a generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxArc2ArcXEventMulticaster : ZTVXSuite.IArc2ArcXEvents
    {
        private AxArc2ArcX parent;
        /// <summary>
        /// The parent control is both the target of every raise and the sender handlers receive.
        /// </summary>
        public AxArc2ArcXEventMulticaster(AxArc2ArcX parent)
        {
            this.parent = parent;
        }
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IArc2ArcXEvents_OnErrorEvent e = new IArc2ArcXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(this.parent, e);
            return;
        }

        public virtual void OnExtractActivate()
        {
            // Callbacks with no arguments still get a fresh EventArgs, so handlers keep the
            // standard (sender, e) signature.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnExtractActivate(this.parent, e);
            return;
        }

        public virtual void OnExtractDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnExtractDeactivate(this.parent, e);
            return;
        }

        public virtual void OnExtractBegin(string fileName, int count, ref bool extract)
        {
            IArc2ArcXEvents_OnExtractBeginEvent e = new IArc2ArcXEvents_OnExtractBeginEvent(fileName, count, extract);
            parent.RaiseOnOnExtractBegin(this.parent, e);
            // Handlers run synchronously inside the raise, so copying e.extract back here hands
            // the handler's choice to the component. Without this line, setting extract in a
            // handler would have no effect.
            extract = e.extract;
            return;
        }

        public virtual void OnExtractEnd(string fileName, bool cRC_PASS)
        {
            IArc2ArcXEvents_OnExtractEndEvent e = new IArc2ArcXEvents_OnExtractEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnExtractEnd(this.parent, e);
            return;
        }

        public virtual void OnCompressActivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnCompressActivate(this.parent, e);
            return;
        }

        public virtual void OnCompressDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnCompressDeactivate(this.parent, e);
            return;
        }

        public virtual void OnCompressBegin(string fileName, int count, ref bool extract)
        {
            IArc2ArcXEvents_OnCompressBeginEvent e = new IArc2ArcXEvents_OnCompressBeginEvent(fileName, count, extract);
            parent.RaiseOnOnCompressBegin(this.parent, e);
            // Same copy-back as OnExtractBegin, so a handler can skip a file before it is
            // compressed.
            extract = e.extract;
            return;
        }

        public virtual void OnCompressEnd(string fileName, bool cRC_PASS)
        {
            IArc2ArcXEvents_OnCompressEndEvent e = new IArc2ArcXEvents_OnCompressEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnCompressEnd(this.parent, e);
            return;
        }

        public virtual void OnIntegrityActivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnIntegrityActivate(this.parent, e);
            return;
        }

        public virtual void OnIntegrityDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnIntegrityDeactivate(this.parent, e);
            return;
        }

        public virtual void OnIntegrityBegin(string fileName)
        {
            IArc2ArcXEvents_OnIntegrityBeginEvent e = new IArc2ArcXEvents_OnIntegrityBeginEvent(fileName);
            parent.RaiseOnOnIntegrityBegin(this.parent, e);
            return;
        }

        public virtual void OnIntegrityEnd(string fileName)
        {
            IArc2ArcXEvents_OnIntegrityEndEvent e = new IArc2ArcXEvents_OnIntegrityEndEvent(fileName);
            parent.RaiseOnOnIntegrityEnd(this.parent, e);
            return;
        }

        public virtual void OnIntegrityStatus(string fileName, bool passFail)
        {
            IArc2ArcXEvents_OnIntegrityStatusEvent e = new IArc2ArcXEvents_OnIntegrityStatusEvent(fileName, passFail);
            parent.RaiseOnOnIntegrityStatus(this.parent, e);
            return;
        }

        public virtual void OnNestedTarFile(string fileName, ref bool doUnTar)
        {
            // doUnTar is copied back after the raise, so a handler decides whether the nested tar
            // file is unpacked.
            IArc2ArcXEvents_OnNestedTarFileEvent e = new IArc2ArcXEvents_OnNestedTarFileEvent(fileName, doUnTar);
            parent.RaiseOnOnNestedTarFile(this.parent, e);
            doUnTar = e.doUnTar;
            return;
        }

        public virtual void OnFileExists(string fileName, ref ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            IArc2ArcXEvents_OnFileExistsEvent e = new IArc2ArcXEvents_OnFileExistsEvent(fileName, overwriteMode);
            parent.RaiseOnOnFileExists(this.parent, e);
            // Copied back so a handler can choose the overwrite mode for this one existing file.
            overwriteMode = e.overwriteMode;
            return;
        }

        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            IArc2ArcXEvents_OnProgressEvent e = new IArc2ArcXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(this.parent, e);
            return;
        }

        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            IArc2ArcXEvents_OnGetPasswordEvent e = new IArc2ArcXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(this.parent, e);
            // Both password and tryAgain go back to the component. Any value a handler leaves
            // unchanged is returned exactly as it came in.
            password = e.password;
            tryAgain = e.tryAgain;
            return;
        }

        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            // Only volumeName and cancel are copied back. Changes a handler makes to volumeID or
            // fExists never reach the component.
            IArc2ArcXEvents_OnNextVolumeEvent e = new IArc2ArcXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(this.parent, e);
            volumeName = e.volumeName;
            cancel = e.cancel;
            return;
        }

        public virtual void OnRemoveTempfile(string fileName)
        {
            IArc2ArcXEvents_OnRemoveTempfileEvent e = new IArc2ArcXEvents_OnRemoveTempfileEvent(fileName);
            parent.RaiseOnOnRemoveTempfile(this.parent, e);
            return;
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IArc2ArcXEvents_OnElapsedTimeEvent e = new IArc2ArcXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(this.parent, e);
            return;
        }
    }

    /// <summary>
    /// Carries only the file name. OnGetCompressedFileName reads nothing back from it, so a handler
    /// cannot change the name this way.
    /// </summary>
    public class IArchiveEditorXEvents_OnGetCompressedFileNameEvent
    {
        public IArchiveEditorXEvents_OnGetCompressedFileNameEvent(string fileName)
        {
            this.fileName = fileName;
        }
        public string fileName;
    }


    [ClassInterface(ClassInterfaceType.None)]
    public class AxArchiveEditorXEventMulticaster : ZTVXSuite.IArchiveEditorXEvents
    {
        private AxArchiveEditorX parent;
        public AxArchiveEditorXEventMulticaster(AxArchiveEditorX parent)
        {
            this.parent = parent;
        }
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IArchiveEditorXEvents_OnErrorEvent e = new IArchiveEditorXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(this.parent, e);
            return;
        }

        public virtual void OnGetCompressedFileName(string fileName)
        {
            IArchiveEditorXEvents_OnGetCompressedFileNameEvent e = new IArchiveEditorXEvents_OnGetCompressedFileNameEvent(fileName);
            parent.RaiseOnOnGetCompressedFileName(this.parent, e);
            return;
        }

        public virtual void OnBatchSkipFile(string oldFileName, string newFileName, int index, ref bool skipChange)
        {
            IArchiveEditorXEvents_OnBatchSkipFileEvent e = new IArchiveEditorXEvents_OnBatchSkipFileEvent(oldFileName, newFileName, index, skipChange);
            parent.RaiseOnOnBatchSkipFile(this.parent, e);
            // skipChange is returned so a handler can veto the change at this index from
            // oldFileName to newFileName.
            skipChange = e.skipChange;
            return;
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IArchiveEditorXEvents_OnElapsedTimeEvent e = new IArchiveEditorXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(this.parent, e);
            return;
        }
    }
}
