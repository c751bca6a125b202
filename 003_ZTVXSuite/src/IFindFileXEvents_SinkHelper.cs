#pragma warning disable 1591

namespace ZTVXSuite
{

    /// <summary>
    /// FHidden hides the type from type library browsers. ClassInterfaceType.None stops a class
    /// interface from being generated, so COM sees only the implemented IFindFileXEvents interface.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class IFindFileXEvents_SinkHelper : IFindFileXEvents
    {
        
        /// <summary>
        /// Each event method has one public field. Plain assignment replaces any earlier handler,
        /// while += combines handlers into a multicast delegate that the matching method invokes in
        /// order.
        /// </summary>
        public IFindFileXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IFindFileXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IFindFileXEvents_OnChangeDirEventHandler m_OnChangeDirDelegate;
        
        public IFindFileXEvents_OnCurrentDirEventHandler m_OnCurrentDirDelegate;
        
        public IFindFileXEvents_OnCurrentFileEventHandler m_OnCurrentFileDelegate;
        
        public IFindFileXEvents_OnExtractActivateEventHandler m_OnExtractActivateDelegate;
        
        public IFindFileXEvents_OnExtractBeginEventHandler m_OnExtractBeginDelegate;
        
        public IFindFileXEvents_OnExtractDeactivateEventHandler m_OnExtractDeactivateDelegate;
        
        public IFindFileXEvents_OnExtractEndEventHandler m_OnExtractEndDelegate;
        
        public IFindFileXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public IFindFileXEvents_OnFoundFileEventHandler m_OnFoundFileDelegate;
        
        public IFindFileXEvents_OnCurrentArchiveEventHandler m_OnCurrentArchiveDelegate;
        
        public IFindFileXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        
        public IFindFileXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate;
        
        public IFindFileXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate;
        
        public IFindFileXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate;
        
        public IFindFileXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public IFindFileXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        /// <summary>
        /// The constructor sets this to zero and no method in this class reads or writes it after
        /// that, so any other value must come from code that assigns it.
        /// </summary>
        public int m_dwCookie;

        public void OnActivate()
        {
            // Every method below follows this pattern: with no handler assigned, the call returns
            // at once and the event has no effect.
            if ((this.m_OnActivateDelegate != null))
            {
                this.m_OnActivateDelegate();
            }
        }

        public void OnDeactivate()
        {
            if ((this.m_OnDeactivateDelegate != null))
            {
                this.m_OnDeactivateDelegate();
            }
        }

        public void OnChangeDir(string Dir)
        {
            if ((this.m_OnChangeDirDelegate != null))
            {
                this.m_OnChangeDirDelegate(Dir);
            }
        }

        public void OnCurrentDir(string Dir)
        {
            if ((this.m_OnCurrentDirDelegate != null))
            {
                this.m_OnCurrentDirDelegate(Dir);
            }
        }

        public void OnCurrentFile(string FileName)
        {
            if ((this.m_OnCurrentFileDelegate != null))
            {
                this.m_OnCurrentFileDelegate(FileName);
            }
        }

        public void OnExtractActivate()
        {
            if ((this.m_OnExtractActivateDelegate != null))
            {
                this.m_OnExtractActivateDelegate();
            }
        }

        /// <summary>
        /// Extract is passed by reference, so a handler may change it and the caller sees the new
        /// value. With no handler assigned, it comes back exactly as it was sent.
        /// </summary>
        public void OnExtractBegin(string FileName, int Count, ref bool Extract)
        {
            if ((this.m_OnExtractBeginDelegate != null))
            {
                // If several handlers are combined, each one receives the value left by the one
                // before it, and the caller gets the value set by the last.
                this.m_OnExtractBeginDelegate(FileName, Count, ref Extract);
            }
        }

        public void OnExtractDeactivate()
        {
            if ((this.m_OnExtractDeactivateDelegate != null))
            {
                this.m_OnExtractDeactivateDelegate();
            }
        }

        public void OnExtractEnd(string FileName, bool CRC_PASS)
        {
            if ((this.m_OnExtractEndDelegate != null))
            {
                this.m_OnExtractEndDelegate(FileName, CRC_PASS);
            }
        }

        /// <summary>
        /// All four values, including ECode, are forwarded as received; this class does not
        /// interpret the error code.
        /// </summary>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if ((this.m_OnErrorDelegate != null))
            {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }

        public void OnFoundFile()
        {
            if ((this.m_OnFoundFileDelegate != null))
            {
                this.m_OnFoundFileDelegate();
            }
        }

        public void OnCurrentArchive(string ArchiveFile)
        {
            if ((this.m_OnCurrentArchiveDelegate != null))
            {
                this.m_OnCurrentArchiveDelegate(ArchiveFile);
            }
        }

        public void OnGetPassword(string FileName, ref string Password, ref bool TryAgain)
        {
            if ((this.m_OnGetPasswordDelegate != null))
            {
                // Password and TryAgain are both by reference, so a handler answers through them.
                // With no handler, both return unchanged.
                this.m_OnGetPasswordDelegate(FileName, ref Password, ref TryAgain);
            }
        }

        /// <summary>
        /// Cancel is never altered here. If no handler is set, the caller's own starting value
        /// decides whether the operation goes on.
        /// </summary>
        public void OnGetZipFirstDisk(ref bool Cancel)
        {
            if ((this.m_OnGetZipFirstDiskDelegate != null))
            {
                this.m_OnGetZipFirstDiskDelegate(ref Cancel);
            }
        }

        public void OnGetZipNextDisk(string VolumeName, ref bool Cancel)
        {
            if ((this.m_OnGetZipNextDiskDelegate != null))
            {
                // VolumeName is passed in by value, and only Cancel can flow back to the caller.
                this.m_OnGetZipNextDiskDelegate(VolumeName, ref Cancel);
            }
        }

        public void OnGetZipLastDisk(ref bool Cancel)
        {
            if ((this.m_OnGetZipLastDiskDelegate != null))
            {
                this.m_OnGetZipLastDiskDelegate(ref Cancel);
            }
        }

        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if ((this.m_OnProgressDelegate != null))
            {
                // Both progress values are shorts forwarded without any range check or scaling.
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }

        public void OnElapsedTime(float ElapsedTime)
        {
            if ((this.m_OnElapsedTimeDelegate != null))
            {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }

        /// <summary>
        /// Being internal, only code in this assembly can construct the helper. Every delegate
        /// starts null, so each callback does nothing until a handler is assigned.
        /// </summary>
        internal IFindFileXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnChangeDirDelegate = null;
            this.m_OnCurrentDirDelegate = null;
            this.m_OnCurrentFileDelegate = null;
            this.m_OnExtractActivateDelegate = null;
            this.m_OnExtractBeginDelegate = null;
            this.m_OnExtractDeactivateDelegate = null;
            this.m_OnExtractEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnFoundFileDelegate = null;
            this.m_OnCurrentArchiveDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnGetZipFirstDiskDelegate = null;
            this.m_OnGetZipNextDiskDelegate = null;
            this.m_OnGetZipLastDiskDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }
    }
}

#pragma warning restore 1591
