/*
 * Receives the control's IZipRunXEvents callbacks and turns each into a call to the parent
 * AxZipRunX's matching RaiseOn method, with the parent as sender. For a callback with by-reference
 * parameters, it copies the incoming values into an event object and lets the handlers change it.
 * It then writes the chosen fields back into those parameters, so the control reads the handlers'
 * answers. ClassInterfaceType.None means COM sees only the implemented event interface, not a
 * generated class interface.
 */
namespace AxZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;
    using ZTVXSuite;

    [ClassInterface(ClassInterfaceType.None)]
    public class AxZipRunXEventMulticaster : IZipRunXEvents
    {
        /// <summary>
        /// Set once by the constructor and used by every callback, so the sink needs a non-null
        /// wrapper, as CreateSink supplies.
        /// </summary>
        private AxZipRunX parent;

        public AxZipRunXEventMulticaster(AxZipRunX parent)
        {
            this.parent = parent;
        }

        public void OnActivate()
        {
            this.parent.RaiseOnOnActivate(this.parent, new EventArgs());
        }

        public void OnDeactivate()
        {
            this.parent.RaiseOnOnDeactivate(this.parent, new EventArgs());
        }

        /// <summary>
        /// Example: elapsedTime arrives as 1.5 and a handler sets e.elapsedTime to 0, so 0 goes
        /// back to the control. With no handlers, 1.5 is returned.
        /// </summary>
        public void OnElapsedTime(ref float elapsedTime)
        {
            IZipRunXEvents_OnElapsedTimeEvent e = new IZipRunXEvents_OnElapsedTimeEvent(elapsedTime);
            this.parent.RaiseOnOnElapsedTime(this.parent, e);
            elapsedTime = e.elapsedTime;
        }

        public void OnError(string fileName, string extendedMsg, string volumeID, ref int eCode)
        {
            IZipRunXEvents_OnErrorEvent e = new IZipRunXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            this.parent.RaiseOnOnError(this.parent, e);
            eCode = e.eCode;
        }

        public void OnExtractActivate()
        {
            this.parent.RaiseOnOnExtractActivate(this.parent, new EventArgs());
        }

        /// <summary>
        /// Both count and extract are returned. For example, if a handler sets e.extract to false,
        /// false is written into extract before the callback returns.
        /// </summary>
        public void OnExtractBegin(string fileName, ref int count, ref bool extract)
        {
            IZipRunXEvents_OnExtractBeginEvent e = new IZipRunXEvents_OnExtractBeginEvent(fileName, count, extract);
            this.parent.RaiseOnOnExtractBegin(this.parent, e);
            count = e.count;
            extract = e.extract;
        }

        public void OnExtractDeactivate()
        {
            this.parent.RaiseOnOnExtractDeactivate(this.parent, new EventArgs());
        }

        public void OnExtractEnd(string fileName, ref bool cRC_PASS)
        {
            IZipRunXEvents_OnExtractEndEvent e = new IZipRunXEvents_OnExtractEndEvent(fileName, cRC_PASS);
            this.parent.RaiseOnOnExtractEnd(this.parent, e);
            cRC_PASS = e.cRC_PASS;
        }

        public void OnExtractFileExists(string fileName, ref string newFileName, ref ztvOverwriteMode overwriteMode)
        {
            IZipRunXEvents_OnExtractFileExistsEvent e = new IZipRunXEvents_OnExtractFileExistsEvent(fileName, newFileName, overwriteMode);
            this.parent.RaiseOnOnExtractFileExists(this.parent, e);
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }

        public void OnExtractProgress(ref short progressByFile, ref short progressByArchive)
        {
            IZipRunXEvents_OnExtractProgressEvent e = new IZipRunXEvents_OnExtractProgressEvent(progressByFile, progressByArchive);
            this.parent.RaiseOnOnExtractProgress(this.parent, e);
            progressByFile = e.progressByFile;
            progressByArchive = e.progressByArchive;
        }

        public void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            IZipRunXEvents_OnGetPasswordEvent e = new IZipRunXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            this.parent.RaiseOnOnGetPassword(this.parent, e);
            password = e.password;
            tryAgain = e.tryAgain;
        }

        /// <summary>
        /// Only cancel is by reference. volumeName, volumeID and fExists flow one way, so changing
        /// them on e has no effect on the control.
        /// </summary>
        public void OnNextVolume(string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IZipRunXEvents_OnNextVolumeEvent e = new IZipRunXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            this.parent.RaiseOnOnNextVolume(this.parent, e);
            cancel = e.cancel;
        }

        public void OnRemoveTempfile(string tempFile, bool success)
        {
            this.parent.RaiseOnOnRemoveTempfile(this.parent, new IZipRunXEvents_OnRemoveTempfileEvent(tempFile, success));
        }
    }
}
