using System;
using System.Runtime.InteropServices;
using ZTVXSuite;

namespace AxZTVXSuite {
    /// <summary>
    /// AxUnArcXEventMulticaster Class
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxUnArcXEventMulticaster : IUnArcXEvents {
        /// <summary>
        /// Every event is forwarded to this control, which is also passed as the sender, so
        /// handlers see the control and not this multicaster.
        /// </summary>
        private AxUnArcX parent;

        /// <summary>
        /// AxUnArcXEventMulticaster Constructor
        /// </summary>
        public AxUnArcXEventMulticaster(AxUnArcX parent) {
            this.parent = parent;
        }

        /// <summary>
        /// Called when OnActivate is needed.
        /// </summary>
        public virtual void OnActivate() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }
        /// <summary>
        /// Called when OnDeactivate is needed.
        /// </summary>
        public virtual void OnDeactivate() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }
        /// <summary>
        /// Called when OnBegin is needed.
        /// </summary>
        public virtual void OnBegin(string fileName, int count, ref bool extract) {
            IUnArcXEvents_OnBeginEvent e = new IUnArcXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, e);
            // Copy the handler's answer back into the ref parameter only after the event has been
            // raised; without this the component would never see a handler's choice.
            extract = e.extract;
        }
        /// <summary>
        /// Called when OnEnd is needed.
        /// </summary>
        public virtual void OnEnd(string fileName, bool cRC_PASS) {
            IUnArcXEvents_OnEndEvent e = new IUnArcXEvents_OnEndEvent(fileName, cRC_PASS);
            // Events without ref parameters are one-way: nothing a handler changes on the event
            // object reaches the component.
            parent.RaiseOnOnEnd(parent, e);
        }
        /// <summary>
        /// Called when OnError is needed.
        /// </summary>
        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) {
            IUnArcXEvents_OnErrorEvent e = new IUnArcXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, e);
        }
        /// <summary>
        /// Called when OnFileExists is needed.
        /// </summary>
        public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, System.DateTime fDate, ref ztvOverwriteMode overwriteMode) {
            IUnArcXEvents_OnFileExistsEvent e = new IUnArcXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
            parent.RaiseOnOnFileExists(parent, e);
            // Both answers are read back after raising, so the component gets whatever values the
            // event object holds once the handlers have run.
            newFileName = e.newFileName;
            overwriteMode = e.overwriteMode;
        }
        /// <summary>
        /// Called when OnProgress is needed.
        /// </summary>
        public virtual void OnProgress(short progressByFile, short progressByArchive) {
            IUnArcXEvents_OnProgressEvent e = new IUnArcXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, e);
        }
        /// <summary>
        /// Called when OnRenameFile is needed.
        /// </summary>
        public virtual void OnRenameFile(string fileName, ref string newFileName) {
            IUnArcXEvents_OnRenameFileEvent e = new IUnArcXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, e);
            // As in OnBegin, the new name returns to the component only through this copy into the
            // ref parameter.
            newFileName = e.newFileName;
        }
        /// <summary>
        /// Called when OnElapsedTime is needed.
        /// </summary>
        public virtual void OnElapsedTime(float elapsedTime) {
            IUnArcXEvents_OnElapsedTimeEvent e = new IUnArcXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, e);
        }
        /// <summary>
        /// Called when OnExcludeFile is needed.
        /// </summary>
        public virtual void OnExcludeFile(string fileName) {
            IUnArcXEvents_OnExcludeFileEvent e = new IUnArcXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, e);
        }
    }
}
