/*
 * Bridges the events raised by a COM object's connection point to sixteen .NET events. Adding a
 * handler to any event creates a new IUnZipXEvents_SinkHelper, advises it on the connection point
 * and keeps it in one shared list, with the handler stored in that helper's field for that event.
 * Removing a handler finds its helper, unadvises it by cookie and drops it from the list. Init
 * looks up the connection point on the first subscription; it is released when the last helper
 * goes, and the next subscription looks it up again. Every accessor locks on the instance, so the
 * list, the connection point and the cookies change under one caller at a time.
 */
namespace ZTVXSuite
{
    /// <summary>
    /// Handles IUnZipXEvents's events
    /// </summary>
    internal sealed partial class IUnZipXEvents_EventProvider : IUnZipXEvents_Event, System.IDisposable
    {
        #region Constructor
        /// <summary>
        /// Keeps only the container; no connection point is found and nothing is advised until the
        /// first handler is added, so building a provider that never gets a subscriber costs no COM
        /// calls.
        /// </summary>
        public IUnZipXEvents_EventProvider(object objectWithEvents)
        {
            // The argument must implement IConnectionPointContainer; any other object makes this
            // cast throw InvalidCastException here, before any event can be used.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)objectWithEvents;
        }

        /// <summary>
        /// Ends this provider's event connections by calling Finalize directly, then tells the
        /// garbage collector not to run the finalizer later, so that cleanup is not done a second
        /// time.
        /// </summary>
        public void Dispose()
        {
            // Called while the object is still fully reachable, so the cleanup can still use the
            // connection point and the helper list.
            Finalize();
            // Without this call the runtime would also queue the object for finalization and run
            // the finalizer a second time after Dispose.
            System.GC.SuppressFinalize(this);
        }
        #endregion

        #region Methods
        /// <summary>
        /// Sets up the connection state that every add accessor needs. It is only reached when
        /// m_ConnectionPoint is null, either before the first subscription or after the last helper
        /// was removed and both fields were cleared. Each call therefore starts an empty helper
        /// list.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // The interface ID passed to FindConnectionPoint is built from these fixed 16 bytes;
            // changing any byte makes the lookup ask for a different outgoing interface.
            System.Guid tempGUID = new System.Guid(new byte[] { 0x0e, 0xc5, 0x40, 0xeb, 0xe5, 0x47, 0x09, 0x45, 0xbb, 0xb6, 0x4f, 0xb5, 0xdc, 0xbf, 0xec, 0x4b });

            // If the container has no connection point for that ID, this call fails and the
            // exception leaves Init before either field is set, so the next add tries the lookup
            // again.
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGUID, out tempConnectionPoint);
            // Set only after a successful lookup, which keeps "m_ConnectionPoint is null" a
            // reliable sign that Init still has to run.
            m_ConnectionPoint = tempConnectionPoint;
            // A new list replaces any earlier one; this is only correct because Init is never
            // called while helpers are still advised.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        #endregion

        #region IUnZipXEvents_Event Members

