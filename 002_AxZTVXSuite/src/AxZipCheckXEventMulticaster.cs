/*
 * Receives the callbacks declared by ZTVXSuite.IZipCheckXEvents and turns each one into a .NET
 * event raised on the owning AxZipCheckX control. Each callback packs its arguments into an
 * event-args object, or a plain EventArgs when there are none. It passes that object, with the
 * parent as sender, to the matching RaiseOnOn method. For ref parameters it then copies the
 * handler's edited fields back, so the caller sees the handler's answer. The only state is the
 * parent reference given at construction, and no method checks it for null.
 */
namespace AxZTVXSuite
{
    using System;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;
     
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so COM clients reach
    /// this object only through IZipCheckXEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxZipCheckXEventMulticaster : ZTVXSuite.IZipCheckXEvents
    {
        /// <summary>
        /// Every forwarded event is raised on this object, which is also passed as the sender
        /// argument.
        /// </summary>
        private AxZTVXSuite.AxZipCheckX parent;
    
        public AxZipCheckXEventMulticaster(AxZTVXSuite.AxZipCheckX parent)
        {
            this.parent = parent;
        }
         
        public virtual void OnActivate()
        {
            // Events without data still get a new EventArgs instance on each call.
            System.EventArgs e = new System.EventArgs();
             
            parent.RaiseOnOnActivate(parent, e);
        }
         
        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            IZipCheckXEvents_OnBeginEvent e = new IZipCheckXEvents_OnBeginEvent(fileName, count, extract);
             
            parent.RaiseOnOnBegin(parent, e);
            // The write-back must follow the raise call: a handler that sets e.extract decides the
            // caller's extract flag, and without this copy that change would be lost.
            extract = e.extract;
        }
         
        public virtual void OnChangeArchive(string archiveName, ZTVXSuite.ztvArcType arcType)
        {
            IZipCheckXEvents_OnChangeArchiveEvent e = new IZipCheckXEvents_OnChangeArchiveEvent(archiveName, arcType);
             
            parent.RaiseOnOnChangeArchive(parent, e);
        }
         
        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
             
            parent.RaiseOnOnDeactivate(parent, e);
        }
         
        public virtual void OnEnd(string fileName)
        {
            IZipCheckXEvents_OnEndEvent e = new IZipCheckXEvents_OnEndEvent(fileName);
             
            parent.RaiseOnOnEnd(parent, e);
        }
         
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IZipCheckXEvents_OnErrorEvent e = new IZipCheckXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
             
            parent.RaiseOnOnError(parent, e);
        }
         
        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            IZipCheckXEvents_OnGetPasswordEvent e = new IZipCheckXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
             
            parent.RaiseOnOnGetPassword(parent, e);
            // Both values are copied back after the handlers run, so the caller receives any
            // password a handler supplied and its choice of whether to try again.
            password = e.password;
            tryAgain = e.tryAgain;
        }
         
        public virtual void OnGetZipFirstDisk(ref bool cancel)
        {
            IZipCheckXEvents_OnGetZipFirstDiskEvent e = new IZipCheckXEvents_OnGetZipFirstDiskEvent(cancel);
             
            parent.RaiseOnOnGetZipFirstDisk(parent, e);
            // The cancel flag set by a handler is returned through the ref parameter; the
            // next-disk and last-disk callbacks below follow the same pattern.
            cancel = e.cancel;
        }
         
        public virtual void OnGetZipNextDisk(string volumeName, ref bool cancel)
        {
            IZipCheckXEvents_OnGetZipNextDiskEvent e = new IZipCheckXEvents_OnGetZipNextDiskEvent(volumeName, cancel);
             
            parent.RaiseOnOnGetZipNextDisk(parent, e);
            cancel = e.cancel;
        }
         
        public virtual void OnGetZipLastDisk(ref bool cancel)
        {
            IZipCheckXEvents_OnGetZipLastDiskEvent e = new IZipCheckXEvents_OnGetZipLastDiskEvent(cancel);
             
            parent.RaiseOnOnGetZipLastDisk(parent, e);
            cancel = e.cancel;
        }
         
        public virtual void OnNestedTarFile(string fileName, ref bool doUnTar)
        {
            IZipCheckXEvents_OnNestedTarFileEvent e = new IZipCheckXEvents_OnNestedTarFileEvent(fileName, doUnTar);
             
            parent.RaiseOnOnNestedTarFile(parent, e);
            // The handler's doUnTar value replaces the caller's flag.
            doUnTar = e.doUnTar;
        }
         
        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IZipCheckXEvents_OnNextVolumeEvent e = new IZipCheckXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
             
            parent.RaiseOnOnNextVolume(parent, e);
            // A handler may replace the volume name as well as set cancel, and both are passed
            // back.
            volumeName = e.volumeName;
            cancel = e.cancel;
        }
         
        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            // Values only flow outward here, so nothing is copied back after the raise.
            IZipCheckXEvents_OnProgressEvent e = new IZipCheckXEvents_OnProgressEvent(progressByFile, progressByArchive);
             
            parent.RaiseOnOnProgress(parent, e);
        }
         
        public virtual void OnStatus(string fileName, bool passFail)
        {
            IZipCheckXEvents_OnStatusEvent e = new IZipCheckXEvents_OnStatusEvent(fileName, passFail);
             
            parent.RaiseOnOnStatus(parent, e);
        }
         
        public virtual void OnElapsedTime(float elapsedTime)
        {
            IZipCheckXEvents_OnElapsedTimeEvent e = new IZipCheckXEvents_OnElapsedTimeEvent(elapsedTime);
             
            parent.RaiseOnOnElapsedTime(parent, e);
        }
         
        public virtual void OnCorruptZipHeader(short headFlags, ref bool cancel)
        {
            IZipCheckXEvents_OnCorruptZipHeaderEvent e = new IZipCheckXEvents_OnCorruptZipHeaderEvent(headFlags, cancel);
             
            parent.RaiseOnOnCorruptZipHeader(parent, e);
            // The cancel value from the handler goes back to the caller for this header event.
            cancel = e.cancel;
        }
    }


    /// <summary>
    /// Holds the file name for the OnEnd event; the field is public and writable, but OnEnd reads
    /// nothing back from it.
    /// </summary>
    public class IZipCheckXEvents_OnEndEvent {
        
        public string fileName;
        
        public IZipCheckXEvents_OnEndEvent(string fileName) {
            this.fileName = fileName;
        }
    }
}
