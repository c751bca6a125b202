/*
 * Receives event callbacks through the IZipCheckXEvents interface and forwards each one to a
 * matching delegate field, one field per event. Code in the same assembly creates the helper,
 * since its constructor is internal, and then assigns whichever delegate fields it needs. A field
 * left null turns the matching callback into a no-op. Ref parameters pass straight through to the
 * delegate, so a handler can set values such as cancel, password or volumeName, and the caller of
 * the interface method then sees them.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// FHidden marks the type as hidden in a type library. ClassInterfaceType.None stops a class
    /// interface from being generated, so COM clients reach this object only through
    /// IZipCheckXEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IZipCheckXEvents_SinkHelper : IZipCheckXEvents
    {
        
        /// <summary>
        /// Each public delegate field below backs one interface method, and a null field means that
        /// event is ignored. If a field holds a combined delegate, every handler in it runs in
        /// order.
        /// </summary>
        public IZipCheckXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IZipCheckXEvents_OnBeginEventHandler m_OnBeginDelegate;
        
        public IZipCheckXEvents_OnChangeArchiveEventHandler m_OnChangeArchiveDelegate;
        
        public IZipCheckXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IZipCheckXEvents_OnEndEventHandler m_OnEndDelegate;
        
        public IZipCheckXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public IZipCheckXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        
        public IZipCheckXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate;
        
        public IZipCheckXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate;
        
        public IZipCheckXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate;
        
        public IZipCheckXEvents_OnNestedTarFileEventHandler m_OnNestedTarFileDelegate;
        
        public IZipCheckXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        
        public IZipCheckXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public IZipCheckXEvents_OnStatusEventHandler m_OnStatusDelegate;
        
        public IZipCheckXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        public IZipCheckXEvents_OnCorruptZipHeaderEventHandler m_OnCorruptZipHeaderDelegate;
        
        /// <summary>
        /// Starts at zero in the constructor; no method in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;
        
        public void OnActivate()
        {
            // The null check is needed because calling a null delegate throws
            // NullReferenceException; the same guard appears in every forwarding method.
            if ((this.m_OnActivateDelegate != null))
            {
                this.m_OnActivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// With no handler, cancel keeps whatever value the caller passed in, so the caller's
        /// default decides. With a combined delegate, each handler sees cancel as the previous one
        /// left it.
        /// </summary>
        public void OnBegin(string fileName, int count, ref bool cancel)
        {
            if ((this.m_OnBeginDelegate != null))
            {
                this.m_OnBeginDelegate(fileName, count, ref cancel);
                return;
            }
        }
        
        public void OnChangeArchive(string archiveFile, ztvArcType archiveType)
        {
            if ((this.m_OnChangeArchiveDelegate != null))
            {
                this.m_OnChangeArchiveDelegate(archiveFile, archiveType);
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
        
        public void OnEnd(string fileName)
        {
            if ((this.m_OnEndDelegate != null))
            {
                this.m_OnEndDelegate(fileName);
                return;
            }
        }
        
        public void OnError(string fileName, string extendedMessage, string volumeName, int errorCode)
        {
            if ((this.m_OnErrorDelegate != null))
            {
                this.m_OnErrorDelegate(fileName, extendedMessage, volumeName, errorCode);
                return;
            }
        }
        
        /// <summary>
        /// Without a handler, password and tryAgain come back unchanged, so the caller gets back
        /// exactly what it supplied.
        /// </summary>
        public void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            if ((this.m_OnGetPasswordDelegate != null))
            {
                this.m_OnGetPasswordDelegate(fileName, ref password, ref tryAgain);
                return;
            }
        }
        
        public void OnGetZipFirstDisk(ref bool cancel)
        {
            if ((this.m_OnGetZipFirstDiskDelegate != null))
            {
                this.m_OnGetZipFirstDiskDelegate(ref cancel);
                return;
            }
        }
        
        public void OnGetZipNextDisk(string volumeName, ref bool cancel)
        {
            if ((this.m_OnGetZipNextDiskDelegate != null))
            {
                this.m_OnGetZipNextDiskDelegate(volumeName, ref cancel);
                return;
            }
        }
        
        public void OnGetZipLastDisk(ref bool cancel)
        {
            if ((this.m_OnGetZipLastDiskDelegate != null))
            {
                this.m_OnGetZipLastDiskDelegate(ref cancel);
                return;
            }
        }
        
        public void OnNestedTarFile(string fileName, ref bool process)
        {
            if ((this.m_OnNestedTarFileDelegate != null))
            {
                this.m_OnNestedTarFileDelegate(fileName, ref process);
                return;
            }
        }
        
        /// <summary>
        /// The handler may rewrite volumeName, for example replacing the path, and may set cancel.
        /// volumeId and exists are passed by value, so any change a handler makes to them is not
        /// returned.
        /// </summary>
        public void OnNextVolume(ref string volumeName, int volumeId, bool exists, ref bool cancel)
        {
            if ((this.m_OnNextVolumeDelegate != null))
            {
                this.m_OnNextVolumeDelegate(ref volumeName, volumeId, exists, ref cancel);
                return;
            }
        }
        
        /// <summary>
        /// Both progress values are shorts and are forwarded as given; this method neither checks
        /// nor scales their range.
        /// </summary>
        public void OnProgress(short byteProgress, short fileProgress)
        {
            if ((this.m_OnProgressDelegate != null))
            {
                this.m_OnProgressDelegate(byteProgress, fileProgress);
                return;
            }
        }
        
        public void OnStatus(string message, bool visible)
        {
            if ((this.m_OnStatusDelegate != null))
            {
                this.m_OnStatusDelegate(message, visible);
                return;
            }
        }
        
        public void OnElapsedTime(float elapsedTime)
        {
            if ((this.m_OnElapsedTimeDelegate != null))
            {
                this.m_OnElapsedTimeDelegate(elapsedTime);
                return;
            }
        }
        
        /// <summary>
        /// headerType is forwarded unchanged; only cancel can come back changed.
        /// </summary>
        public void OnCorruptZipHeader(short headerType, ref bool cancel)
        {
            if ((this.m_OnCorruptZipHeaderDelegate != null))
            {
                this.m_OnCorruptZipHeaderDelegate(headerType, ref cancel);
                return;
            }
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create the helper. The explicit assignments
        /// set the same values the fields would have by default: a zero cookie and no handlers.
        /// </summary>
        internal IZipCheckXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnChangeArchiveDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnGetZipFirstDiskDelegate = null;
            this.m_OnGetZipNextDiskDelegate = null;
            this.m_OnGetZipLastDiskDelegate = null;
            this.m_OnNestedTarFileDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnStatusDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnCorruptZipHeaderDelegate = null;
        }
    }
}
