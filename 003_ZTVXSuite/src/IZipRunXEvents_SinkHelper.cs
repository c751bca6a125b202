namespace ZTVXSuite
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Exposes no class interface of its own, so COM callers only see the methods of
    /// IZipRunXEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IZipRunXEvents_SinkHelper : IZipRunXEvents
    {
        public IZipRunXEvents_OnExtractActivateEventHandler m_OnExtractActivateDelegate;
        public IZipRunXEvents_OnExtractDeactivateEventHandler m_OnExtractDeactivateDelegate;
        public IZipRunXEvents_OnExtractBeginEventHandler m_OnExtractBeginDelegate;
        public IZipRunXEvents_OnExtractEndEventHandler m_OnExtractEndDelegate;
        public IZipRunXEvents_OnExtractFileExistsEventHandler m_OnExtractFileExistsDelegate;
        public IZipRunXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IZipRunXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        public IZipRunXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IZipRunXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IZipRunXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IZipRunXEvents_OnExtractProgressEventHandler m_OnExtractProgressDelegate;
        public IZipRunXEvents_OnRemoveTempfileEventHandler m_OnRemoveTempfileDelegate;
        public IZipRunXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        /// <summary>
        /// Starts at 0 in the constructor. Nothing in this class ever reads it or changes it.
        /// </summary>
        public int m_dwCookie;

        public void OnExtractActivate()
        {
            if (this.m_OnExtractActivateDelegate != null)
            {
                this.m_OnExtractActivateDelegate();
                return;
            }
        }

        public void OnExtractDeactivate()
        {
            if (this.m_OnExtractDeactivateDelegate != null)
            {
                this.m_OnExtractDeactivateDelegate();
                return;
            }
        }

        /// <summary>
        /// c is passed by ref, so a handler's assignment to it is what the native component reads
        /// back after this call returns.
        /// </summary>
        public void OnExtractBegin(string a, int b, ref bool c)
        {
            if (this.m_OnExtractBeginDelegate != null)
            {
                this.m_OnExtractBeginDelegate(a, b, ref c);
                return;
            }
        }

        public void OnExtractEnd(string a, bool b)
        {
            if (this.m_OnExtractEndDelegate != null)
            {
                this.m_OnExtractEndDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// With no handler attached, b and c go back to the native component exactly as it passed
        /// them in, so its own defaults apply. The same holds for every ref parameter in this
        /// class.
        /// </summary>
        public void OnExtractFileExists(string a, ref string b, ref ztvOverwriteMode c)
        {
            if (this.m_OnExtractFileExistsDelegate != null)
            {
                this.m_OnExtractFileExistsDelegate(a, ref b, ref c);
                return;
            }
        }

        /// <summary>
        /// a and d are ref and are returned to the caller after the handler runs. b and c are
        /// passed in only.
        /// </summary>
        public void OnNextVolume(ref string a, int b, bool c, ref bool d)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref a, b, c, ref d);
                return;
            }
        }

        /// <summary>
        /// b and c are ref. A handler that sets them hands its values back to the native component.
        /// Without a handler they stay as received.
        /// </summary>
        public void OnGetPassword(string a, ref string b, ref bool c)
        {
            if (this.m_OnGetPasswordDelegate != null)
            {
                this.m_OnGetPasswordDelegate(a, ref b, ref c);
                return;
            }
        }

        public void OnActivate()
        {
            if (this.m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
                return;
            }
        }

        public void OnDeactivate()
        {
            if (this.m_OnDeactivateDelegate != null)
            {
                this.m_OnDeactivateDelegate();
                return;
            }
        }

        public void OnError(string a, string b, string c, int d)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(a, b, c, d);
                return;
            }
        }

        public void OnExtractProgress(short a, short b)
        {
            if (this.m_OnExtractProgressDelegate != null)
            {
                this.m_OnExtractProgressDelegate(a, b);
                return;
            }
        }

        public void OnRemoveTempfile(string a)
        {
            if (this.m_OnRemoveTempfileDelegate != null)
            {
                this.m_OnRemoveTempfileDelegate(a);
                return;
            }
        }

        public void OnElapsedTime(float a)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(a);
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink. Every handler starts out
        /// null, so until one is assigned, every event is ignored.
        /// </summary>
        internal IZipRunXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnExtractActivateDelegate = null;
            this.m_OnExtractDeactivateDelegate = null;
            this.m_OnExtractBeginDelegate = null;
            this.m_OnExtractEndDelegate = null;
            this.m_OnExtractFileExistsDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnExtractProgressDelegate = null;
            this.m_OnRemoveTempfileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }
    }
}
