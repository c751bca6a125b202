// Event sink of the MakeSFXX control: turns each callback into the wrapper's event.
namespace AxZTVXSuite
{
    using System;
    using ZTVXSuite;

    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxMakeSFXXEventMulticaster : ZTVXSuite.IMakeSFXXEvents
    {
        private AxMakeSFXX parent;

        public AxMakeSFXXEventMulticaster(AxMakeSFXX parent)
        {
            this.parent = parent;
        }

        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            IMakeSFXXEvents_OnErrorEvent e = new IMakeSFXXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }

        public virtual void OnFileExists(string fileName, System.DateTime fileDate, ref ztvOverwriteMode overwriteMode)
        {
            IMakeSFXXEvents_OnFileExistsEvent e = new IMakeSFXXEvents_OnFileExistsEvent(fileName, fileDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            overwriteMode = e.overwriteMode;
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IMakeSFXXEvents_OnElapsedTimeEvent e = new IMakeSFXXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }

    }
}
