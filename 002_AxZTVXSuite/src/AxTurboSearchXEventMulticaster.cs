/*
 * Turns event callbacks arriving through the COM ITurboSearchXEvents interface into .NET events on
 * the owning AxTurboSearchX control. Each callback copies its arguments into an event-args object
 * and passes it, with the parent as sender, to the parent's matching RaiseOn method. Where the COM
 * signature has ref parameters, the callback reads them back from the args object after the
 * handlers return, so a handler's changes reach the COM caller. All callbacks share the single
 * parent reference set in the constructor.
 */
using AxHost = System.Windows.Forms.AxHost;

namespace AxZTVXSuite
{
    /// <summary>
    /// Event data for OnChangeSearchFile; the public field is filled from the constructor argument
    /// as given, so null or empty names pass through unchanged.
    /// </summary>
    public class ITurboSearchXEvents_OnChangeSearchFileEvent
    {
        public string fileName;
        public ITurboSearchXEvents_OnChangeSearchFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }
    /// <summary>
    /// Event data for OnExcludeFile, built in the same way as the OnChangeSearchFile data and
    /// holding only the reported file name.
    /// </summary>
    public class ITurboSearchXEvents_OnExcludeFileEvent
    {
        public string fileName;
        public ITurboSearchXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    /// <summary>
    /// ClassInterfaceType.None keeps COM from generating a class interface, so COM callers reach
    /// this object only through the ITurboSearchXEvents interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxTurboSearchXEventMulticaster : ZTVXSuite.ITurboSearchXEvents
    {
        /// <summary>
        /// Assigned only in the constructor; every callback raises its event through this object
        /// and passes it as the sender.
        /// </summary>
        private AxTurboSearchX parent;

        public AxTurboSearchXEventMulticaster(AxTurboSearchX parent)
        {
            this.parent = parent;
        }

        public virtual void OnNestedTarFile(string fileName, ref bool doUnTar)
        {
            ITurboSearchXEvents_OnNestedTarFileEvent e = new ITurboSearchXEvents_OnNestedTarFileEvent(fileName, doUnTar);
            parent.RaiseOnOnNestedTarFile(parent, e);
            // Copies the handler's choice back into the ref parameter; without this step a handler
            // that sets doUnTar would have no effect on the caller.
            doUnTar = e.doUnTar;
        }

        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            ITurboSearchXEvents_OnErrorEvent e = new ITurboSearchXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }

        public virtual void OnActivate()
        {
            // This callback has no arguments, so a plain EventArgs is enough and there is nothing
            // to copy back.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }

        public virtual void OnChangeDir(string dir)
        {
            ITurboSearchXEvents_OnChangeDirEvent e = new ITurboSearchXEvents_OnChangeDirEvent(dir);
            parent.RaiseOnOnChangeDir(parent, e);
        }

        public virtual void OnChangeSearchFile(string fileName)
        {
            ITurboSearchXEvents_OnChangeSearchFileEvent e = new ITurboSearchXEvents_OnChangeSearchFileEvent(fileName);
            parent.RaiseOnOnChangeSearchFile(parent, e);
        }

        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }

        public virtual void OnExcludeFile(string fileName)
        {
            ITurboSearchXEvents_OnExcludeFileEvent e = new ITurboSearchXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }

        public virtual void OnGetZipFirstDisk(ref bool cancel)
        {
            ITurboSearchXEvents_OnGetZipFirstDiskEvent e = new ITurboSearchXEvents_OnGetZipFirstDiskEvent(cancel);
            parent.RaiseOnOnGetZipFirstDisk(parent, e);
            // Reading cancel back after the raise lets a handler stop the operation; the same
            // pattern is used for the next-disk and last-disk callbacks.
            cancel = e.cancel;
        }

        public virtual void OnGetZipNextDisk(string volumeName, ref bool cancel)
        {
            ITurboSearchXEvents_OnGetZipNextDiskEvent e = new ITurboSearchXEvents_OnGetZipNextDiskEvent(volumeName, cancel);
            parent.RaiseOnOnGetZipNextDisk(parent, e);
            cancel = e.cancel;
        }

        public virtual void OnGetZipLastDisk(ref bool cancel)
        {
            ITurboSearchXEvents_OnGetZipLastDiskEvent e = new ITurboSearchXEvents_OnGetZipLastDiskEvent(cancel);
            parent.RaiseOnOnGetZipLastDisk(parent, e);
            cancel = e.cancel;
        }

        public virtual void OnMatch(string fileName, int offset)
        {
            ITurboSearchXEvents_OnMatchEvent e = new ITurboSearchXEvents_OnMatchEvent(fileName, offset);
            parent.RaiseOnOnMatch(parent, e);
        }

        public virtual void OnMatchInFile(string searchFile)
        {
            ITurboSearchXEvents_OnMatchInFileEvent e = new ITurboSearchXEvents_OnMatchInFileEvent(searchFile);
            parent.RaiseOnOnMatchInFile(parent, e);
        }

        public virtual void OnSearchBegin(string fileName, int count, ref bool searchThisFile)
        {
            ITurboSearchXEvents_OnSearchBeginEvent e = new ITurboSearchXEvents_OnSearchBeginEvent(fileName, count, searchThisFile);
            parent.RaiseOnOnSearchBegin(parent, e);
            // A handler can clear searchThisFile to make the caller skip this file; the value
            // passed in is only the default the handler sees.
            searchThisFile = e.searchThisFile;
        }

        public virtual void OnSearchEnd(int matches)
        {
            ITurboSearchXEvents_OnSearchEndEvent e = new ITurboSearchXEvents_OnSearchEndEvent(matches);
            parent.RaiseOnOnSearchEnd(parent, e);
        }

        public virtual void OnFinish(int files, int matches, int bytes)
        {
            ITurboSearchXEvents_OnFinishEvent e = new ITurboSearchXEvents_OnFinishEvent(files, matches, bytes);
            parent.RaiseOnOnFinish(parent, e);
        }

        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            ITurboSearchXEvents_OnGetPasswordEvent e = new ITurboSearchXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(parent, e);
            // Both ref values are written back after the raise: password carries the handler's
            // answer, and tryAgain carries whatever the handler leaves in the args object.
            password = e.password;
            tryAgain = e.tryAgain;
        }

        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            ITurboSearchXEvents_OnNextVolumeEvent e = new ITurboSearchXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            // Only volumeName and cancel are ref parameters here; volumeID and fExists go to
            // handlers as inputs and are never read back.
            volumeName = e.volumeName;
            cancel = e.cancel;
        }

        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            // The two progress values are passed through unchanged, and nothing is returned to the
            // caller.
            ITurboSearchXEvents_OnProgressEvent e = new ITurboSearchXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            ITurboSearchXEvents_OnElapsedTimeEvent e = new ITurboSearchXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
    }
}
