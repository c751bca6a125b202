/*
 * Routes the events of an IUnZipXEvents source to managed delegates. Each interface method checks
 * its matching public delegate field and, when one is set, calls it with the same arguments;
 * otherwise it does nothing. The fields start null in the internal constructor and, being public,
 * can be assigned by any code holding the instance. Ref parameters are handed straight through, so
 * whatever a handler writes into them is what the caller receives back. The class attributes keep
 * any class interface from being generated and mark the type hidden in a type library.
 */
namespace ZTVXSuite {
    
    
    /// <summary>
    ///Helper class containing all events for IUnZipXEvents
    ///</summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class IUnZipXEvents_SinkHelper : IUnZipXEvents {
        
        /// <summary>
        /// Each m_*Delegate field below is the single handler slot for its event: assigning
        /// replaces the previous handler unless delegates are combined, and null means the event is
        /// ignored.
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
        /// Set to zero by the constructor and otherwise left to outside code; no method in this
        /// class reads or changes it.
        /// </summary>
        public int m_dwCookie;
        
        public void OnActivate() {
            // The null check turns an unsubscribed event into a no-op instead of a
            // NullReferenceException, and every method below repeats this pattern.
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
            }
        }
        
        /// <summary>
        /// A handler that does not assign Extract leaves it as the component passed it; only the
        /// handler's write, if any, is returned to the caller.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract) {
            if ((this.m_OnBeginDelegate != null)) {
                // If this field holds a combined delegate, each handler receives Extract as the
                // previous one left it, so the last handler's write is what returns.
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
            }
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
            }
        }
        
        public void OnEnd(string FileName, bool CRC_PASS) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(FileName, CRC_PASS);
            }
        }
        
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode) {
            // FileName, ExtendedMsg, VolumeID and ECode are all passed by value, so nothing a
            // handler does to them reaches the caller.
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }
        
        /// <summary>
        /// Both Password and TryAgain are ref, so a password the handler writes into Password goes back to the component
        /// only when a handler is registered.
        /// </summary>
        public void OnGetPassword(string FileName, ref string Password, ref bool TryAgain) {
            if ((this.m_OnGetPasswordDelegate != null)) {
                // With a combined delegate, a later handler sees the Password an earlier one
                // wrote; a second handler that leaves it alone returns the first handler's value.
                this.m_OnGetPasswordDelegate(FileName, ref Password, ref TryAgain);
            }
        }
        
        /// <summary>
        /// Any new value written into VolumeName or Cancel by the handler is returned through the same ref slots;
        /// with no handler, both keep their incoming values.
        /// </summary>
        public void OnNextVolume(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel) {
            if ((this.m_OnNextVolumeDelegate != null)) {
                // VolumeID and fExists are passed by value, so only VolumeName and Cancel can
                // carry a handler's answer back.
                this.m_OnNextVolumeDelegate(ref VolumeName, VolumeID, fExists, ref Cancel);
            }
        }
        
        /// <summary>
        /// The three disk callbacks share one shape, and only OnGetZipNextDisk also passes a
        /// VolumeName by value; in each, Cancel returns as the handler left it.
        /// </summary>
        public void OnGetZipFirstDisk(ref bool Cancel) {
            if ((this.m_OnGetZipFirstDiskDelegate != null)) {
                this.m_OnGetZipFirstDiskDelegate(ref Cancel);
            }
        }
        
        public void OnGetZipNextDisk(string VolumeName, ref bool Cancel) {
            if ((this.m_OnGetZipNextDiskDelegate != null)) {
                this.m_OnGetZipNextDiskDelegate(VolumeName, ref Cancel);
            }
        }
        
        public void OnGetZipLastDisk(ref bool Cancel) {
            if ((this.m_OnGetZipLastDiskDelegate != null)) {
                this.m_OnGetZipLastDiskDelegate(ref Cancel);
            }
        }
        
        /// <summary>
        /// OverwriteMode is the only argument of type ztvOverwriteMode, and a handler that leaves it untouched
        /// returns the incoming value.
        /// </summary>
        public void OnFileExists(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode) {
            if ((this.m_OnFileExistsDelegate != null)) {
                // NewFileName and OverwriteMode come back as the handler leaves them, while FSize
                // and FDate are copies; DateTime is a value type, so edits to FDate are not seen.
                this.m_OnFileExistsDelegate(FileName, ref NewFileName, FSize, FDate, ref OverwriteMode);
            }
        }
        
        public void OnProgress(short ProgressByFile, short ProgressByArchive) {
            // Both progress values are shorts forwarded as given; this class applies no range
            // check to them.
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }
        
        public void OnRenameFile(string FileName, ref string NewFileName) {
            // Without a handler, NewFileName returns holding whatever the caller supplied.
            if ((this.m_OnRenameFileDelegate != null)) {
                this.m_OnRenameFileDelegate(FileName, ref NewFileName);
            }
        }
        
        public void OnElapsedTime(float ElapsedTime) {
            // The float is forwarded unchanged, and no value flows back from this event.
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }
        
        /// <summary>
        /// Cancel is returned unchanged when no handler is set.
        /// </summary>
        public void OnCorruptZipHeader(short HeadFlags, ref bool Cancel) {
            if ((this.m_OnCorruptZipHeaderDelegate != null)) {
                this.m_OnCorruptZipHeaderDelegate(HeadFlags, ref Cancel);
            }
        }
        
        public void OnExcludeFile(string FileName) {
            // FileName is passed by value, so a handler can observe the exclusion but cannot
            // answer it.
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(FileName);
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create the sink; the assignments repeat the
        /// runtime's field defaults, and every event stays a no-op until a delegate is assigned.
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
