#pragma warning disable 1591

namespace AxZTVXSuite
{


    /// <summary>Support class for the OnReadFile event of type IZipTVXEvents</summary>
    public class IZipTVXEvents_OnReadFileEvent
    {
        public string fileName;

        /// <summary>
        ///Construct a new IZipTVXEvents_OnReadFileEvent instance.
        ///</summary>
        public IZipTVXEvents_OnReadFileEvent(string fileName)
        {
            this.fileName = fileName;
        }

    }


    /// <summary>Support class for the OnExcludeFile event of type IZipTVXEvents</summary>
    public class IZipTVXEvents_OnExcludeFileEvent
    {
        public string fileName;

        /// <summary>
        ///Construct a new IZipTVXEvents_OnExcludeFileEvent instance.
        ///</summary>
        public IZipTVXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }

    }


    /// <summary>Event multicaster class for ZipTVX</summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxZipTVXEventMulticaster : ZTVXSuite.IZipTVXEvents
    {
        /// <summary>
        /// Every forwarded event is raised on this control, which the constructor sets once.
        /// </summary>
        private AxZipTVX parent;

        /// <summary>
        /// The component calls these methods as its event sink. Each method wraps the arguments in
        /// an event object and raises it on the parent control, with the parent as sender.
        /// </summary>
        public AxZipTVXEventMulticaster(AxZipTVX parent)
        {
            this.parent = parent;
        }

        /// <summary>Forwards the OnActivate event from ZipTVX</summary>
        public virtual void OnActivate()
        {
            // This event has no arguments, so an empty EventArgs is created for each call.
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }


        /// <summary>Forwards the OnDeactivate event from ZipTVX</summary>
        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }


        /// <summary>Forwards the OnError event from ZipTVX</summary>
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IZipTVXEvents_OnErrorEvent e = new IZipTVXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }


        /// <summary>Forwards the OnGetZipFirstDisk event from ZipTVX</summary>
        public virtual void OnGetZipFirstDisk(ref bool cancel)
        {
            IZipTVXEvents_OnGetZipFirstDiskEvent e = new IZipTVXEvents_OnGetZipFirstDiskEvent(cancel);
            parent.RaiseOnOnGetZipFirstDisk(parent, e);
            // Copy the handler's choice back into the ref parameter so the component sees the
            // cancel request. The event object starts with the component's own value, so a handler
            // that leaves it untouched passes that value through unchanged.
            cancel = e.cancel;
        }


        /// <summary>Forwards the OnGetZipNextDisk event from ZipTVX</summary>
        public virtual void OnGetZipNextDisk(string volumeName, ref bool cancel)
        {
            IZipTVXEvents_OnGetZipNextDiskEvent e = new IZipTVXEvents_OnGetZipNextDiskEvent(volumeName, cancel);
            parent.RaiseOnOnGetZipNextDisk(parent, e);
            // Same copy-back as OnGetZipFirstDisk; it must follow the raise call or the handler's
            // answer never reaches the component.
            cancel = e.cancel;
        }


        /// <summary>Forwards the OnGetZipLastDisk event from ZipTVX</summary>
        public virtual void OnGetZipLastDisk(ref bool cancel)
        {
            IZipTVXEvents_OnGetZipLastDiskEvent e = new IZipTVXEvents_OnGetZipLastDiskEvent(cancel);
            parent.RaiseOnOnGetZipLastDisk(parent, e);
            cancel = e.cancel;
        }


        /// <summary>Forwards the OnInsertDisk event from ZipTVX</summary>
        public virtual void OnInsertDisk(string volumeName, ref bool cancel)
        {
            IZipTVXEvents_OnInsertDiskEvent e = new IZipTVXEvents_OnInsertDiskEvent(volumeName, cancel);
            parent.RaiseOnOnInsertDisk(parent, e);
            cancel = e.cancel;
        }


        /// <summary>Forwards the OnNextVolume event from ZipTVX</summary>
        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IZipTVXEvents_OnNextVolumeEvent e = new IZipTVXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            // The handler may replace the volume name. Writing it back through the ref parameter
            // is what returns the new name to the component; without this line a name set in a
            // handler is lost and the component keeps its own.
            volumeName = e.volumeName;
            cancel = e.cancel;
        }


        /// <summary>Forwards the OnRead event from ZipTVX</summary>
        public virtual void OnRead(int offset, int filenum)
        {
            // No ref parameters here, so nothing flows back to the component and handlers can only
            // observe progress.
            IZipTVXEvents_OnReadEvent e = new IZipTVXEvents_OnReadEvent(offset, filenum);
            parent.RaiseOnOnRead(parent, e);
        }


        /// <summary>Forwards the OnReadBegin event from ZipTVX</summary>
        public virtual void OnReadBegin()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnReadBegin(parent, e);
        }


        /// <summary>Forwards the OnReadEnd event from ZipTVX</summary>
        public virtual void OnReadEnd()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnReadEnd(parent, e);
        }


        /// <summary>Forwards the OnReadFile event from ZipTVX</summary>
        public virtual void OnReadFile(string fileName)
        {
            IZipTVXEvents_OnReadFileEvent e = new IZipTVXEvents_OnReadFileEvent(fileName);
            parent.RaiseOnOnReadFile(parent, e);
        }


        /// <summary>Forwards the OnElapsedTime event from ZipTVX</summary>
        public virtual void OnElapsedTime(float elapsedTime)
        {
            IZipTVXEvents_OnElapsedTimeEvent e = new IZipTVXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }


        /// <summary>Forwards the OnTotals event from ZipTVX</summary>
        public virtual void OnTotals(string unpackSize, string packSize, int ratio, int numFiles)
        {
            IZipTVXEvents_OnTotalsEvent e = new IZipTVXEvents_OnTotalsEvent(unpackSize, packSize, ratio, numFiles);
            parent.RaiseOnOnTotals(parent, e);
        }


        /// <summary>Forwards the OnCorruptZipHeader event from ZipTVX</summary>
        public virtual void OnCorruptZipHeader(short headFlags, ref bool cancel)
        {
            IZipTVXEvents_OnCorruptZipHeaderEvent e = new IZipTVXEvents_OnCorruptZipHeaderEvent(headFlags, cancel);
            parent.RaiseOnOnCorruptZipHeader(parent, e);
            // The header flags go one way only; cancel is the only value returned to the
            // component.
            cancel = e.cancel;
        }


        /// <summary>Forwards the OnExcludeFile event from ZipTVX</summary>
        public virtual void OnExcludeFile(string fileName)
        {
            IZipTVXEvents_OnExcludeFileEvent e = new IZipTVXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }

    }
}