        /// <summary>
        /// Stores each subscriber in the helper's m_OnActivateDelegate field; the other delegate
        /// fields of that helper stay null, so one helper serves exactly one handler of one event.
        /// </summary>
        public event IUnZipXEvents_OnActivateEventHandler OnActivate
        {
            add
            {
                // Locks on the provider itself, the same lock every add and remove in this class
                // takes, so subscriptions to different events cannot interleave their changes to
                // the shared list.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy lookup: the first add to any of the sixteen events, or the first after
                    // everything was removed, finds the connection point and creates the list.
                    if (m_ConnectionPoint == null)
                        Init();
                    // One helper per added handler, even if the same handler is added twice;
                    // adding it twice advises two sinks, and the handler then runs twice for each
                    // raised event.
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // Advise registers the helper as a sink and returns a cookie; the cookie is
                    // the only thing Unadvise accepts later, so it must be kept with the helper.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    // If Advise throws, nothing below runs and the helper is not listed, so the
                    // list only ever holds helpers that were advised.
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnActivateDelegate = value;
                    // The list is the single record used by every remove accessor to find a
                    // handler's helper and its cookie.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                // Same instance lock as the add accessors, so a remove can't see a helper that is
                // half set up.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Null means nothing was ever added, or the last helper was already removed;
                    // removing then does nothing and throws nothing.
                    if (m_aEventSinkHelpers != null)
                    {
                        // The count is taken once; the loop never reads past the removed entry,
                        // because it breaks right after RemoveAt.
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Helpers made for other events have a null m_OnActivateDelegate and
                            // are skipped. Delegate equality compares target and method, so a new
                            // delegate for the same method on the same object still matches.
                            if ((tempSinkHelper.m_OnActivateDelegate != null) && (tempSinkHelper.m_OnActivateDelegate.Equals(value)))
                            {
                                // Removed from the list before Unadvise; if Unadvise throws, the
                                // helper is already out of the list and will not be matched again.
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // helperCount is the size before removal, so a value of 1 means
                                // the list is now empty. With three helpers and a match at index
                                // 1, the list drops to two and the connection point is kept.
                                if (helperCount <= 1)
                                {
                                    // Once no sink is advised, the runtime's reference to the
                                    // connection point is released; both fields are cleared next
                                    // so the following add runs Init again.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Only the first matching helper is removed, so a handler added
                                // twice needs two removes; a handler never added leaves everything
                                // unchanged.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Same pattern as OnActivate, but the handler is kept in m_OnBeginDelegate.
        /// </summary>
        public event IUnZipXEvents_OnBeginEventHandler OnBegin
        {
            add
            {
                // The lock on the instance covers lazy init, Advise and the list update as one
                // step.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Any event's add can trigger Init; afterwards all events share the one
                    // connection point it found.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // Each OnBegin handler is a separate COM advise, so the source sees one sink
                    // per subscribed handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnBeginDelegate = value;
                    // Listed only after Advise succeeded and the cookie and handler were stored in
                    // the helper.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Nothing was added or everything was released; the remove is ignored.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only helpers created by the OnBegin add, because only those
                            // have m_OnBeginDelegate set.
                            if ((tempSinkHelper.m_OnBeginDelegate != null) && (tempSinkHelper.m_OnBeginDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie saved at Advise time identifies this exact sink among
                                // all advised ones.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Example: with a single listed helper, helperCount is 1, so
                                // removing it releases the connection point and clears the list.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Stops after one match; later duplicates stay advised.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Keeps OnDeactivate handlers in m_OnDeactivateDelegate of their own helper.
        /// </summary>
        public event IUnZipXEvents_OnDeactivateEventHandler OnDeactivate
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // After the last remove of any event has released the connection point, this
                    // branch finds it again and starts a new list.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // The cookie comes back from the connection point and is copied into the
                    // helper on the next line.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnDeactivateDelegate = value;
                    // The shared list mixes helpers of every event; only the delegate field that
                    // is set tells them apart.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Guards against a remove before any add, or after the list was cleared on the
                    // last remove.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // A null value never matches, because the non-null check on the stored
                            // field comes first and Equals is then called with null.
                            if ((tempSinkHelper.m_OnDeactivateDelegate != null) && (tempSinkHelper.m_OnDeactivateDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise runs after the helper has left the list; helpers for
                                // other events stay advised.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    // Clearing the list together with the connection point keeps
                                    // the two fields null or non-null at the same time.
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnEnd handlers in m_OnEndDelegate.
        /// </summary>
        public event IUnZipXEvents_OnEndEventHandler OnEnd
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The null check happens inside the lock, so two threads adding at once can't
                    // both run Init.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // A failed Advise throws out of the try; the finally still releases the lock.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnEndDelegate = value;
                    // Order of helpers in the list follows the order of the adds, which decides
                    // which duplicate a remove takes first.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        // Taken before any removal; with one entry the later check sees 1 even
                        // though the list is empty by then.
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Compares against the handler given to remove; helpers for other
                            // events fail the null check.
                            if ((tempSinkHelper.m_OnEndDelegate != null) && (tempSinkHelper.m_OnEndDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Releasing happens only when the removed helper was the last one
                                // of all events, not the last of this event.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Leaves the loop at once, so the index and count are never used
                                // after the list changed.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnError handlers in m_OnErrorDelegate.
        /// </summary>
        public event IUnZipXEvents_OnErrorEventHandler OnError
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Uses m_ConnectionPoint, not the list, as the marker that Init is needed.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // Each OnError subscription opens its own advise connection.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnErrorDelegate = value;
                    // From here on the helper can be found by a remove on OnError.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // No list means no helper to remove; the call returns without touching the
                    // connection point.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Only the first helper whose stored handler equals value is taken.
                            if ((tempSinkHelper.m_OnErrorDelegate != null) && (tempSinkHelper.m_OnErrorDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Ends this one sink's connection; other sinks on the same
                                // connection point keep receiving events.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // With two helpers listed, helperCount is 2 and the connection
                                // point stays open for the remaining one.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnGetPassword handlers in m_OnGetPasswordDelegate.
        /// </summary>
        public event IUnZipXEvents_OnGetPasswordEventHandler OnGetPassword
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // First subscriber of any kind pays for the connection point lookup.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // The sink is registered before the handler is stored, but both are done
                    // before the helper is listed.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnGetPasswordDelegate = value;
                    // Shared list; the remove accessors of all sixteen events search it.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Removing with no subscriptions is harmless and does nothing.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Finds the helper created when this handler was added to
                            // OnGetPassword.
                            if ((tempSinkHelper.m_OnGetPasswordDelegate != null) && (tempSinkHelper.m_OnGetPasswordDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Uses the cookie stored at add time to cancel that helper's
                                // advise.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Count before removal of 1 means this was the only helper left.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    // A later add sees the null connection point and runs Init,
                                    // which makes a new list.
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnNextVolume handlers in m_OnNextVolumeDelegate.
        /// </summary>
        public event IUnZipXEvents_OnNextVolumeEventHandler OnNextVolume
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Same lazy lookup used by every add accessor.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // One advise per handler added.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnNextVolumeDelegate = value;
                    // The helper joins the list only when Advise and the field writes have
                    // succeeded.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Skips the search when nothing has been added.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Skips helpers from other events, whose m_OnNextVolumeDelegate is
                            // null.
                            if ((tempSinkHelper.m_OnNextVolumeDelegate != null) && (tempSinkHelper.m_OnNextVolumeDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Cancels the advise by its cookie.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Only the removal of the very last helper releases the connection
                                // point.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Duplicates of this handler keep their own helpers and stay
                                // advised.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnGetZipFirstDisk handlers in m_OnGetZipFirstDiskDelegate.
        /// </summary>
        public event IUnZipXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Init runs here when this is the first subscription or all earlier ones were
                    // removed.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // The connection point hands back the cookie for this helper.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnGetZipFirstDiskDelegate = value;
                    // Added after the helper is fully set up.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // A null list means there is nothing to remove.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches the first helper holding an equal OnGetZipFirstDisk handler.
                            if ((tempSinkHelper.m_OnGetZipFirstDiskDelegate != null) && (tempSinkHelper.m_OnGetZipFirstDiskDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Cancels only that helper's connection.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Example: three helpers for various events and this remove takes
                                // one; helperCount is 3, so the connection point stays.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Ends the search after the first match.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnGetZipNextDisk handlers in m_OnGetZipNextDiskDelegate.
        /// </summary>
        public event IUnZipXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Shared lazy lookup of the connection point.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // A separate advise for this handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnGetZipNextDiskDelegate = value;
                    // Makes the helper visible to the remove accessors.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // No subscriptions means the remove is ignored.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Only helpers created by the OnGetZipNextDisk add can match.
                            if ((tempSinkHelper.m_OnGetZipNextDiskDelegate != null) && (tempSinkHelper.m_OnGetZipNextDiskDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise by the stored cookie.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Releases the connection point only when no other helper remains.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Stops at the first match.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnGetZipLastDisk handlers in m_OnGetZipLastDiskDelegate.
        /// </summary>
        public event IUnZipXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy lookup, as in every add.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // One advise per handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnGetZipLastDiskDelegate = value;
                    // The helper is listed only after the advise succeeded.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Does nothing if the list was never created or has been cleared.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only the OnGetZipLastDisk field.
                            if ((tempSinkHelper.m_OnGetZipLastDiskDelegate != null) && (tempSinkHelper.m_OnGetZipLastDiskDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Cancels that helper's advise.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // A count of 1 before removal means the list is now empty.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Ends the search after one removal.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnFileExists handlers in m_OnFileExistsDelegate.
        /// </summary>
        public event IUnZipXEvents_OnFileExistsEventHandler OnFileExists
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The connection point is found on first use.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // A separate advise for each handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnFileExistsDelegate = value;
                    // The helper can now be found by a remove on OnFileExists.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // With no list there is nothing to remove.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only the OnFileExists field.
                            if ((tempSinkHelper.m_OnFileExistsDelegate != null) && (tempSinkHelper.m_OnFileExistsDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise by the stored cookie.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Releases everything only after the last helper of any event is
                                // gone.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Only the first matching helper is removed.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnProgress handlers in m_OnProgressDelegate.
        /// </summary>
        public event IUnZipXEvents_OnProgressEventHandler OnProgress
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // The lookup is done once for all events and shared.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // Each OnProgress handler is its own sink, so the source calls every one of
                    // them.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnProgressDelegate = value;
                    // Listed after a successful advise.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Ignores the remove when there are no subscriptions.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only the OnProgress field.
                            if ((tempSinkHelper.m_OnProgressDelegate != null) && (tempSinkHelper.m_OnProgressDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Cancels that sink.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Releases the connection point when the list has just become
                                // empty.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Duplicates stay advised.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnRenameFile handlers in m_OnRenameFileDelegate.
        /// </summary>
        public event IUnZipXEvents_OnRenameFileEventHandler OnRenameFile
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Same lazy lookup.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // One advise per handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnRenameFileDelegate = value;
                    // Listed only after the setup completed.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // A null list means there is nothing to remove.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only the OnRenameFile field.
                            if ((tempSinkHelper.m_OnRenameFileDelegate != null) && (tempSinkHelper.m_OnRenameFileDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Cancels that helper's advise.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Only the removal of the last helper releases the connection
                                // point.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Stops after the first match.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnElapsedTime handlers in m_OnElapsedTimeDelegate.
        /// </summary>
        public event IUnZipXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy lookup of the shared connection point.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // Separate advise per handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnElapsedTimeDelegate = value;
                    // Listed after a successful advise.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Does nothing without a list.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only the OnElapsedTime field.
                            if ((tempSinkHelper.m_OnElapsedTimeDelegate != null) && (tempSinkHelper.m_OnElapsedTimeDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise by cookie.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Releases the connection point when no helpers remain.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // First match only.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnCorruptZipHeader handlers in m_OnCorruptZipHeaderDelegate.
        /// </summary>
        public event IUnZipXEvents_OnCorruptZipHeaderEventHandler OnCorruptZipHeader
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy lookup, as in the other add accessors.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // One advise per handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnCorruptZipHeaderDelegate = value;
                    // Listed after the setup completed.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Without a list the remove is ignored.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only the OnCorruptZipHeader field.
                            if ((tempSinkHelper.m_OnCorruptZipHeaderDelegate != null) && (tempSinkHelper.m_OnCorruptZipHeaderDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Cancels that sink.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Releases the connection point only for the last remaining
                                // helper.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Stops after one removal.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }

        /// <summary>
        /// Stores OnExcludeFile handlers in m_OnExcludeFileDelegate; same add and remove pattern as
        /// all the other events.
        /// </summary>
        public event IUnZipXEvents_OnExcludeFileEventHandler OnExcludeFile
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy lookup of the connection point.
                    if (m_ConnectionPoint == null)
                        Init();
                    IUnZipXEvents_SinkHelper tempSinkHelper = new IUnZipXEvents_SinkHelper();
                    int cookie;
                    // Separate advise for this handler.
                    m_ConnectionPoint.Advise(tempSinkHelper, out cookie);
                    tempSinkHelper.m_dwCookie = cookie;
                    tempSinkHelper.m_OnExcludeFileDelegate = value;
                    // Listed once the helper is fully set up.
                    m_aEventSinkHelpers.Add(tempSinkHelper);
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Does nothing when no handler is subscribed.
                    if (m_aEventSinkHelpers != null)
                    {
                        int helperCount = m_aEventSinkHelpers.Count;
                        for (int index = 0; index < helperCount; index++)
                        {
                            IUnZipXEvents_SinkHelper tempSinkHelper = (IUnZipXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Matches only the OnExcludeFile field.
                            if ((tempSinkHelper.m_OnExcludeFileDelegate != null) && (tempSinkHelper.m_OnExcludeFileDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Cancels that helper's advise.
                                m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                                // Count before removal of 1 means this was the final helper.
                                if (helperCount <= 1)
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Only the first matching helper is removed.
                                break;
                            }
                        }
                    }
                }
                finally { System.Threading.Monitor.Exit(this); }
            }
        }
        #endregion

        #region Fields
        /// <summary>
        /// Set once in the constructor and never cleared; Init uses it each time the connection
        /// point has to be looked up again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Helpers advised on m_ConnectionPoint, in the order they were added. It is null before
        /// the first add and after the last remove, and non-null exactly when m_ConnectionPoint is.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until Init runs and again after the last helper is removed; the add accessors test
        /// this field to decide whether Init is needed.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint = null;
        #endregion
    }
}
