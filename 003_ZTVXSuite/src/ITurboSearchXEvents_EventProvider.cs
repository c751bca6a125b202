/*
 * Connects managed delegates to a COM object's outgoing event interface through the COM
 * connection-point protocol. The constructor stores the source object as a connection-point
 * container. The first add_ call runs Init, which looks up one connection point by a fixed
 * interface identifier and creates an empty list of sink helpers. Every add_ method creates its
 * own sink helper, advises it on that shared connection point, stores the returned cookie and the
 * handler on it, and appends it to the list. Every remove_ method unadvises the first helper
 * holding an equal handler for its event, and releases the connection point once the last helper
 * is gone. All add_ and remove_ methods hold the monitor on this instance, so registrations from
 * different threads run one at a time.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed partial class ITurboSearchXEvents_EventProvider : ITurboSearchXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor and read only by Init. Init may run more than once, because
        /// it runs again after the last handler has been removed.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per successful add_ call, in registration order. It is null before
        /// the first add_ and again after the last remove_, and it is non-null whenever
        /// m_ConnectionPoint is non-null, because Init assigns both and the remove_ methods clear
        /// both together.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// The single connection point shared by every event of this provider; the add_ methods
        /// treat a null value as the signal to run Init first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called only from add_ methods, while the monitor is held and only when m_ConnectionPoint
        /// is null, so it never replaces a connection point that still has sinks advised on it.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            // These sixteen bytes form the identifier of the outgoing event interface; the
            // container uses it to choose which of its connection points to return.
            Guid g = new Guid(new Byte[] { 35, 171, 153, 143, 177, 31, 69, 64, 153, 196, 115, 93, 94, 45, 35, 134 });
            // If this call throws, neither field below is assigned, so m_ConnectionPoint stays
            // null and the next add_ call tries Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);

            m_ConnectionPoint = pCP;
            // A fresh, empty list goes with each fresh connection point. The remove_ methods null
            // both at the same moment, so no helper from an earlier connection is ever carried
            // over.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each call gives h its own sink helper and its own COM connection. Adding the same
        /// delegate twice therefore creates two helpers and two connections, and each later remove_
        /// call undoes only one of them.
        /// </summary>
        public void add_OnNestedTarFile(ITurboSearchXEvents_OnNestedTarFileEventHandler h)
        {
            // Enter on this, paired with Exit in the finally block, keeps Init, Advise and the
            // list update atomic with respect to every other add_ and remove_ call on this
            // instance.
            System.Threading.Monitor.Enter(this);
            try
            {
                // The first subscription to any event, or the first one after all handlers were
                // removed, finds no connection point and runs Init.
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                // Advise hands the helper to the COM source as an event sink and returns a cookie
                // that identifies this one connection.
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie stays on the helper because Unadvise needs it later to disconnect
                // exactly this sink and no other.
                helper.m_dwCookie = cookie;
                helper.m_OnNestedTarFileDelegate = h;
                // If Advise throws, this line is not reached, so the list never holds a helper
                // that was not advised.
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Runs on both success and exception, so a failing Init or Advise never leaves the
                // monitor held.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Scans the helpers in registration order and disconnects only the first whose
        /// NestedTarFile delegate equals h. A handler that was never added, or a call made before
        /// any add_, changes nothing.
        /// </summary>
        public void remove_OnNestedTarFile(ITurboSearchXEvents_OnNestedTarFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null means no handler is registered on any event, either because none was added
                // yet or because the last one was removed, so there is nothing to search.
                if(m_aEventSinkHelpers != null)
                {
                    // cnt is the count before removal. The loop breaks right after its single
                    // RemoveAt, so it never reads the indexes that RemoveAt shifts.
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate Equals compares target and method, so a separately created
                        // delegate for the same method on the same object still matches. Helpers
                        // created for other events hold null here and are skipped.
                        if(helper.m_OnNestedTarFileDelegate != null && helper.m_OnNestedTarFileDelegate.Equals(h) == true)
                        {
                            // The helper is taken out of the list before Unadvise. If Unadvise
                            // throws, the helper is no longer tracked, and the monitor is still
                            // released by the finally block.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise with the stored cookie tells the COM source to stop calling
                            // this helper.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // A cnt of 1 means the helper just removed was the last one across all
                            // events. For example, with two helpers, the first removal sees cnt 2
                            // and keeps the connection point; the second sees cnt 1 and releases
                            // it.
                            if(cnt == 1)
                            {
                                // ReleaseComObject drops the runtime wrapper's reference to the
                                // connection point. Nulling both fields afterwards makes the next
                                // add_ call run Init again.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stopping at the first match makes one remove_ call undo exactly one
                            // add_ call, even when the same handler was added more than once.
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
        /// Follows the same sequence as every add_ method: lazy Init, a new helper, Advise, and
        /// then the cookie and handler stored on the helper before it joins the list.
        /// </summary>
        public void add_OnError(ITurboSearchXEvents_OnErrorEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Checks the connection point rather than the list. Both become non-null together
                // in Init, so either field would show whether Init has run.
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the OnError field of this helper is set. That is how remove_OnError later
                // tells this helper apart from helpers registered for other events.
                helper.m_OnErrorDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one registration of h for OnError. If h was added twice, two calls are needed
        /// before neither copy is called.
        /// </summary>
        public void remove_OnError(ITurboSearchXEvents_OnErrorEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The null check comes first, so Equals is only called on a helper that
                        // actually carries an OnError handler.
                        if(helper.m_OnErrorDelegate != null && helper.m_OnErrorDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The connection point is shared by all events, so it is released here
                            // only when no helper of any kind remains, not when the last OnError
                            // handler goes.
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Registers h for OnActivate on its own connection. The connection point is located on
        /// demand if no other handler currently holds it.
        /// </summary>
        public void add_OnActivate(ITurboSearchXEvents_OnActivateEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                // The cookie's value is chosen by the COM source. The code uses it only as an
                // opaque token passed back to Unadvise.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnActivateDelegate = h;
                // Appending keeps registration order, which is also the order in which the remove_
                // methods search.
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// With two equal OnActivate handlers registered, this removes the earlier one, because the
        /// scan starts at index 0.
        /// </summary>
        public void remove_OnActivate(ITurboSearchXEvents_OnActivateEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnActivateDelegate != null && helper.m_OnActivateDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Runs after the list update and before the possible release below, so
                            // the connection point is still valid when Unadvise uses it.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Subscribes h to OnChangeDir. Apart from the delegate field it sets, it performs the same
        /// steps as every other add_ method.
        /// </summary>
        public void add_OnChangeDir(ITurboSearchXEvents_OnChangeDirEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The helper keeps h itself, so remove_OnChangeDir can compare against it later
                // with Equals.
                helper.m_OnChangeDirDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Disconnects the first helper whose OnChangeDir handler equals h. Any other helpers, of
        /// this event or others, keep their connections.
        /// </summary>
        public void remove_OnChangeDir(ITurboSearchXEvents_OnChangeDirEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnChangeDirDelegate != null && helper.m_OnChangeDirDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // cnt is read before RemoveAt, so 1 here means the list is now empty.
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Adds one OnChangeSearchFile sink. The monitor is held throughout, so a concurrent
        /// remove_ cannot release the connection point between Init and Advise.
        /// </summary>
        public void add_OnChangeSearchFile(ITurboSearchXEvents_OnChangeSearchFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnChangeSearchFileDelegate = h;
                // After this line the list holds one more helper than before. That count is what
                // the remove_ methods compare against 1 to decide on release.
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Looks only at the OnChangeSearchFile field of each helper, so passing a delegate
        /// registered for a different event removes nothing here.
        /// </summary>
        public void remove_OnChangeSearchFile(ITurboSearchXEvents_OnChangeSearchFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnChangeSearchFileDelegate != null && helper.m_OnChangeSearchFileDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // After Unadvise, the COM source is asked to stop calling this helper,
                            // and the helper is also out of the list.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Registers an OnDeactivate handler by advising a new sink helper on the shared connection
        /// point.
        /// </summary>
        public void add_OnDeactivate(ITurboSearchXEvents_OnDeactivateEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Setting the delegate after Advise leaves the helper's other event fields null,
                // so it matches only in remove_OnDeactivate.
                helper.m_OnDeactivateDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one OnDeactivate handler. Nothing happens if m_aEventSinkHelpers is null or
        /// no helper holds an equal delegate.
        /// </summary>
        public void remove_OnDeactivate(ITurboSearchXEvents_OnDeactivateEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnDeactivateDelegate != null && helper.m_OnDeactivateDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // When other helpers remain, the connection point and list stay in
                            // place for them.
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Subscribes h to OnExcludeFile. Every call adds a new connection, even when an equal
        /// delegate is already registered.
        /// </summary>
        public void add_OnExcludeFile(ITurboSearchXEvents_OnExcludeFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnExcludeFileDelegate = h;
                // The helper joins the shared list, which holds sinks for every event of this
                // provider.
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Finds the earliest OnExcludeFile helper whose delegate equals h and tears down its
        /// connection.
        /// </summary>
        public void remove_OnExcludeFile(ITurboSearchXEvents_OnExcludeFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnExcludeFileDelegate != null && helper.m_OnExcludeFileDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                // After this release, m_ConnectionPoint must not be used until
                                // Init runs again, which is why it is set to null right away.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Advises a new sink carrying h in its OnGetZipFirstDisk field and records it for later
        /// removal.
        /// </summary>
        public void add_OnGetZipFirstDisk(ITurboSearchXEvents_OnGetZipFirstDiskEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Each helper carries exactly one handler in the shown add_ code, which keeps
                // removals one-to-one.
                helper.m_OnGetZipFirstDiskDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Disconnects one OnGetZipFirstDisk registration. The null checks let this be called in
        /// any state without throwing.
        /// </summary>
        public void remove_OnGetZipFirstDisk(ITurboSearchXEvents_OnGetZipFirstDiskEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnGetZipFirstDiskDelegate != null && helper.m_OnGetZipFirstDiskDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // Nulling the list as well ensures that a remove_ call made before
                                // the next add_ returns immediately.
                                m_aEventSinkHelpers = null;
                            }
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
        /// Registers h for OnGetZipNextDisk with the same lazy Init, Advise and append sequence
        /// used by the other add_ methods.
        /// </summary>
        public void add_OnGetZipNextDisk(ITurboSearchXEvents_OnGetZipNextDiskEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                // The sink is advised before it is appended to the list. Both steps run under the
                // monitor, so no remove_ call can observe the helper half-registered.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnGetZipNextDiskDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OnGetZipNextDisk helper equal to h, unadvising it with the cookie
        /// saved when it was added.
        /// </summary>
        public void remove_OnGetZipNextDisk(ITurboSearchXEvents_OnGetZipNextDiskEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Equal delegates with different invocation lists do not match, so
                        // removing a single method does not detach a combined delegate that was
                        // added as a whole.
                        if(helper.m_OnGetZipNextDiskDelegate != null && helper.m_OnGetZipNextDiskDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Subscribes h to OnGetZipLastDisk on a connection of its own.
        /// </summary>
        public void add_OnGetZipLastDisk(ITurboSearchXEvents_OnGetZipLastDiskEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only this event's field is filled in; the helper's other delegate fields stay
                // null.
                helper.m_OnGetZipLastDiskDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnGetZipLastDisk registration, releasing the shared connection point if it
        /// was the very last helper.
        /// </summary>
        public void remove_OnGetZipLastDisk(ITurboSearchXEvents_OnGetZipLastDiskEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnGetZipLastDiskDelegate != null && helper.m_OnGetZipLastDiskDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // The cookie identifies the connection made in add_OnGetZipLastDisk
                            // for this same helper.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Registers h for OnMatch. Init runs first if no connection point is held.
        /// </summary>
        public void add_OnMatch(ITurboSearchXEvents_OnMatchEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // remove_OnMatch later compares h with Equals against this stored reference.
                helper.m_OnMatchDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The scan is linear in the total number of helpers across all events, since they share
        /// one list.
        /// </summary>
        public void remove_OnMatch(ITurboSearchXEvents_OnMatchEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper registered for OnMatchInFile is not matched here, because its
                        // OnMatch field is null.
                        if(helper.m_OnMatchDelegate != null && helper.m_OnMatchDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Adds an OnMatchInFile sink, separate from any OnMatch sink, with its own cookie.
        /// </summary>
        public void add_OnMatchInFile(ITurboSearchXEvents_OnMatchInFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Stores h in the OnMatchInFile slot, the field remove_OnMatchInFile inspects.
                helper.m_OnMatchInFileDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters the first equal OnMatchInFile handler. A handler that is not found leaves
        /// every connection untouched.
        /// </summary>
        public void remove_OnMatchInFile(ITurboSearchXEvents_OnMatchInFileEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnMatchInFileDelegate != null && helper.m_OnMatchInFileDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                // Release happens inside the lock, so no add_ call can advise on
                                // the connection point while it is being released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Subscribes h to OnSearchBegin through a dedicated advised helper.
        /// </summary>
        public void add_OnSearchBegin(ITurboSearchXEvents_OnSearchBeginEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnSearchBeginDelegate = h;
                // Appended under the lock, so concurrent add_ calls cannot lose entries from this
                // shared ArrayList.
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnSearchBegin registration and, if it was the last helper of any kind, drops
        /// the connection point.
        /// </summary>
        public void remove_OnSearchBegin(ITurboSearchXEvents_OnSearchBeginEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnSearchBeginDelegate != null && helper.m_OnSearchBeginDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // The helper was already removed from the list, so this connection is
                            // no longer tracked even if Unadvise fails.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Registers h for OnSearchEnd, creating the connection point first if it is absent.
        /// </summary>
        public void add_OnSearchEnd(ITurboSearchXEvents_OnSearchEndEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler field is set under the same lock as the Advise call.
                helper.m_OnSearchEndDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Disconnects the earliest OnSearchEnd helper whose delegate equals h.
        /// </summary>
        public void remove_OnSearchEnd(ITurboSearchXEvents_OnSearchEndEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnSearchEndDelegate != null && helper.m_OnSearchEndDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: if an OnSearchBegin helper and this OnSearchEnd helper are
                            // the only two, cnt is 2 and the connection point survives for
                            // OnSearchBegin.
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Subscribes h to OnFinish via a new advised sink helper.
        /// </summary>
        public void add_OnFinish(ITurboSearchXEvents_OnFinishEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Stored so that remove_OnFinish can find this helper by handler equality.
                helper.m_OnFinishDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnFinish handler. Repeated calls remove further equal registrations one at a
        /// time.
        /// </summary>
        public void remove_OnFinish(ITurboSearchXEvents_OnFinishEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnFinishDelegate != null && helper.m_OnFinishDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Reaching 1 means no sink for any event remains, so the whole
                            // connection is torn down.
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Registers h for OnGetPassword. Its handling is identical to that of the other add_
        /// methods.
        /// </summary>
        public void add_OnGetPassword(ITurboSearchXEvents_OnGetPasswordEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The helper keeps this delegate for the lifetime of its connection.
                helper.m_OnGetPasswordDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Finds and unadvises the first OnGetPassword helper whose delegate equals h.
        /// </summary>
        public void remove_OnGetPassword(ITurboSearchXEvents_OnGetPasswordEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnGetPasswordDelegate != null && helper.m_OnGetPasswordDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // Afterwards, both fields are null again, the same state as before
                                // the first add_ call.
                                m_aEventSinkHelpers = null;
                            }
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
        /// Adds an OnNextVolume sink with its own cookie on the shared connection point.
        /// </summary>
        public void add_OnNextVolume(ITurboSearchXEvents_OnNextVolumeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the OnNextVolume slot is set on this helper.
                helper.m_OnNextVolumeDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one OnNextVolume handler. Nothing happens when no equal handler is found.
        /// </summary>
        public void remove_OnNextVolume(ITurboSearchXEvents_OnNextVolumeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnNextVolumeDelegate != null && helper.m_OnNextVolumeDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // The same cookie returned by Advise in add_OnNextVolume is passed
                            // back here.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Subscribes h to OnProgress. Each subscription costs one Advise call and one list entry.
        /// </summary>
        public void add_OnProgress(ITurboSearchXEvents_OnProgressEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // remove_OnProgress matches on this field.
                helper.m_OnProgressDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OnProgress helper whose delegate equals h and, when it was the last
        /// helper overall, releases the connection point.
        /// </summary>
        public void remove_OnProgress(ITurboSearchXEvents_OnProgressEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnProgressDelegate != null && helper.m_OnProgressDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Disconnects only this sink; the connections of other helpers stay
                            // active.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Registers h for OnElapsedTime with its own advised helper.
        /// </summary>
        public void add_OnElapsedTime(ITurboSearchXEvents_OnElapsedTimeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_ConnectionPoint == null)
                    Init();
                ITurboSearchXEvents_SinkHelper helper = new ITurboSearchXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Stored for later equality matching in remove_OnElapsedTime.
                helper.m_OnElapsedTimeDelegate = h;
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregisters one OnElapsedTime handler under the monitor.
        /// </summary>
        public void remove_OnElapsedTime(ITurboSearchXEvents_OnElapsedTimeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if(m_aEventSinkHelpers != null)
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    for(int i = 0; i < cnt; i++)
                    {
                        ITurboSearchXEvents_SinkHelper helper = (ITurboSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if(helper.m_OnElapsedTimeDelegate != null && helper.m_OnElapsedTimeDelegate.Equals(h) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if(cnt == 1)
                            {
                                // The final release clears both fields, so a later add_ call
                                // starts over through Init.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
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
        /// Only stores the source; no connection is made until the first add_ call. The cast throws
        /// InvalidCastException if pcont cannot be cast to IConnectionPointContainer.
        /// </summary>
        public ITurboSearchXEvents_EventProvider(object pcont)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)pcont;
        }

        /// <summary>
        /// Calls ReleaseEventSinks first, then GC.SuppressFinalize(this), which tells the runtime
        /// not to run a finalizer for this instance.
        /// </summary>
        public void Dispose()
        {
            ReleaseEventSinks();
            GC.SuppressFinalize(this);
        }
    }
}
