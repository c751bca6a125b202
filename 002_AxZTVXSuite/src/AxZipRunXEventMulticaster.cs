/*
 * Declares the argument class for the temp-file removal event and a sink that forwards each
 * IZipRunXEvents callback to the parent wrapper's matching RaiseOn method. Several signatures here
 * take values by value, so only extract, newFileName, overwriteMode, volumeName, cancel, password
 * and tryAgain flow back to the control. Changes that handlers make to any other field are lost
 * when the method returns. The methods are virtual, so a derived sink can override the routing of
 * a single callback.
 */
namespace AxZTVXSuite
{
    using System;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;
    using ZTVXSuite;

    /// <summary>
    /// Carries just the file name; the sink reads nothing back from it after the handlers run.
    /// </summary>
    public class IZipRunXEvents_OnRemoveTempfileEvent
    {
        public string fileName;
        public IZipRunXEvents_OnRemoveTempfileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    [ClassInterface(ClassInterfaceType.None)]
    public class AxZipRunXEventMulticaster : IZipRunXEvents
    {

        /// <summary>
        /// Set once by the constructor and dereferenced by every callback, so it must not be null.
        /// </summary>
        private AxZipRunX parent;

        public AxZipRunXEventMulticaster(AxZipRunX parent)
        {
            this.parent = parent;
        }

        public virtual void OnExtractActivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnExtractActivate(parent, e);
        }

        public virtual void OnExtractDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnExtractDeactivate(parent, e);
        }

        /// <summary>
        /// count is by value here. If a handler sets e.count to 5, the control still sees its
        /// original count; only extract is copied back.
        /// </summary>
        public virtual void OnExtractBegin(string fileName, int count, ref bool extract)
        {
            IZipRunXEvents_OnExtractBeginEvent e = new IZipRunXEvents_OnExtractBeginEvent(fileName, count, extract);
            parent.RaiseOnOnExtractBegin(parent, e);
            extract = e.extract;
        }

        /// <summary>
        /// cRC_PASS is by value, so the event object is discarded after the handlers run and any
        /// change to it is lost.
        /// </summary>
        public virtual void OnExtractEnd(string fileName, bool cRC_PASS)
        {
            IZipRunXEvents_OnExtractEndEvent e = new IZipRunXEvents_OnExtractEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnExtractEnd(parent, e);
        }

        public virtual void OnExtractFileExists(string fileName, ref string newFileName, ref ztvOverwriteMode overwriteMode)
        {
            IZipRunXEvents_OnExtractFileExistsEvent e = new IZipRunXEvents_OnExtractFileExistsEvent(fileName, newFileName, overwriteMode);
            parent.RaiseOnOnExtractFileExists(parent, e);
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }

        /// <summary>
        /// volumeName is by reference in this signature, so a new name set by a handler is returned
        /// to the control together with cancel.
        /// </summary>
        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IZipRunXEvents_OnNextVolumeEvent e = new IZipRunXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            volumeName = e.volumeName;
            cancel = e.cancel;
        }

        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            IZipRunXEvents_OnGetPasswordEvent e = new IZipRunXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(parent, e);
            password = e.password;
            tryAgain = e.tryAgain;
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

        /// <summary>
        /// eCode is by value, so setting e.eCode in a handler has no effect on the control.
        /// </summary>
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IZipRunXEvents_OnErrorEvent e = new IZipRunXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }

        /// <summary>
        /// Both progress values are inputs only; handlers can read them, but nothing is written
        /// back.
        /// </summary>
        public virtual void OnExtractProgress(short progressByFile, short progressByArchive)
        {
            IZipRunXEvents_OnExtractProgressEvent e = new IZipRunXEvents_OnExtractProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnExtractProgress(parent, e);
        }

        public virtual void OnRemoveTempfile(string fileName)
        {
            IZipRunXEvents_OnRemoveTempfileEvent e = new IZipRunXEvents_OnRemoveTempfileEvent(fileName);
            parent.RaiseOnOnRemoveTempfile(parent, e);
        }

        /// <summary>
        /// elapsedTime is by value; the event object is dropped once the handlers return.
        /// </summary>
        public virtual void OnElapsedTime(float elapsedTime)
        {
            IZipRunXEvents_OnElapsedTimeEvent e = new IZipRunXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
    }
}
