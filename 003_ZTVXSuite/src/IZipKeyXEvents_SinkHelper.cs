namespace ZTVXSuite
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;

    /// <summary>
    /// COM event sink: ClassInterfaceType.None exposes only the IZipKeyXEvents methods to COM, and
    /// the type is hidden from type-library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IZipKeyXEvents_SinkHelper : IZipKeyXEvents
    {
        /// <summary>
        /// One delegate per event; a null field means no handler is attached, and that event is
        /// silently ignored.
        /// </summary>
        public IZipKeyXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IZipKeyXEvents_OnChangeEventHandler m_OnChangeDelegate;
        public IZipKeyXEvents_OnEndEventHandler m_OnEndDelegate;
        public IZipKeyXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IZipKeyXEvents_OnFoundEventHandler m_OnFoundDelegate;
        public IZipKeyXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IZipKeyXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IZipKeyXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IZipKeyXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate;
        public IZipKeyXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate;
        public IZipKeyXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate;
        public IZipKeyXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IZipKeyXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public IZipKeyXEvents_OnCorruptZipHeaderEventHandler m_OnCorruptZipHeaderDelegate;
        /// <summary>
        /// Connection-point cookie for this sink; stays 0 until a caller stores the value returned
        /// when the sink is registered.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Every method follows one pattern: check the delegate for null, then forward all
        /// arguments unchanged.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract)
        {
            // With no handler, ref argument Extract keeps whatever value the component passed in.
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
            }
        }

        public void OnChange(string a, int b, int c)
        {
            if (this.m_OnChangeDelegate != null)
            {
                this.m_OnChangeDelegate(a, b, c);
            }
        }

        public void OnEnd(string FileName, bool CRC_PASS)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(FileName, CRC_PASS);
            }
        }

        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }

        public void OnFound(string a, string b)
        {
            if (this.m_OnFoundDelegate != null)
            {
                this.m_OnFoundDelegate(a, b);
            }
        }

        public void OnActivate()
        {
            if (this.m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
            }
        }

        public void OnDeactivate()
        {
            if (this.m_OnDeactivateDelegate != null)
            {
                this.m_OnDeactivateDelegate();
            }
        }

        /// <summary>
        /// Ref arguments VolumeName and Cancel carry the handler's answer back to the component, so the delegate
        /// receives them by ref rather than as copies.
        /// </summary>
        public void OnNextVolume(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref VolumeName, VolumeID, fExists, ref Cancel);
            }
        }

        /// <summary>
        /// Disk-spanning prompts (first, next, last) report back only through their ref bool
        /// argument.
        /// </summary>
        public void OnGetZipFirstDisk(ref bool Cancel)
        {
            if (this.m_OnGetZipFirstDiskDelegate != null)
            {
                this.m_OnGetZipFirstDiskDelegate(ref Cancel);
            }
        }

        public void OnGetZipNextDisk(string VolumeName, ref bool Cancel)
        {
            if (this.m_OnGetZipNextDiskDelegate != null)
            {
                this.m_OnGetZipNextDiskDelegate(VolumeName, ref Cancel);
            }
        }

        public void OnGetZipLastDisk(ref bool Cancel)
        {
            if (this.m_OnGetZipLastDiskDelegate != null)
            {
                this.m_OnGetZipLastDiskDelegate(ref Cancel);
            }
        }

        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }

        public void OnElapsedTime(float ElapsedTime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }

        /// <summary>
        /// The handler's value written to Cancel is what the component sees after the call returns.
        /// </summary>
        public void OnCorruptZipHeader(short HeadFlags, ref bool Cancel)
        {
            if (this.m_OnCorruptZipHeaderDelegate != null)
            {
                this.m_OnCorruptZipHeaderDelegate(HeadFlags, ref Cancel);
            }
        }

        /// <summary>
        /// Internal constructor, so only code in this assembly can create sinks. The explicit
        /// assignments restate the CLR defaults of 0 and null.
        /// </summary>
        internal IZipKeyXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnBeginDelegate = null;
            this.m_OnChangeDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnFoundDelegate = null;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnGetZipFirstDiskDelegate = null;
            this.m_OnGetZipNextDiskDelegate = null;
            this.m_OnGetZipLastDiskDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnCorruptZipHeaderDelegate = null;
        }
    }
}
