/*
 * Implements the COM event interface ZTVXSuite.IUnCabXEvents and forwards each callback to the
 * AxUnCabX given to the constructor. Each method wraps its arguments in an event-args object and
 * calls the matching RaiseOn method, with that parent as sender. For ref parameters, handlers may
 * change fields on the args object, and those fields are copied back after the raise returns.
 */
namespace AxZTVXSuite
{
    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the implemented event interface and no generated
    /// class interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxUnCabXEventMulticaster : ZTVXSuite.IUnCabXEvents
    {
        /// <summary>
        /// Set once by the constructor and used by every callback, so a null parent throws on the
        /// first event.
        /// </summary>
        private AxUnCabX parent;

        public AxUnCabXEventMulticaster(AxUnCabX parent)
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
            IUnCabXEvents_OnProgressEvent e = new IUnCabXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }

        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            // The args start with the incoming extract value, so if no handler changes it, the
            // caller gets its own value back.
            IUnCabXEvents_OnBeginEvent e = new IUnCabXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            // Copied back only after all handlers have run, so the last write to e.extract decides
            // the result.
            extract = e.extract;
        }

        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            IUnCabXEvents_OnEndEvent e = new IUnCabXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }

        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IUnCabXEvents_OnErrorEvent e = new IUnCabXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }

        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            IUnCabXEvents_OnFileExistsEvent e = new IUnCabXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            // Both ref values return, while fileName, fSize and fDate go one way to handlers.
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }

        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IUnCabXEvents_OnNextVolumeEvent e = new IUnCabXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            // volumeID and fExists are input only, so changes handlers make to them are dropped.
            volumeName = e.volumeName;
            cancel = e.cancel;
        }

        public virtual void OnRenameFile(string fileName, ref string newFileName)
        {
            IUnCabXEvents_OnRenameFileEvent e = new IUnCabXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            // Handlers can replace newFileName; if none do, the incoming name comes back
            // unchanged.
            newFileName = e.newFileName;
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IUnCabXEvents_OnElapsedTimeEvent e = new IUnCabXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }

        public virtual void OnExcludeFile(string fileName)
        {
            IUnCabXEvents_OnExcludeFileEvent e = new IUnCabXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
}
