namespace ZTVXSuite {
    
    
    /// <summary>
    ///Helper class containing all events for IUnZipXEvents
    ///</summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class IUnZipXEvents_SinkHelper : IUnZipXEvents {
        
        /// <summary>
        /// Each public delegate field holds at most one handler and starts null; an event with no
        /// handler is dropped and any ref arguments go back to the component as it passed them.
        /// </summary>
        public IUnZipXEvents_OnActivateEventHandler m_OnActivateDelegate;

        public IUnZipXEvents_OnBeginEventHandler m_OnBeginDelegate;

        public IUnZipXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;

        public IUnZipXEvents_OnEndEventHandler m_OnEndDelegate;

        public IUnZipXEvents_OnErrorEventHandler m_OnErrorDelegate;

        public IUnZipXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;

        public IUnZipXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;

        public IUnZipXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate;

        public IUnZipXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate;

        public IUnZipXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate;

        public IUnZipXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;

        public IUnZipXEvents_OnProgressEventHandler m_OnProgressDelegate;

        public IUnZipXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;

        public IUnZipXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

        public IUnZipXEvents_OnCorruptZipHeaderEventHandler m_OnCorruptZipHeaderDelegate;

        public IUnZipXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

        /// <summary>
        /// Starts at 0 and is not read or changed anywhere in this class.
        /// </summary>
        public int m_dwCookie;
        
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
            }
        }
        
        /// <summary>
        /// A handler that does not assign c leaves it as the component passed it; only the
        /// handler's write, if any, is returned to the caller.
        /// </summary>
        public void OnBegin(string a, int b, ref bool c) {
            if ((this.m_OnBeginDelegate != null)) {
                this.m_OnBeginDelegate(a, b, ref c);
            }
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
            }
        }
        
        public void OnEnd(string a, bool b) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(a, b);
            }
        }
        
        public void OnError(string a, string b, string c, int d) {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(a, b, c, d);
            }
        }
        
        /// <summary>
        /// Both b and c are ref, so a password the handler writes into b goes back to the component
        /// only when a handler is registered.
        /// </summary>
        public void OnGetPassword(string a, ref string b, ref bool c) {
            if ((this.m_OnGetPasswordDelegate != null)) {
                this.m_OnGetPasswordDelegate(a, ref b, ref c);
            }
        }
        
        /// <summary>
        /// Any new value written into a or d by the handler is returned through the same ref slots;
        /// with no handler, both keep their incoming values.
        /// </summary>
        public void OnNextVolume(ref string a, int b, bool c, ref bool d) {
            if ((this.m_OnNextVolumeDelegate != null)) {
                this.m_OnNextVolumeDelegate(ref a, b, c, ref d);
            }
        }
        
        public void OnGetZipFirstDisk(ref bool a) {
            if ((this.m_OnGetZipFirstDiskDelegate != null)) {
                this.m_OnGetZipFirstDiskDelegate(ref a);
            }
        }
        
        public void OnGetZipNextDisk(string a, ref bool b) {
            if ((this.m_OnGetZipNextDiskDelegate != null)) {
                this.m_OnGetZipNextDiskDelegate(a, ref b);
            }
        }
        
        public void OnGetZipLastDisk(ref bool a) {
            if ((this.m_OnGetZipLastDiskDelegate != null)) {
                this.m_OnGetZipLastDiskDelegate(ref a);
            }
        }
        
        /// <summary>
        /// e is the only argument of type ztvOverwriteMode, and a handler that leaves it untouched
        /// returns the incoming value.
        /// </summary>
        public void OnFileExists(string a, ref string b, int c, System.DateTime d, ref ztvOverwriteMode e) {
            if ((this.m_OnFileExistsDelegate != null)) {
                this.m_OnFileExistsDelegate(a, ref b, c, d, ref e);
            }
        }
        
        /// <summary>
        /// Both values are short, and are handed on exactly as received.
        /// </summary>
        public void OnProgress(short a, short b) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(a, b);
            }
        }
        
        public void OnRenameFile(string a, ref string b) {
            if ((this.m_OnRenameFileDelegate != null)) {
                this.m_OnRenameFileDelegate(a, ref b);
            }
        }
        
        public void OnElapsedTime(float a) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(a);
            }
        }
        
        /// <summary>
        /// b is returned unchanged when no handler is set.
        /// </summary>
        public void OnCorruptZipHeader(short a, ref bool b) {
            if ((this.m_OnCorruptZipHeaderDelegate != null)) {
                this.m_OnCorruptZipHeaderDelegate(a, ref b);
            }
        }
        
        public void OnExcludeFile(string a) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(a);
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create a sink; every field is set explicitly
        /// to its default, leaving all events unhandled until a delegate is assigned.
        /// </summary>
        internal IUnZipXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnGetZipFirstDiskDelegate = null;
            this.m_OnGetZipNextDiskDelegate = null;
            this.m_OnGetZipLastDiskDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnCorruptZipHeaderDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }
    }
}
