#pragma warning disable 1591

namespace ZTVXSuite
{

    /// <summary>
    /// FHidden marks the type as hidden in a type library. ClassInterfaceType.None means no class
    /// interface is generated, so COM clients reach this object only through the interfaces it
    /// implements.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class IZipSearchXEvents_SinkHelper : ZTVXSuite.IZipSearchXEvents
    {
        
        /// <summary>
        /// There is one delegate for each event method below, and null means that event is dropped.
        /// The fields are public, so code holding the object attaches or detaches a handler by
        /// assigning the field directly, and may combine several handlers with +=.
        /// </summary>
        public IZipSearchXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IZipSearchXEvents_OnChangeDirEventHandler m_OnChangeDirDelegate;
        
        public IZipSearchXEvents_OnChangeSearchFileEventHandler m_OnChangeSearchFileDelegate;
        
        public IZipSearchXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IZipSearchXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public IZipSearchXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        
        public IZipSearchXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate;
        
        public IZipSearchXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate;
        
        public IZipSearchXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate;
        
        public IZipSearchXEvents_OnMatchEventHandler m_OnMatchDelegate;
        
        public IZipSearchXEvents_OnMatchInFileEventHandler m_OnMatchInFileDelegate;
        
        public IZipSearchXEvents_OnSearchBeginEventHandler m_OnSearchBeginDelegate;
        
        public IZipSearchXEvents_OnSearchEndEventHandler m_OnSearchEndDelegate;
        
        public IZipSearchXEvents_OnFinishEventHandler m_OnFinishDelegate;
        
        public IZipSearchXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        
        public IZipSearchXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        
        public IZipSearchXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public IZipSearchXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        /// <summary>
        /// The constructor sets this to zero. Since the field is public, other code may store a
        /// value in it.
        /// </summary>
        public int m_dwCookie;
        
        public void OnActivate()
        {
            // The null check guards the call, so an event with no handler is silently ignored. The
            // return only ends the method early.
            if ((this.m_OnActivateDelegate != null))
            {
                this.m_OnActivateDelegate();
                return;
            }
        }
        
        public void OnChangeDir(string Dir)
        {
            if ((this.m_OnChangeDirDelegate != null))
            {
                this.m_OnChangeDirDelegate(Dir);
                return;
            }
        }
        
        public void OnChangeSearchFile(string FileName)
        {
            if ((this.m_OnChangeSearchFileDelegate != null))
            {
                this.m_OnChangeSearchFileDelegate(FileName);
                return;
            }
        }
        
        public void OnDeactivate()
        {
            if ((this.m_OnDeactivateDelegate != null))
            {
                this.m_OnDeactivateDelegate();
                return;
            }
        }
        
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if ((this.m_OnErrorDelegate != null))
            {
                // The code and the three strings go through untouched. This method neither
                // interprets ECode nor raises an exception for it.
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
                return;
            }
        }
        
        public void OnExcludeFile(string FileName)
        {
            if ((this.m_OnExcludeFileDelegate != null))
            {
                this.m_OnExcludeFileDelegate(FileName);
                return;
            }
        }
        
        public void OnGetZipFirstDisk(ref bool Cancel)
        {
            if ((this.m_OnGetZipFirstDiskDelegate != null))
            {
                // If the delegate combines several handlers, they run in order, and each sees the
                // Cancel value left by the one before. The last handler's write is therefore what
                // returns, and with no handler Cancel comes back as it was passed in.
                this.m_OnGetZipFirstDiskDelegate(ref Cancel);
                return;
            }
        }
        
        public void OnGetZipNextDisk(string VolumeName, ref bool Cancel)
        {
            if ((this.m_OnGetZipNextDiskDelegate != null))
            {
                // VolumeName is input only, while Cancel flows back to the caller as a ref value.
                this.m_OnGetZipNextDiskDelegate(VolumeName, ref Cancel);
                return;
            }
        }
        
        public void OnGetZipLastDisk(ref bool Cancel)
        {
            if ((this.m_OnGetZipLastDiskDelegate != null))
            {
                this.m_OnGetZipLastDiskDelegate(ref Cancel);
                return;
            }
        }
        
        public void OnMatch(string FileName, int Offset)
        {
            if ((this.m_OnMatchDelegate != null))
            {
                // FileName and Offset are passed on as received, with no check on the range of the
                // offset.
                this.m_OnMatchDelegate(FileName, Offset);
                return;
            }
        }
        
        public void OnMatchInFile(string SearchFile)
        {
            if ((this.m_OnMatchInFileDelegate != null))
            {
                this.m_OnMatchInFileDelegate(SearchFile);
                return;
            }
        }
        
        /// <summary>
        /// The ref flag SearchThisFile is the only value the handler can send back. The string and the int are
        /// input only.
        /// </summary>
        public void OnSearchBegin(string FileName, int Count, ref bool SearchThisFile)
        {
            if ((this.m_OnSearchBeginDelegate != null))
            {
                this.m_OnSearchBeginDelegate(FileName, Count, ref SearchThisFile);
                return;
            }
        }
        
        public void OnSearchEnd(int matches)
        {
            if ((this.m_OnSearchEndDelegate != null))
            {
                this.m_OnSearchEndDelegate(matches);
                return;
            }
        }
        
        public void OnFinish(int Files, int matches, int Bytes)
        {
            if ((this.m_OnFinishDelegate != null))
            {
                // The three totals are forwarded unchanged, and no conversion or validation
                // happens here.
                this.m_OnFinishDelegate(Files, matches, Bytes);
                return;
            }
        }
        
        /// <summary>
        /// Both Password and TryAgain are written back to the component. If no handler is set, they come back
        /// unchanged, so the component gets whatever values it passed in.
        /// </summary>
        public void OnGetPassword(string FileName, ref string Password, ref bool TryAgain)
        {
            if ((this.m_OnGetPasswordDelegate != null))
            {
                this.m_OnGetPasswordDelegate(FileName, ref Password, ref TryAgain);
                return;
            }
        }
        
        /// <summary>
        /// The handler may replace the string in VolumeName and set the flag in Cancel, and both go back to the
        /// component. The values in VolumeID and fExists are input only.
        /// </summary>
        public void OnNextVolume(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel)
        {
            if ((this.m_OnNextVolumeDelegate != null))
            {
                this.m_OnNextVolumeDelegate(ref VolumeName, VolumeID, fExists, ref Cancel);
                return;
            }
        }
        
        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if ((this.m_OnProgressDelegate != null))
            {
                // Both short values are forwarded as they are. The class does no scaling or
                // clamping, so handlers see whatever range the component sends.
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
                return;
            }
        }
        
        public void OnElapsedTime(float ElapsedTime)
        {
            if ((this.m_OnElapsedTimeDelegate != null))
            {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
                return;
            }
        }
        
        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. The
        /// assignments give the same zero and null values the fields would already have, so every
        /// event stays unhandled until a delegate is assigned.
        /// </summary>
        internal IZipSearchXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnChangeDirDelegate = null;
            this.m_OnChangeSearchFileDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnExcludeFileDelegate = null;
            this.m_OnGetZipFirstDiskDelegate = null;
            this.m_OnGetZipNextDiskDelegate = null;
            this.m_OnGetZipLastDiskDelegate = null;
            this.m_OnMatchDelegate = null;
            this.m_OnMatchInFileDelegate = null;
            this.m_OnSearchBeginDelegate = null;
            this.m_OnSearchEndDelegate = null;
            this.m_OnFinishDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }
    }
}

#pragma warning restore 1591
