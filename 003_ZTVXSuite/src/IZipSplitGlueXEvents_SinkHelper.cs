/*
 * Implements the IZipSplitGlueXEvents callback interface by forwarding each callback to a matching
 * public delegate field, and does nothing for callbacks whose field is null. Code in this assembly
 * creates the helper through its internal constructor and assigns the delegate fields. ref
 * arguments are handed straight to the delegate, so values a handler writes reach whoever raised
 * the callback.
 */
namespace ZTVXSuite {
    
    
    /// <summary>
    /// The sink helper for ZTVXSuite.IZipSplitGlueXEvents event interface.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class IZipSplitGlueXEvents_SinkHelper : ZTVXSuite.IZipSplitGlueXEvents {
        
        /// <summary>
        /// Each delegate field is public and may be null, and each is read once per callback.
        /// </summary>
        public ZTVXSuite.IZipSplitGlueXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        
        public ZTVXSuite.IZipSplitGlueXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        
        public ZTVXSuite.IZipSplitGlueXEvents_OnGetFileCountEventHandler m_OnGetFileCountDelegate;

        public ZTVXSuite.IZipSplitGlueXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public ZTVXSuite.IZipSplitGlueXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public ZTVXSuite.IZipSplitGlueXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public ZTVXSuite.IZipSplitGlueXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        /// <summary>
        /// Starts at zero, and nothing in this class reads or changes it afterwards.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// overwriteMode is passed by ref, so the caller sees the handler's choice after return;
        /// with no handler it comes back unchanged.
        /// </summary>
        public void OnFileExists(string fileName, System.DateTime fileDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode) {
            if ((this.m_OnFileExistsDelegate != null)) {
                m_OnFileExistsDelegate(fileName, fileDate, ref overwriteMode);
                return;
            }
        }
        
        /// <summary>
        /// A handler may replace volumeName or set cancel to true through the ref parameters; with
        /// no handler both return exactly as passed in.
        /// </summary>
        public void OnNextVolume(ref string volumeName, int volumeNumber, bool volumeExists, ref bool cancel) {
            if ((this.m_OnNextVolumeDelegate != null)) {
                m_OnNextVolumeDelegate(ref volumeName, volumeNumber, volumeExists, ref cancel);
                return;
            }
        }
        
        public void OnGetFileCount(int fileCount) {
            if ((this.m_OnGetFileCountDelegate != null)) {
                m_OnGetFileCountDelegate(fileCount);
                return;
            }
        }
        
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                m_OnActivateDelegate();
                return;
            }
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                m_OnDeactivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// All four values are forwarded unchanged, and the call is dropped silently when no
        /// handler is set.
        /// </summary>
        public void OnError(string fileName, string extendedMessage, string message, int errorCode) {
            if ((this.m_OnErrorDelegate != null)) {
                m_OnErrorDelegate(fileName, extendedMessage, message, errorCode);
                return;
            }
        }
        
        public void OnElapsedTime(float elapsedTime) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                m_OnElapsedTimeDelegate(elapsedTime);
                return;
            }
        }
        
        /// <summary>
        /// These assignments match the defaults the runtime already gives these fields.
        /// </summary>
        internal IZipSplitGlueXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnFileExistsDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnGetFileCountDelegate = null;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }
    }
}
