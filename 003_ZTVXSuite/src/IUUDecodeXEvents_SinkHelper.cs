namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    using System.Security;

    /// <summary>
    /// Sink object handed to the native source: each callback forwards to its delegate field, and a
    /// null field makes the event a no-op, so unsubscribed events cost nothing and never throw
    /// here.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IUUDecodeXEvents_SinkHelper : IUUDecodeXEvents
    {
        public IUUDecodeXEvents_OnActivateEventHandler m_OnActivateDelegate = null;
        public IUUDecodeXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate = null;
        public IUUDecodeXEvents_OnBeginEventHandler m_OnBeginDelegate = null;
        public IUUDecodeXEvents_OnEndEventHandler m_OnEndDelegate = null;
        public IUUDecodeXEvents_OnErrorEventHandler m_OnErrorDelegate = null;
        public IUUDecodeXEvents_OnProgressEventHandler m_OnProgressDelegate = null;
        public IUUDecodeXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate = null;
        public IUUDecodeXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate = null;
        public IUUDecodeXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate = null;
        /// <summary>
        /// Connection-point cookie for this sink; it stays 0 until the sink is advised and is
        /// needed again to unadvise it.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// Internal constructor: only code in this assembly creates sinks, so outside callers
        /// subscribe through the event wrapper rather than wiring this object directly.
        /// </summary>
        internal IUUDecodeXEvents_SinkHelper()
        {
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
        /// Extract is passed by reference in both directions, so whatever the handler leaves in it goes
        /// back to the native caller; with no handler it returns unchanged.
        /// </summary>
        public void OnBegin([MarshalAs(UnmanagedType.BStr)] string FileName, int Count, [In, Out] ref bool Extract)
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
            }
        }

        public void OnEnd([MarshalAs(UnmanagedType.BStr)] string FileName, bool CRC_PASS)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(FileName, CRC_PASS);
            }
        }

        public void OnError([MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [MarshalAs(UnmanagedType.BStr)] string VolumeID, int ECode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }

        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }

        /// <summary>
        /// NewFileName and OverwriteMode are by reference: a handler can change the target name and the overwrite mode,
        /// and the native side reads the changed values.
        /// </summary>
        public void OnFileExists([MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr)] ref string NewFileName, int FSize, System.DateTime FDate, [In, Out] ref ztvOverwriteMode OverwriteMode)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(FileName, ref NewFileName, FSize, FDate, ref OverwriteMode);
            }
        }

        /// <summary>
        /// VolumeName and Cancel flow back to the caller, so a handler can supply the next volume's name and set
        /// the flag; with no handler both return as received.
        /// </summary>
        public void OnNextVolume([MarshalAs(UnmanagedType.BStr)] ref string VolumeName, int VolumeID, bool fExists, [In, Out] ref bool Cancel)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref VolumeName, VolumeID, fExists, ref Cancel);
            }
        }

        public void OnElapsedTime(float ElapsedTime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }
    }
}
