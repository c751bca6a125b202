// Event sink of the UnAceX control: turns each callback into the wrapper's event.
namespace AxZTVXSuite
{
    using System;
    using ZTVXSuite;

    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnAceXEventMulticaster : ZTVXSuite.IUnAceXEvents
    {
        private AxUnAceX parent;

        public AxUnAceXEventMulticaster(AxUnAceX parent)
        {
            this.parent = parent;
        }

        public virtual void OnActivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }

        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }

        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            IUnAceXEvents_OnProgressEvent e = new IUnAceXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }

        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            IUnAceXEvents_OnGetPasswordEvent e = new IUnAceXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(parent, e);
            password = e.password;
            tryAgain = e.tryAgain;
        }

        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            IUnAceXEvents_OnBeginEvent e = new IUnAceXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            extract = e.extract;
        }

        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            IUnAceXEvents_OnEndEvent e = new IUnAceXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }

        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IUnAceXEvents_OnErrorEvent e = new IUnAceXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }

        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, DateTime fDate, ref ztvOverwriteMode overwriteMode)
        {
            IUnAceXEvents_OnFileExistsEvent e = new IUnAceXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }

        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IUnAceXEvents_OnNextVolumeEvent e = new IUnAceXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            volumeName = e.volumeName;
            cancel = e.cancel;
        }

        public virtual void OnRenameFile(string fileName, ref string newFileName)
        {
            IUnAceXEvents_OnRenameFileEvent e = new IUnAceXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            newFileName = e.newFileName;
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IUnAceXEvents_OnElapsedTimeEvent e = new IUnAceXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }

        public virtual void OnExcludeFile(string fileName)
        {
            IUnAceXEvents_OnExcludeFileEvent e = new IUnAceXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }

    }
}
