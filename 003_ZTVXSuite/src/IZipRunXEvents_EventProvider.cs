/*
 * Lets .NET code subscribe delegates to the thirteen IZipRunXEvents callbacks of a COM object
 * through its connection point. The constructor only stores the object as an
 * IConnectionPointContainer, and the first add_ call runs Init, which looks up the connection
 * point and creates the helper list. Each add_ advises a new IZipRunXEvents_SinkHelper that
 * carries one delegate and keeps it with its cookie, and the matching remove_ unadvises that
 * helper. When the last helper is removed, the connection point is released and both fields are
 * nulled, so the next add_ looks it up again. Every add_ and remove_ method holds a Monitor lock
 * on this instance.
 */
namespace ZTVXSuite
{
    using System.Collections;
    using System.Threading;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class IZipRunXEvents_EventProvider : IZipRunXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set by the constructor and never reassigned. Init asks it for the connection point each
        /// time m_ConnectionPoint is null.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one IZipRunXEvents_SinkHelper per successful add_ call, in subscription order. It
        /// is null before the first add_ and again after the last helper is removed, which is why
        /// remove_ checks it before scanning.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add_ and again after the last remove_. The add_ methods test this
        /// field, not the list, to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Both fields are assigned only after FindConnectionPoint returns. If the lookup throws,
        /// m_ConnectionPoint stays null and the next add_ runs Init again.
        /// </summary>
        private void Init()
        {
            IConnectionPoint tempConnectionPoint = null;
            // This is the interface id passed to FindConnectionPoint, built from a fixed 16-byte
            // array. It selects which of the container's connection points this provider uses.
            System.Guid tempGuid = new System.Guid(new byte[] { 0x4c, 0x1e, 0xc9, 0x77, 0x35, 0x83, 0x56, 0x44, 0xa8, 0xa6, 
                        0x15, 0xd8, 0x43, 0x30, 0x11, 0x37});
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // A new empty list replaces any earlier one. remove_ nulls m_ConnectionPoint only
            // together with this list, so Init never discards helpers that are still advised.
            m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Subscribes handler to OnExtractActivate by advising a new sink helper. Adding the same
        /// handler twice creates two helpers and two connections, so two remove_ calls are needed
        /// to drop both.
        /// </summary>
        public void add_OnExtractActivate(IZipRunXEvents_OnExtractActivateEventHandler handler)
        {
            // The lock covers Init, Advise and the list update. Without it, two threads could both
            // see a null connection point and run Init twice, or change the list at the same time.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // The first subscription, or the first after every handler was removed,
                    // fetches the connection point and a fresh list.
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                // Advise hands the helper to the COM source and returns the cookie for this one
                // connection. If Advise throws, the helper is never stored, and the finally block
                // still releases the lock.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is stored on the helper because remove_ must pass exactly this value
                // to Unadvise.
                sinkHelper.m_dwCookie = cookie;
                // Only this one delegate field is set. remove_OnExtractActivate uses it to
                // recognise the helper, and the helper's other forwarders find null and do
                // nothing. A callback that arrives between Advise and this line finds the field
                // still null and is skipped.
                sinkHelper.m_OnExtractActivateDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes the first helper whose OnExtractActivate delegate equals handler. A handler
        /// that was never added, or a call made before any add_, changes nothing. Delegate equality
        /// compares target and method, so a newly created delegate for the same method on the same
        /// object still matches.
        /// </summary>
        public void remove_OnExtractActivate(IZipRunXEvents_OnExtractActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The list is null before the first add_ and after the last remove_, and in both
                // cases there is nothing to unadvise.
                if ((m_aEventSinkHelpers != null))
                {
                    // count is read once before the loop. The loop breaks right after the only
                    // RemoveAt, so it never indexes the shortened list.
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        // Only the OnExtractActivate field is compared. A helper created for
                        // another event is skipped even if it holds the same delegate object.
                        if (((sinkHelper.m_OnExtractActivateDelegate != null) 
                                    && sinkHelper.m_OnExtractActivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            // The stored cookie tells the connection point which of the helpers
                            // advised on it to disconnect.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // count is the size before removal, so count > 1 means helpers for
                            // some event are still advised and the connection point must stay.
                            // Example: with helpers for OnError and OnExtractActivate, count is 2
                            // and the method stops here; with only this helper, count is 1 and
                            // teardown follows.
                            if ((count > 1))
                            {
                                break;
                            }
                            // The last helper is gone, so the wrapper for the connection point is
                            // released and both fields are nulled. This returns the provider to
                            // its starting state, and the next add_ runs Init again.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Follows the same steps as add_OnExtractActivate but stores the handler in
        /// m_OnExtractDeactivateDelegate. Each subscription, for any event, costs its own Advise on
        /// the shared connection point.
        /// </summary>
        public void add_OnExtractDeactivate(IZipRunXEvents_OnExtractDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                // Every helper is advised on the same connection point. Only the one field set
                // below turns a call the helper receives into a delegate invocation.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExtractDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Mirrors remove_OnExtractActivate but matches on m_OnExtractDeactivateDelegate. Because
        /// of the break after the match, it removes at most one helper per call.
        /// </summary>
        public void remove_OnExtractDeactivate(IZipRunXEvents_OnExtractDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnExtractDeactivateDelegate != null) 
                                    && sinkHelper.m_OnExtractDeactivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Example: with three helpers in the list and one removed here, count
                            // is 3, so the connection point and the two remaining helpers are
                            // kept.
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnExtractBegin. If looking up the connection point fails, the failure
        /// appears here on the first subscription, not in the constructor.
        /// </summary>
        public void add_OnExtractBegin(IZipRunXEvents_OnExtractBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                // The initial 0 is overwritten by Advise through the out parameter.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExtractBeginDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractBegin handler. Passing null finds no match, because only
        /// helpers whose field is non-null are compared.
        /// </summary>
        public void remove_OnExtractBegin(IZipRunXEvents_OnExtractBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnExtractBeginDelegate != null) 
                                    && sinkHelper.m_OnExtractBeginDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                // If the list held only this helper (count was 1), control falls
                                // through to release the connection point.
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnExtractEnd. The lock is on this instance, so it is shared by every add_
        /// and remove_ of this provider and by any other code that locks the same object.
        /// </summary>
        public void add_OnExtractEnd(IZipRunXEvents_OnExtractEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExtractEndDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractEnd handler. The scan starts at index 0, so when the handler
        /// was added more than once, the earliest matching helper is removed first.
        /// </summary>
        public void remove_OnExtractEnd(IZipRunXEvents_OnExtractEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnExtractEndDelegate != null) 
                                    && sinkHelper.m_OnExtractEndDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            // ReleaseComObject decrements the wrapper's reference count. The null
                            // assignment that follows keeps the released wrapper from being used
                            // again.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnExtractFileExists. The helper is appended at the end of the list, after
        /// the helpers of all earlier subscriptions to any event.
        /// </summary>
        public void add_OnExtractFileExists(IZipRunXEvents_OnExtractFileExistsEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExtractFileExistsDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractFileExists handler. The cast below relies on the add_ methods
        /// placing only IZipRunXEvents_SinkHelper instances in the list.
        /// </summary>
        public void remove_OnExtractFileExists(IZipRunXEvents_OnExtractFileExistsEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnExtractFileExistsDelegate != null) 
                                    && sinkHelper.m_OnExtractFileExistsDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise runs while the lock is still held, so no add_ can advise a
                            // new helper on this connection point in between.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnNextVolume. The null test on m_ConnectionPoint runs inside the lock, so
        /// concurrent first subscriptions run Init only once.
        /// </summary>
        public void add_OnNextVolume(IZipRunXEvents_OnNextVolumeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnNextVolumeDelegate = handler;
                // The helper is stored only after Advise succeeded and its cookie and delegate are
                // set, so every helper in the list has a cookie that remove_ can use.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnNextVolume handler. After the last helper is removed the list itself
        /// is null, so a further remove_ call returns at the null check.
        /// </summary>
        public void remove_OnNextVolume(IZipRunXEvents_OnNextVolumeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnNextVolumeDelegate != null) 
                                    && sinkHelper.m_OnNextVolumeDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            // From here on, only Init can give this field a value again.
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnGetPassword. The helper passes the Source string to the handler
        /// unchanged.
        /// </summary>
        public void add_OnGetPassword(IZipRunXEvents_OnGetPasswordEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnGetPasswordDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnGetPassword handler. The helper's cookie, saved when it was added, is
        /// the only link to the connection made then.
        /// </summary>
        public void remove_OnGetPassword(IZipRunXEvents_OnGetPasswordEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnGetPasswordDelegate != null) 
                                    && sinkHelper.m_OnGetPasswordDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnActivate, which is separate from OnExtractActivate. Each has its own
        /// field and its own add_ and remove_ pair, and a handler on one is never called for the
        /// other.
        /// </summary>
        public void add_OnActivate(IZipRunXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnActivateDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches on m_OnActivateDelegate only, so an identical delegate subscribed to
        /// OnDeactivate or OnExtractActivate is left untouched.
        /// </summary>
        public void remove_OnActivate(IZipRunXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnActivateDelegate != null) 
                                    && sinkHelper.m_OnActivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnDeactivate. The handler is placed in m_OnDeactivateDelegate, the field
        /// the matching remove_ compares.
        /// </summary>
        public void add_OnDeactivate(IZipRunXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnDeactivate handler. If no helper matches, the loop runs to count and
        /// the list and connection point are unchanged.
        /// </summary>
        public void remove_OnDeactivate(IZipRunXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnDeactivateDelegate != null) 
                                    && sinkHelper.m_OnDeactivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnError. Like every add_, it advises before it records the cookie and
        /// handler.
        /// </summary>
        public void add_OnError(IZipRunXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnErrorDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnError handler. Other OnError subscriptions stay advised unless this
        /// was the only helper left for any event.
        /// </summary>
        public void remove_OnError(IZipRunXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnErrorDelegate != null) 
                                    && sinkHelper.m_OnErrorDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnExtractProgress, adding one more helper and one more connection on the
        /// shared connection point.
        /// </summary>
        public void add_OnExtractProgress(IZipRunXEvents_OnExtractProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExtractProgressDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractProgress handler. Example: with helpers [OnError,
        /// OnExtractProgress], the match is found at index 1, the list becomes [OnError], and
        /// because count was 2 the connection point stays.
        /// </summary>
        public void remove_OnExtractProgress(IZipRunXEvents_OnExtractProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnExtractProgressDelegate != null) 
                                    && sinkHelper.m_OnExtractProgressDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnRemoveTempfile through its own helper and cookie.
        /// </summary>
        public void add_OnRemoveTempfile(IZipRunXEvents_OnRemoveTempfileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRemoveTempfileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnRemoveTempfile handler, matching on m_OnRemoveTempfileDelegate only.
        /// </summary>
        public void remove_OnRemoveTempfile(IZipRunXEvents_OnRemoveTempfileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnRemoveTempfileDelegate != null) 
                                    && sinkHelper.m_OnRemoveTempfileDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes to OnElapsedTime. The helper is created fresh for this call and never shared
        /// with another subscription.
        /// </summary>
        public void add_OnElapsedTime(IZipRunXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    this.Init();
                }
                ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = new ZTVXSuite.IZipRunXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnElapsedTimeDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnElapsedTime handler. When it removes the very last helper of any
        /// event, the connection point is released and the provider starts over on the next add_.
        /// </summary>
        public void remove_OnElapsedTime(IZipRunXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1))
                    {
                        ZTVXSuite.IZipRunXEvents_SinkHelper sinkHelper = ((ZTVXSuite.IZipRunXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnElapsedTimeDelegate != null) 
                                    && sinkHelper.m_OnElapsedTimeDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count > 1))
                            {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only casts and stores the container. The cast throws InvalidCastException if the object
        /// does not implement IConnectionPointContainer, and the connection point is not looked up
        /// until the first add_.
        /// </summary>
        public IZipRunXEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = ((IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs the finalization logic directly, then tells the garbage collector not to call the
        /// finalizer, so that logic does not run a second time.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
