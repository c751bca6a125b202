/*
 * Receives the unjar callbacks of the IUnJarXEvents interface and forwards each one as a .NET
 * event on the owning AxUnJarX control. Each callback method packs its arguments into an
 * event-argument object (plain EventArgs for activate and deactivate). It passes that object to
 * the matching parent.RaiseOn... method with the parent as sender. Where the callback has ref
 * parameters, it then copies the handler-modified fields back, so the caller sees the handlers'
 * decisions.
 */
using System;
using System.Windows.Forms;

using ZTVXSuite;
using AxZTVXSuite;

namespace AxZTVXSuite
{
    /// <summary>
    /// Event arguments for the exclude-file callback. The callback has no ref parameter, so
    /// fileName is only read by handlers and never copied back.
    /// </summary>
    public class IUnJarXEvents_OnExcludeFileEvent
    {
        public string fileName;
        public IUnJarXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }


    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnJarXEventMulticaster : IUnJarXEvents
    {
        /// <summary>
        /// The control that raises every event and is also passed as the sender. A null parent
        /// makes the first callback throw NullReferenceException.
        /// </summary>
        private AxUnJarX parent;

        public AxUnJarXEventMulticaster(AxUnJarX parent)
        {
            this.parent = parent;
        }

        public virtual void OnActivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }

        /// <summary>
        /// The handler's choice reaches the caller through e.extract. For example, if extract
        /// arrives true and a handler sets e.extract to false, the caller gets false. Without the
        /// copy-back, handlers could not veto extraction.
        /// </summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            IUnJarXEvents_OnBeginEvent e = new IUnJarXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            extract = e.extract;
        }

        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }

        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            IUnJarXEvents_OnEndEvent e = new IUnJarXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }

        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IUnJarXEvents_OnErrorEvent e = new IUnJarXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }

        /// <summary>
        /// Both the password and the retry flag are written back, so a handler can supply a
        /// password and ask for another attempt.
        /// </summary>
        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            IUnJarXEvents_OnGetPasswordEvent e = new IUnJarXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(parent, e);
            password = e.password;
            tryAgain = e.tryAgain;
        }

        /// <summary>
        /// volumeName and cancel are copied back after the handlers run. volumeID and fExists are
        /// inputs only.
        /// </summary>
        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IUnJarXEvents_OnNextVolumeEvent e = new IUnJarXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            volumeName = e.volumeName;
            cancel = e.cancel;
        }

        public virtual void OnGetZipFirstDisk(ref bool cancel)
        {
            IUnJarXEvents_OnGetZipFirstDiskEvent e = new IUnJarXEvents_OnGetZipFirstDiskEvent(cancel);
            parent.RaiseOnOnGetZipFirstDisk(parent, e);
            cancel = e.cancel;
        }

        public virtual void OnGetZipNextDisk(string volumeName, ref bool cancel)
        {
            IUnJarXEvents_OnGetZipNextDiskEvent e = new IUnJarXEvents_OnGetZipNextDiskEvent(volumeName, cancel);
            parent.RaiseOnOnGetZipNextDisk(parent, e);
            cancel = e.cancel;
        }

        public virtual void OnGetZipLastDisk(ref bool cancel)
        {
            IUnJarXEvents_OnGetZipLastDiskEvent e = new IUnJarXEvents_OnGetZipLastDiskEvent(cancel);
            parent.RaiseOnOnGetZipLastDisk(parent, e);
            cancel = e.cancel;
        }

        /// <summary>
        /// Only newFileName and overwriteMode return to the caller. fSize and fDate are information
        /// for the handler.
        /// </summary>
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, DateTime fDate, ref ztvOverwriteMode overwriteMode)
        {
            IUnJarXEvents_OnFileExistsEvent e = new IUnJarXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }

        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            IUnJarXEvents_OnProgressEvent e = new IUnJarXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }

        public virtual void OnRenameFile(string fileName, ref string newFileName)
        {
            IUnJarXEvents_OnRenameFileEvent e = new IUnJarXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            newFileName = e.newFileName;
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IUnJarXEvents_OnElapsedTimeEvent e = new IUnJarXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }

        /// <summary>
        /// Only cancel is written back. headFlags is passed in for the handler to inspect.
        /// </summary>
        public virtual void OnCorruptZipHeader(short headFlags, ref bool cancel)
        {
            IUnJarXEvents_OnCorruptZipHeaderEvent e = new IUnJarXEvents_OnCorruptZipHeaderEvent(headFlags, cancel);
            parent.RaiseOnOnCorruptZipHeader(parent, e);
            cancel = e.cancel;
        }

        public virtual void OnExcludeFile(string fileName)
        {
            IUnJarXEvents_OnExcludeFileEvent e = new IUnJarXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
}
