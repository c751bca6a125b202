using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ZTVXSuite;

[assembly: AssemblyVersion("4.0.0.0")]




namespace AxZTVXSuite
{
	#region Events support classes for OnExcludeFile event
    /// <summary>
    /// Argument holder for OnExcludeFile. The callback takes no ref parameter, so nothing a handler
    /// writes here reaches the component.
    /// </summary>
    public class IUnArjXEvents_OnExcludeFileEvent
    {
        public string fileName;
        public IUnArjXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }
	#endregion

    #region Event multicaster AxUnArjXEventMulticaster class.
    /// <summary>
    /// This class implements a layer between the COM event binding support in
    /// the AxHost class and the .NET standard EventHandler notification mechanism.
    /// Using this class allows a consumer of the AxUnArjX control to use both multicast 
    /// events as well C# style event handlers for each event exposed by this
    /// control.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxUnArjXEventMulticaster : IUnArjXEvents
    {
        // AxUnArjX outer class.
        private AxUnArjX parent;

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="parent">Control to contain this control.</param>
        public AxUnArjXEventMulticaster(AxUnArjX parent)
        {
            // Every callback forwards to this control's Raise methods. The reference is used
            // without a null check, so a null parent fails on the first event.
            this.parent = parent;
        }



        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnActivate
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnActivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnBegin
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            IUnArjXEvents_OnBeginEvent e = new IUnArjXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            // Copy-back must follow the raise. Whatever e.extract holds after the handlers run
            // returns to the component through the ref parameter. If no handler changes it, the
            // component gets its own value back.
            extract = e.extract;
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnDeactivate
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnEnd
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            IUnArjXEvents_OnEndEvent e = new IUnArjXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, e);
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnError
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            // Error details only flow to the handlers. This callback sends nothing back to the
            // component.
            IUnArjXEvents_OnErrorEvent e = new IUnArjXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnFileExists
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ztvOverwriteMode overwriteMode)
        {
            IUnArjXEvents_OnFileExistsEvent e = new IUnArjXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            // Both ref values go back only after the handlers have run. Overwrite mode and new
            // name travel together, so a handler can set either one alone and the other keeps the
            // component's value.
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnGetPassword
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            IUnArjXEvents_OnGetPasswordEvent e = new IUnArjXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
            parent.RaiseOnOnGetPassword(parent, e);
            // A changed password and the tryAgain flag go back together. tryAgain keeps whatever
            // value the component passed in unless a handler sets it.
            password = e.password;
            tryAgain = e.tryAgain;
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnProgress
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            // Both progress values are forwarded exactly as the component supplies them, with no
            // scaling or clamping.
            IUnArjXEvents_OnProgressEvent e = new IUnArjXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnNextVolume
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
        {
            IUnArjXEvents_OnNextVolumeEvent e = new IUnArjXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
            parent.RaiseOnOnNextVolume(parent, e);
            // The volume name and cancel flag go back to the component after the handlers run. The
            // volumeID and fExists arguments are input only.
            volumeName = e.volumeName;
            cancel = e.cancel;
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnRenameFile
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnRenameFile(string fileName, ref string newFileName)
        {
            IUnArjXEvents_OnRenameFileEvent e = new IUnArjXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            // Only the new name is returned. The original fileName is passed by value, so changing
            // it in a handler has no effect on the component.
            newFileName = e.newFileName;
        }
        /// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnElapsedTime
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnElapsedTime(float elapsedTime)
        {
            IUnArjXEvents_OnElapsedTimeEvent e = new IUnArjXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
		/// <summary>
        /// This method will be called by the CCW Interface Proxy when the OnExcludeFile
        /// event is raised to its multicast event listeners.
        /// </summary>
        public virtual void OnExcludeFile(string fileName)
        {
            IUnArjXEvents_OnExcludeFileEvent e = new IUnArjXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
    #endregion
}
