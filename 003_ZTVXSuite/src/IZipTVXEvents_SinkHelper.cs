/*
 * Receives calls made through the IZipTVXEvents interface and forwards each one to a matching
 * delegate kept in a public field. Every callback first checks its field and does nothing when no
 * handler is assigned, so events without a handler are dropped. For callbacks with ref parameters,
 * the handler gets the same reference, so any change it makes to abContinue or a drive string goes
 * back to the caller. The class keeps no state besides the delegate fields and the integer cookie,
 * and it enforces no order of calls.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so callers reach the
    /// object only through the interfaces it implements. FHidden marks the type as hidden in the
    /// type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IZipTVXEvents_SinkHelper : IZipTVXEvents
    {
        /// <summary>
        /// These fields are public and are assigned directly from outside the class. A null field
        /// means the matching callback has no handler and returns at once.
        /// </summary>
        public IZipTVXEvents_OnActivateEventHandler m_OnActivateDelegate = null;
        public IZipTVXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate = null;
        public IZipTVXEvents_OnErrorEventHandler m_OnErrorDelegate = null;
        public IZipTVXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate = null;
        public IZipTVXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate = null;
        public IZipTVXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate = null;
        public IZipTVXEvents_OnInsertDiskEventHandler m_OnInsertDiskDelegate = null;
        public IZipTVXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate = null;
        public IZipTVXEvents_OnReadEventHandler m_OnReadDelegate = null;
        public IZipTVXEvents_OnReadBeginEventHandler m_OnReadBeginDelegate = null;
        public IZipTVXEvents_OnReadEndEventHandler m_OnReadEndDelegate = null;
        public IZipTVXEvents_OnReadFileEventHandler m_OnReadFileDelegate = null;
        public IZipTVXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate = null;
        public IZipTVXEvents_OnTotalsEventHandler m_OnTotalsDelegate = null;
        public IZipTVXEvents_OnCorruptZipHeaderEventHandler m_OnCorruptZipHeaderDelegate = null;
        public IZipTVXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate = null;
        /// <summary>
        /// Starts at zero, and no method in this class reads or changes it.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a helper.
        /// </summary>
        internal IZipTVXEvents_SinkHelper()
        {
        }

        public void OnActivate()
        {
            if (m_OnActivateDelegate != null) m_OnActivateDelegate();
        }

        public void OnDeactivate()
        {
            if (m_OnDeactivateDelegate != null) m_OnDeactivateDelegate();
        }

        public void OnError([MarshalAs(UnmanagedType.BStr)] string asFile, [MarshalAs(UnmanagedType.BStr)] string asMsg, [MarshalAs(UnmanagedType.BStr)] string asExtra, int alErrId)
        {
            if (m_OnErrorDelegate != null) m_OnErrorDelegate(asFile, asMsg, asExtra, alErrId);
        }

        /// <summary>
        /// If no handler is set, abContinue keeps whatever value the caller passed in. The same
        /// holds for every callback that takes a ref flag.
        /// </summary>
        public void OnGetZipFirstDisk(ref bool abContinue)
        {
            if (m_OnGetZipFirstDiskDelegate != null) m_OnGetZipFirstDiskDelegate(ref abContinue);
        }

        public void OnGetZipNextDisk([MarshalAs(UnmanagedType.BStr)] string asDrive, ref bool abContinue)
        {
            if (m_OnGetZipNextDiskDelegate != null) m_OnGetZipNextDiskDelegate(asDrive, ref abContinue);
        }

        public void OnGetZipLastDisk(ref bool abContinue)
        {
            if (m_OnGetZipLastDiskDelegate != null) m_OnGetZipLastDiskDelegate(ref abContinue);
        }

        public void OnInsertDisk([MarshalAs(UnmanagedType.BStr)] string asDrive, ref bool abContinue)
        {
            if (m_OnInsertDiskDelegate != null) m_OnInsertDiskDelegate(asDrive, ref abContinue);
        }

        /// <summary>
        /// asDrive is also passed by reference, so a handler can replace the drive string that the
        /// caller gets back, as well as setting abContinue.
        /// </summary>
        public void OnNextVolume([MarshalAs(UnmanagedType.BStr)] ref string asDrive, int alDisk, bool abReadOnly, ref bool abContinue)
        {
            if (m_OnNextVolumeDelegate != null) m_OnNextVolumeDelegate(ref asDrive, alDisk, abReadOnly, ref abContinue);
        }

        public void OnRead(int alBytesRead, int alBytesTotal)
        {
            if (m_OnReadDelegate != null) m_OnReadDelegate(alBytesRead, alBytesTotal);
        }

        public void OnReadBegin()
        {
            if (m_OnReadBeginDelegate != null) m_OnReadBeginDelegate();
        }

        public void OnReadEnd()
        {
            if (m_OnReadEndDelegate != null) m_OnReadEndDelegate();
        }

        public void OnReadFile([MarshalAs(UnmanagedType.BStr)] string asFile)
        {
            if (m_OnReadFileDelegate != null) m_OnReadFileDelegate(asFile);
        }

        public void OnElapsedTime(float afSeconds)
        {
            if (m_OnElapsedTimeDelegate != null) m_OnElapsedTimeDelegate(afSeconds);
        }

        public void OnTotals([MarshalAs(UnmanagedType.BStr)] string asSectionId, [MarshalAs(UnmanagedType.BStr)] string asTotalText, int alBytes, int alFiles)
        {
            if (m_OnTotalsDelegate != null) m_OnTotalsDelegate(asSectionId, asTotalText, alBytes, alFiles);
        }

        /// <summary>
        /// aiVersion reaches the handler unchanged, and only the handler's change to abContinue
        /// flows back to the caller.
        /// </summary>
        public void OnCorruptZipHeader(short aiVersion, ref bool abContinue)
        {
            if (m_OnCorruptZipHeaderDelegate != null) m_OnCorruptZipHeaderDelegate(aiVersion, ref abContinue);
        }

        public void OnExcludeFile([MarshalAs(UnmanagedType.BStr)] string asFile)
        {
            if (m_OnExcludeFileDelegate != null) m_OnExcludeFileDelegate(asFile);
        }
    }
}
