/*
 * Declares ZipRunXClass, which exposes the thirteen IZipRunXEvents callbacks as .NET events, and
 * IZipRunXEvents_SinkHelper, the sink that IZipRunXEvents_EventProvider advises on the COM
 * connection point for each subscription. When the source fires a callback through a helper, the
 * helper invokes the delegate its add_ call stored, and callbacks whose fields are null do
 * nothing. The provider reads and writes the helper's public fields directly, using m_dwCookie for
 * Unadvise and one delegate field for matching on removal.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComEventInterface names IZipRunXEvents as the source interface and
    /// IZipRunXEvents_EventProvider as its provider. ClassInterfaceType.None means no class
    /// interface is generated, so COM clients see only the implemented interfaces.
    /// </summary>
    [TypeLibType(((short)(16)))]
    [ComEventInterface(typeof(IZipRunXEvents), typeof(IZipRunXEvents_EventProvider))]
    [ProgId("ZTVX_TLB.ZipRunX")]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("313556BF-9FFE-41FC-9A05-9820CBEEB9E2")]
    public class ZipRunXClass : IZipRunX, IZipRunXEvents_Event
    {
        /// <summary>
        /// These are field-like events, so adding or removing a handler changes this class's own
        /// delegate field. Because they are virtual, a subclass can override their accessors.
        /// </summary>
        public virtual event ZTVXSuite.IZipRunXEvents_OnExtractActivateEventHandler OnExtractActivate;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnExtractDeactivateEventHandler OnExtractDeactivate;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnExtractBeginEventHandler OnExtractBegin;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnExtractEndEventHandler OnExtractEnd;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnExtractFileExistsEventHandler OnExtractFileExists;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnNextVolumeEventHandler OnNextVolume;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnGetPasswordEventHandler OnGetPassword;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnActivateEventHandler OnActivate;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnDeactivateEventHandler OnDeactivate;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnErrorEventHandler OnError;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnExtractProgressEventHandler OnExtractProgress;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnRemoveTempfileEventHandler OnRemoveTempfile;
        
        public virtual event ZTVXSuite.IZipRunXEvents_OnElapsedTimeEventHandler OnElapsedTime;
    }
    
    /// <summary>
    /// One instance exists per subscription. The provider's add_ method writes its cookie and one
    /// delegate after Advise and before storing it in the list.
    /// </summary>
    internal sealed class IZipRunXEvents_SinkHelper : IZipRunXEvents
    {
        /// <summary>
        /// Holds the cookie returned by IConnectionPoint.Advise for this helper, which remove_
        /// passes back to Unadvise.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The provider's remove_ methods find a helper by comparing one of these fields with the
        /// handler being removed.
        /// </summary>
        public ZTVXSuite.IZipRunXEvents_OnExtractActivateEventHandler m_OnExtractActivateDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnExtractDeactivateEventHandler m_OnExtractDeactivateDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnExtractBeginEventHandler m_OnExtractBeginDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnExtractEndEventHandler m_OnExtractEndDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnExtractFileExistsEventHandler m_OnExtractFileExistsDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnExtractProgressEventHandler m_OnExtractProgressDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnRemoveTempfileEventHandler m_OnRemoveTempfileDelegate;
        
        public ZTVXSuite.IZipRunXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        /// <summary>
        /// Each forwarder invokes its field only when it is set. On a given helper, only the field assigned by
        /// the add_ method that created it is non-null.
        /// </summary>
        public void OnExtractActivate(string Source)
        {
            // The provider never clears these fields after setting them, so the value tested here
            // is the one invoked.
            if (this.m_OnExtractActivateDelegate != null)
                this.m_OnExtractActivateDelegate(Source);
        }
        
        public void OnExtractDeactivate(string Source)
        {
            if (this.m_OnExtractDeactivateDelegate != null)
                this.m_OnExtractDeactivateDelegate(Source);
        }
        
        public void OnExtractBegin(string Source)
        {
            if (this.m_OnExtractBeginDelegate != null)
                this.m_OnExtractBeginDelegate(Source);
        }
        
        public void OnExtractEnd(string Source)
        {
            if (this.m_OnExtractEndDelegate != null)
                this.m_OnExtractEndDelegate(Source);
        }
        
        public void OnExtractFileExists(string Source)
        {
            if (this.m_OnExtractFileExistsDelegate != null)
                this.m_OnExtractFileExistsDelegate(Source);
        }
        
        public void OnNextVolume(string Source)
        {
            if (this.m_OnNextVolumeDelegate != null)
                this.m_OnNextVolumeDelegate(Source);
        }
        
        public void OnGetPassword(string Source)
        {
            if (this.m_OnGetPasswordDelegate != null)
                this.m_OnGetPasswordDelegate(Source);
        }
        
        public void OnActivate(string Source)
        {
            if (this.m_OnActivateDelegate != null)
                this.m_OnActivateDelegate(Source);
        }
        
        public void OnDeactivate(string Source)
        {
            if (this.m_OnDeactivateDelegate != null)
                this.m_OnDeactivateDelegate(Source);
        }
        
        public void OnError(string Source)
        {
            if (this.m_OnErrorDelegate != null)
                this.m_OnErrorDelegate(Source);
        }
        
        public void OnExtractProgress(string Source)
        {
            if (this.m_OnExtractProgressDelegate != null)
                this.m_OnExtractProgressDelegate(Source);
        }
        
        public void OnRemoveTempfile(string Source)
        {
            if (this.m_OnRemoveTempfileDelegate != null)
                this.m_OnRemoveTempfileDelegate(Source);
        }
        
        public void OnElapsedTime(string Source)
        {
            // Exceptions thrown by the handler are not caught here; they propagate back through
            // the call that delivered the event.
            if (this.m_OnElapsedTimeDelegate != null)
                this.m_OnElapsedTimeDelegate(Source);
        }
    }
}
