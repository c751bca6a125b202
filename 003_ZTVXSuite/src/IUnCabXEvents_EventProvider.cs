/*
 * Exposes a COM object's outgoing event interface as .NET event add and remove methods, one pair
 * per event kind. The constructor stores the COM object as an IConnectionPointContainer, and the
 * first add call runs Init to look up the connection point for the event interface. Each add call
 * creates its own sink helper, subscribes it with Advise, and records the returned cookie and the
 * handler on it. Each remove call finds the first helper holding an equal delegate for that event,
 * unsubscribes it with its cookie, and releases the connection point once the last helper is gone,
 * so a later add starts over. All add and remove calls lock on the instance, so they are
 * serialized against each other.
 */
namespace ZTVXSuite {
    #pragma warning disable 1591

    internal sealed partial class IUnCabXEvents_EventProvider : IUnCabXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor and only read afterwards; Init asks it for the connection
        /// point each time the provider reconnects.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer
            m_ConnectionPointContainer;

        /// <summary>
        /// One entry per active subscription across all event kinds, not one per event kind. It
        /// stays null until Init runs and is set back to null when the last entry is removed, which
        /// is why every remove method checks it for null first.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means either never connected or torn down after the last removal; every add method
        /// tests this field to decide whether Init must run first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Must run under the instance lock with m_ConnectionPointContainer already set. It
        /// replaces both the connection point and the helper list, so it is only called when the
        /// connection point is null.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            System.Guid uuid;
            // The 16 bytes form the interface identifier that the connection point is looked up
            // by; the Guid(byte[]) constructor needs exactly 16 bytes.
            uuid = new System.Guid(new byte[] {
                                                     11,
                                                     97,
                                                     145,
                                                     51,
                                                     12,
                                                     217,
                                                     215,
                                                     73,
                                                     173,
                                                     44,
                                                     45,
                                                     223,
                                                     241,
                                                     249,
                                                     147,
                                                     169,});
            // With the ComTypes declaration a failing HRESULT surfaces as an exception, so if the
            // container has no such connection point the exception leaves both fields unchanged
            // and the calling add method does not subscribe.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref uuid,
                                                                out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            // A fresh empty list is created here rather than in the constructor, so a provider
            // that never subscribes never allocates it.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes one OnActivate handler through its own COM connection. Adding the same
        /// handler twice creates two helpers with two cookies, and the COM source will then call it
        /// twice per event.
        /// </summary>
        public void add_OnActivate(IUnCabXEvents_OnActivateEventHandler handler)
        {
            // The lock keeps the null test, Init and the list update together, so two concurrent
            // first subscribers cannot both run Init and overwrite each other's connection point.
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                // Advise hands the sink helper to the COM source and returns the cookie that
                // identifies this one subscription.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is kept on the helper because Unadvise in the remove method needs
                // exactly this value to cancel this subscription.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnActivateDelegate = handler;
                // Listing the helper is what lets the remove methods find it again by comparing
                // delegates.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes at most one OnActivate subscription, the first helper whose delegate equals the
        /// handler; a handler that matches nothing, or a call when nothing is subscribed, changes
        /// nothing.
        /// </summary>
        public void remove_OnActivate(IUnCabXEvents_OnActivateEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    // The count is read before any removal; the loop never goes on after RemoveAt,
                    // so shrinking the list does not affect the index.
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers made for other event kinds have this delegate null and are
                        // skipped, so only OnActivate subscriptions can match.
                        if(sinkHelper.m_OnActivateDelegate != null
                           && sinkHelper.m_OnActivateDelegate.Equals(handler)) {
                            // The helper leaves the list first and is then unadvised, so the list
                            // no longer refers to it even if Unadvise throws.
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // cnt is the size before removal, so more than one means other
                            // subscriptions remain and the connection point stays. For example,
                            // with two helpers listed, removing one gives cnt 2 and breaks here;
                            // removing the remaining one later gives cnt 1 and falls through to
                            // the teardown.
                            if(cnt > 1) {
                                break;
                            }
                            // With no subscriptions left, the connection point reference is
                            // released instead of being held until the provider goes away.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            // Clearing both fields returns the provider to its unconnected state,
                            // so the next add of any event kind runs Init again and gets a fresh
                            // connection point and list.
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnDeactivate handler the same way as add_OnActivate: Init on first use, a
        /// new helper per call, Advise, then record cookie and delegate.
        /// </summary>
        public void add_OnDeactivate(IUnCabXEvents_OnDeactivateEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Same matching and teardown as remove_OnActivate, but only helpers whose OnDeactivate
        /// delegate is set can match.
        /// </summary>
        public void remove_OnDeactivate(IUnCabXEvents_OnDeactivateEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnDeactivateDelegate != null
                           && sinkHelper.m_OnDeactivateDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Other subscriptions remain, of any event kind, so the shared
                            // connection point is kept.
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnProgress handler; each call adds its own connection, so a progress
        /// handler added alongside other events still costs one Advise of its own.
        /// </summary>
        public void add_OnProgress(IUnCabXEvents_OnProgressEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnProgressDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes the first OnProgress helper with an equal delegate; equality follows
        /// Delegate.Equals, so a new delegate over the same method and target also matches.
        /// </summary>
        public void remove_OnProgress(IUnCabXEvents_OnProgressEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnProgressDelegate != null
                           && sinkHelper.m_OnProgressDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // If this was the only listed helper, cnt is 1 and the code below
                            // disconnects completely.
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnBegin handler; the helper carries only this delegate, so it is matched
        /// only by remove_OnBegin.
        /// </summary>
        public void add_OnBegin(IUnCabXEvents_OnBeginEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnBeginDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnBegin helper; calling it again removes the next equal one, if any was
        /// added twice.
        /// </summary>
        public void remove_OnBegin(IUnCabXEvents_OnBeginEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnBeginDelegate != null
                           && sinkHelper.m_OnBeginDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnEnd handler with the same lazy connection and per-call Advise as the
        /// other add methods.
        /// </summary>
        public void add_OnEnd(IUnCabXEvents_OnEndEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnEndDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnEnd helper, disconnecting from the COM source when it was the last
        /// subscription of any kind.
        /// </summary>
        public void remove_OnEnd(IUnCabXEvents_OnEndEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnEndDelegate != null
                           && sinkHelper.m_OnEndDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnError handler; its cookie is stored before the delegate, both before the
        /// helper is listed.
        /// </summary>
        public void add_OnError(IUnCabXEvents_OnErrorEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnErrorDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnError helper; a null list means nothing was subscribed and the call
        /// returns without effect.
        /// </summary>
        public void remove_OnError(IUnCabXEvents_OnErrorEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnErrorDelegate != null
                           && sinkHelper.m_OnErrorDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnFileExists handler through a new sink helper and its own cookie.
        /// </summary>
        public void add_OnFileExists(IUnCabXEvents_OnFileExistsEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFileExistsDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnFileExists helper by delegate equality, keeping the connection point
        /// while other helpers remain.
        /// </summary>
        public void remove_OnFileExists(IUnCabXEvents_OnFileExistsEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnFileExistsDelegate != null
                           && sinkHelper.m_OnFileExistsDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnNextVolume handler, running Init first if the provider is not connected.
        /// </summary>
        public void add_OnNextVolume(IUnCabXEvents_OnNextVolumeEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnNextVolumeDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnNextVolume helper; the first match ends the loop whether or not
        /// teardown happens.
        /// </summary>
        public void remove_OnNextVolume(IUnCabXEvents_OnNextVolumeEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnNextVolumeDelegate != null
                           && sinkHelper.m_OnNextVolumeDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnRenameFile handler with its own Advise cookie.
        /// </summary>
        public void add_OnRenameFile(IUnCabXEvents_OnRenameFileEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRenameFileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnRenameFile helper, releasing the connection point when it was the
        /// only one listed.
        /// </summary>
        public void remove_OnRenameFile(IUnCabXEvents_OnRenameFileEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnRenameFileDelegate != null
                           && sinkHelper.m_OnRenameFileDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnElapsedTime handler; like every add method, it shares one connection
        /// point but not one subscription.
        /// </summary>
        public void add_OnElapsedTime(IUnCabXEvents_OnElapsedTimeEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnElapsedTimeDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnElapsedTime helper by delegate equality.
        /// </summary>
        public void remove_OnElapsedTime(IUnCabXEvents_OnElapsedTimeEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnElapsedTimeDelegate != null
                           && sinkHelper.m_OnElapsedTimeDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnExcludeFile handler through a new sink helper.
        /// </summary>
        public void add_OnExcludeFile(IUnCabXEvents_OnExcludeFileEventHandler handler)
        {
            lock(this) {
                if(this.m_ConnectionPoint == null) {
                    this.Init();
                }
                IUnCabXEvents_SinkHelper sinkHelper = new IUnCabXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExcludeFileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes one OnExcludeFile helper; as elsewhere, the final removal nulls both fields
        /// so the next add reconnects.
        /// </summary>
        public void remove_OnExcludeFile(IUnCabXEvents_OnExcludeFileEventHandler handler)
        {
            lock(this) {
                if(m_aEventSinkHelpers != null) {
                    int cnt = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < cnt; i++) {
                        IUnCabXEvents_SinkHelper sinkHelper =
                            (IUnCabXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(sinkHelper.m_OnExcludeFileDelegate != null
                           && sinkHelper.m_OnExcludeFileDelegate.Equals(handler)) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if(cnt > 1) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer; no connection is made here, since that waits for the first
        /// add call.
        /// </summary>
        public IUnCabXEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer =
                (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)
                    container;
        }

        /// <summary>
        /// Runs the instance's Finalize cleanup directly and then tells the garbage collector not
        /// to run the finalizer again for this object.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }

    #pragma warning restore 1591
}
