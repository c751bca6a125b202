/*
 * Receives the IUnCabXEvents callbacks and passes each one on to a matching delegate field. Each
 * event method checks its own delegate and calls it with the same arguments, or does nothing when
 * that delegate is null. ref arguments are passed straight through, so values a handler writes
 * reach the original caller. The helper holds no other state besides the integer cookie field,
 * which starts at 0 and is not read by any method shown here.
 */
namespace ZTVXSuite {
    /// <summary>
    /// Sink helper class; implements the IUnCabXEvents interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class IUnCabXEvents_SinkHelper : IUnCabXEvents {
        /// <summary>
        /// Each event has its own public delegate field, assigned from outside; a null field makes
        /// the matching method a no-op.
        /// </summary>
        public IUnCabXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IUnCabXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IUnCabXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IUnCabXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IUnCabXEvents_OnEndEventHandler m_OnEndDelegate;
        public IUnCabXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IUnCabXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        public IUnCabXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IUnCabXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
        public IUnCabXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public IUnCabXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        /// <summary>
        /// m_dwCookie is set to 0 by the constructor and not otherwise touched here.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The null check is needed because invoking a null delegate throws NullReferenceException.
        /// </summary>
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
            }
        }

        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
            }
        }

        public void OnProgress(short uPercentDone, short uTimeRemaining) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(uPercentDone, uTimeRemaining);
            }
        }

        /// <summary>
        /// IsCompressing is ref: a handler can change it for the caller, and with no handler it
        /// returns exactly as passed in.
        /// </summary>
        public void OnBegin(string bstrCurFile, int dwFileSize, ref bool IsCompressing) {
            if ((this.m_OnBeginDelegate != null)) {
                this.m_OnBeginDelegate(bstrCurFile, dwFileSize, ref IsCompressing);
            }
        }

        public void OnEnd(string bstrCurFile, bool bSuccess) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(bstrCurFile, bSuccess);
            }
        }

        public void OnError(string bstrCurFile, string bstrMessage, string bstrShortMessage, int dwErrorNum) {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(bstrCurFile, bstrMessage, bstrShortMessage, dwErrorNum);
            }
        }

        /// <summary>
        /// bstrNewFileName and overwriteMode are ref, so a handler's replacement name and chosen
        /// mode flow back to the caller; with no handler both come back unchanged.
        /// </summary>
        public void OnFileExists(string bstrFileName, ref string bstrNewFileName, int dwFileSize, System.DateTime fileDate, ref ztvOverwriteMode overwriteMode) {
            if ((this.m_OnFileExistsDelegate != null)) {
                this.m_OnFileExistsDelegate(bstrFileName, ref bstrNewFileName, dwFileSize, fileDate, ref overwriteMode);
            }
        }

        /// <summary>
        /// bstrPrompt and bAbort are ref and reach the handler by reference; if no handler is set,
        /// bAbort keeps the value the caller passed.
        /// </summary>
        public void OnNextVolume(ref string bstrPrompt, int dwVolume, bool bPathOmitted, ref bool bAbort) {
            if ((this.m_OnNextVolumeDelegate != null)) {
                this.m_OnNextVolumeDelegate(ref bstrPrompt, dwVolume, bPathOmitted, ref bAbort);
            }
        }

        /// <summary>
        /// The handler can supply a new name through bstrNewFileName; otherwise the caller's value
        /// stays as it was.
        /// </summary>
        public void OnRenameFile(string szFileName, ref string bstrNewFileName) {
            if ((this.m_OnRenameFileDelegate != null)) {
                this.m_OnRenameFileDelegate(szFileName, ref bstrNewFileName);
            }
        }

        public void OnElapsedTime(float seconds) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(seconds);
            }
        }

        public void OnExcludeFile(string szFileName) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(szFileName);
            }
        }

        /// <summary>
        /// Only code in the same assembly can create the helper, and every event starts ignored
        /// until a delegate is assigned.
        /// </summary>
        internal IUnCabXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }
    }
}
