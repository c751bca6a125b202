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
        public void OnBegin(string a, int b, ref bool c)
        {
            // With no handler, ref argument c keeps whatever value the component passed in.
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(a, b, ref c);
            }
        }

        public void OnChange(string a, int b, int c)
        {
            if (this.m_OnChangeDelegate != null)
            {
                this.m_OnChangeDelegate(a, b, c);
            }
        }

        public void OnEnd(string a, bool b)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(a, b);
            }
        }

        public void OnError(string a, string b, string c, int d)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(a, b, c, d);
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
        /// Ref arguments a and d carry the handler's answer back to the component, so the delegate
        /// receives them by ref rather than as copies.
        /// </summary>
        public void OnNextVolume(ref string a, int b, bool c, ref bool d)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref a, b, c, ref d);
            }
        }

        /// <summary>
        /// Disk-spanning prompts (first, next, last) report back only through their ref bool
        /// argument.
        /// </summary>
        public void OnGetZipFirstDisk(ref bool a)
        {
            if (this.m_OnGetZipFirstDiskDelegate != null)
            {
                this.m_OnGetZipFirstDiskDelegate(ref a);
            }
        }

        public void OnGetZipNextDisk(string a, ref bool b)
        {
            if (this.m_OnGetZipNextDiskDelegate != null)
            {
                this.m_OnGetZipNextDiskDelegate(a, ref b);
            }
        }

        public void OnGetZipLastDisk(ref bool a)
        {
            if (this.m_OnGetZipLastDiskDelegate != null)
            {
                this.m_OnGetZipLastDiskDelegate(ref a);
            }
        }

        public void OnProgress(short a, short b)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(a, b);
            }
        }

        public void OnElapsedTime(float a)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(a);
            }
        }

        /// <summary>
        /// The handler's value written to b is what the component sees after the call returns.
        /// </summary>
        public void OnCorruptZipHeader(short a, ref bool b)
        {
            if (this.m_OnCorruptZipHeaderDelegate != null)
            {
                this.m_OnCorruptZipHeaderDelegate(a, ref b);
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
