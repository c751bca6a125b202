/*
 * Connects .NET event handlers to a COM connection point, giving one add_/remove_ pair for each
 * ITarXEvents event. An add_ method finds the connection point on the wrapped container the first
 * time it is needed (Init). It then creates an ITarXEvents_SinkHelper, Advises it, and records the
 * returned cookie and the handler on that helper. A remove_ method finds the first helper whose
 * field for that event equals the handler and Unadvises it by cookie. When the last helper of any
 * kind goes, it releases the connection point and resets the shared state. All event kinds share
 * one helper list and one connection point, and every add_ and remove_ locks on this instance;
 * Dispose calls Finalize and then suppresses finalization.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System.Collections;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    internal sealed partial class ITarXEvents_EventProvider : ITarXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// The COM object passed to the constructor. It is only queried in Init for the connection
        /// point, and this class never reassigns or releases it.
        /// </summary>
        System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one ITarXEvents_SinkHelper for each successful add, across all event kinds; each
        /// add_ method sets exactly one handler field on its helper, plus the cookie. It is null
        /// before the first add and again after the last helper is removed; every remove_ method
        /// tests for that null and returns early.
        /// </summary>
        System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last remove. The add_ methods treat null as
        /// the signal to call Init, and the remove_ methods call Unadvise and ReleaseComObject on
        /// it.
        /// </summary>
        System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Only casts and stores the argument; no connection work happens until the first handler
        /// is added. An object that does not support IConnectionPointContainer makes the cast throw
        /// InvalidCastException. A null argument is stored as null and fails only later, when Init
        /// calls FindConnectionPoint on it.
        /// </summary>
        public ITarXEvents_EventProvider(object connectionPointContainer)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainer;
        }

        /// <summary>
        /// Runs under the caller's lock, and only when m_ConnectionPoint is null. It looks up the
        /// connection point for the event interface and starts an empty helper list. If
        /// FindConnectionPoint throws, neither field has been assigned yet, so both stay null and
        /// the next add_ call tries Init again.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // The 16 bytes form the interface identifier passed to FindConnectionPoint. It has to
            // match an outgoing interface the container exposes, otherwise the lookup fails and no
            // handler can be attached.
            System.Guid eventsGuid = new System.Guid(new byte[] { 150, 154, 232, 171, 73, 246, 243, 69, 134, 168, 128, 217, 186, 25, 43, 159 });
            // The result goes into a local first and reaches the field only after the call
            // returns, so a failed lookup leaves m_ConnectionPoint null.
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;

            // A fresh list is made each time the connection point is found again, so helpers from
            // an earlier torn-down cycle are never carried into the new one.
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Every add_ method follows the same steps: lock, call Init if needed, create a new
        /// helper, Advise it for a cookie, store the cookie and handler, and append the helper to
        /// the shared list. Each call opens a separate COM connection, even for a handler already
        /// added. Adding the same delegate twice therefore gives two helpers, two cookies and two
        /// deliveries of each event.
        /// </summary>
        public void add_OnNonWriteableArchive(ITarXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            // Every add_ and remove_ method locks on this same instance, so Init, Advise, Unadvise
            // and list changes from different threads never interleave.
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    // Runs only for the first handler of any kind, or the first one after a full
                    // teardown. Once m_ConnectionPoint is set, later adds reuse it.
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Advise registers the helper as a sink on the connection point and returns a
                // cookie naming this one connection. If Advise throws, the finally block still
                // releases the lock and the helper is never added to the list.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                // The cookie stays on the helper because the matching remove_ method needs it to
                // Unadvise exactly this connection and no other.
                sinkHelper.m_dwCookie = dwCookie;

                // Only this event's delegate field is set. The remove_OnNonWriteableArchive search
                // matches on this field alone, so helpers created by other add_ methods are
                // skipped by it.
                sinkHelper.m_OnNonWriteableArchiveDelegate = handler;

                // The helper is appended only after Advise succeeded, so every entry in the list
                // carries a cookie returned by Advise.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                // Exit sits in finally so the lock is released even when Init or Advise throws.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Finds the first helper whose OnNonWriteableArchive delegate equals the handler, removes
        /// it from the list and Unadvises its cookie. If it was the only helper of any kind, the
        /// method also releases the connection point and nulls both fields. A handler that was
        /// never added matches nothing and the call changes nothing, and a null handler behaves the
        /// same way.
        /// </summary>
        public void remove_OnNonWriteableArchive(ITarXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null means no handler of any kind is attached, either before the first add or
                // after a full teardown, so there is nothing to search.
                if (m_aEventSinkHelpers != null)
                {
                    // a_Count is taken before any removal. The loop breaks right after RemoveAt,
                    // so this stale bound is never used against the shortened list.
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The null check skips helpers made by other add_ methods, whose field for
                        // this event is unset. Delegate.Equals compares target and method, so a
                        // separately created delegate for the same method on the same object still
                        // matches.
                        if ((null != EvSink.m_OnNonWriteableArchiveDelegate) && (EvSink.m_OnNonWriteableArchiveDelegate.Equals(handler)))
                        {
                            // The helper leaves the list before Unadvise runs. If Unadvise throws,
                            // the helper is already gone from the list and the finally block still
                            // releases the lock.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Ends only the connection identified by this helper's cookie; every
                            // other advised helper keeps receiving calls from the source.
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // a_Count counts helpers of every event kind, so teardown happens only
                            // when this was the very last one. Example: with one OnBegin and one
                            // OnEnd handler attached, removing OnBegin sees a_Count 2 and keeps
                            // the connection point. Removing OnEnd afterwards sees a_Count 1 and
                            // tears down.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                // A null field makes the next add_ call run Init again, which
                                // finds the connection point anew.
                                m_ConnectionPoint = null;
                                // The list is already empty at this point. Nulling it lets every
                                // remove_ method return at its null check until a new add creates
                                // a fresh list.
                                m_aEventSinkHelpers = null;
                            }
                            // Stops at the first match. If the same handler was added twice, one
                            // remove detaches only the helper at the lower index, and the other
                            // keeps delivering events.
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
        /// Same steps as add_OnNonWriteableArchive, but the handler goes into m_OnProgressDelegate.
        /// Example: if an OnNonWriteableArchive handler is already attached, m_ConnectionPoint is
        /// non-null and Init is skipped. The new helper becomes the second list entry, with its own
        /// cookie.
        /// </summary>
        public void add_OnProgress(ITarXEvents_OnProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Each Advise is a separate connection on the one shared connection point, so the
                // source calls one sink per attached handler rather than one per event kind.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnProgressDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on m_OnProgressDelegate.
        /// Example: with helpers [OnBegin, OnProgress A, OnProgress B], removing B skips index 0
        /// (field null) and checks index 1 (not equal). It removes index 2 and keeps the connection
        /// point, because a_Count was 3.
        /// </summary>
        public void remove_OnProgress(ITarXEvents_OnProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnProgressDelegate) && (EvSink.m_OnProgressDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Example: with a single OnProgress handler and nothing else attached,
                            // a_Count is 1. After Unadvise the connection point's runtime wrapper
                            // is released, and the next add of any kind starts over with Init.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnBeginDelegate. If
        /// Init throws because the container has no matching connection point, the exception
        /// reaches the caller, m_ConnectionPoint stays null and no helper is created.
        /// </summary>
        public void add_OnBegin(ITarXEvents_OnBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // This call needs a non-null m_ConnectionPoint. The Init check above provides it
                // whenever execution reaches this line.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnBeginDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on m_OnBeginDelegate.
        /// Removing a handler that was attached only to OnEnd finds nothing here, because those
        /// helpers leave m_OnBeginDelegate unset.
        /// </summary>
        public void remove_OnBegin(ITarXEvents_OnBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnBeginDelegate) && (EvSink.m_OnBeginDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Teardown depends on the total helper count, not the OnBegin count.
                            // Removing the only OnBegin handler while an OnProgress handler
                            // remains keeps the connection point alive.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnDeleteFileDelegate.
        /// A null handler is still advised and listed, but no remove_ call can match it because
        /// every search skips helpers whose field is null.
        /// </summary>
        public void add_OnDeleteFile(ITarXEvents_OnDeleteFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // The cookie written here is the only link between this helper and its COM
                // connection; remove_OnDeleteFile passes it back to Unadvise.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnDeleteFileDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnDeleteFileDelegate. Only one helper is removed per call, whatever the number of
        /// equal handlers attached.
        /// </summary>
        public void remove_OnDeleteFile(ITarXEvents_OnDeleteFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only helpers created by add_OnDeleteFile have this field set, so they
                        // are the only candidates for a match.
                        if ((null != EvSink.m_OnDeleteFileDelegate) && (EvSink.m_OnDeleteFileDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnEndDelegate. Because
        /// the lock is held across Init, two threads adding their first handlers at once still
        /// produce a single Init call.
        /// </summary>
        public void add_OnEnd(ITarXEvents_OnEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Another helper's cookie is never reused here; each Advise call returns the
                // cookie this helper will later pass to Unadvise.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnEndDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on m_OnEndDelegate. If
        /// the list holds [OnEnd A] only, removing A gives a_Count 1, so after Unadvise both fields
        /// become null.
        /// </summary>
        public void remove_OnEnd(ITarXEvents_OnEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnEndDelegate) && (EvSink.m_OnEndDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // When this branch runs, the helper has already been removed, so the
                            // list it nulls is empty.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnErrorDelegate. The
        /// helper joins the same list as every other event kind, and list order is the order of
        /// successful adds.
        /// </summary>
        public void add_OnError(ITarXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // If Advise fails here, m_ConnectionPoint stays set from Init while the list stays
                // unchanged. A later add reuses that connection point without calling Init again.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnErrorDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on m_OnErrorDelegate.
        /// The scan is linear over all helpers of every kind, so its cost grows with the total
        /// number attached.
        /// </summary>
        public void remove_OnError(ITarXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper from another event kind has this field unset, so the null check
                        // rejects it before Equals is called.
                        if ((null != EvSink.m_OnErrorDelegate) && (EvSink.m_OnErrorDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnRecurseDirDelegate.
        /// Attaching one delegate to both OnRecurseDir and OnRead creates two helpers, each advised
        /// separately.
        /// </summary>
        public void add_OnRecurseDir(ITarXEvents_OnRecurseDirEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // The new helper begins receiving calls from the source as soon as Advise returns,
                // before it is appended to the list.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnRecurseDirDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnRecurseDirDelegate. Removing it never affects helpers created for other events, even
        /// ones holding a handler for the same target.
        /// </summary>
        public void remove_OnRecurseDir(ITarXEvents_OnRecurseDirEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnRecurseDirDelegate) && (EvSink.m_OnRecurseDirDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Example: with helpers [OnRecurseDir A, OnError B], removing A sees
                            // a_Count 2 and leaves the connection point and list in place. Only
                            // B's later removal triggers teardown.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnReadDelegate. After
        /// a full teardown, this add calls Init again and starts a fresh list before advising.
        /// </summary>
        public void add_OnRead(ITarXEvents_OnReadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Advise runs on whichever connection point is current, which may be one found
                // again after an earlier teardown.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnReadDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on m_OnReadDelegate.
        /// When the list is null, the method only takes and releases the lock.
        /// </summary>
        public void remove_OnRead(ITarXEvents_OnReadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnReadDelegate) && (EvSink.m_OnReadDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Releasing here drops this object's reference to the connection point
                            // wrapper, so Unadvise has to run first while the reference is still
                            // usable.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnRenameFileDelegate.
        /// The container itself is never changed; only the connection point and list are created on
        /// demand.
        /// </summary>
        public void add_OnRenameFile(ITarXEvents_OnRenameFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Each successful Advise adds one live connection that stays until the matching
                // remove_ call Unadvises its cookie.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnRenameFileDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnRenameFileDelegate. Example: with two equal handlers at indexes 0 and 3, one call
        /// removes index 0, and a second call finds the other one at index 2 after the shift.
        /// </summary>
        public void remove_OnRenameFile(ITarXEvents_OnRenameFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Equality is value-based, so a delegate rebuilt from the same method and
                        // target as the one originally added still finds its helper.
                        if ((null != EvSink.m_OnRenameFileDelegate) && (EvSink.m_OnRenameFileDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in
        /// m_OnRenameDupeFileDelegate. Its helper is distinct from any made by add_OnRenameFile,
        /// even for the same target object.
        /// </summary>
        public void add_OnRenameDupeFile(ITarXEvents_OnRenameDupeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // A failure here propagates out after the lock is released, and the list keeps
                // only helpers that were advised successfully.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnRenameDupeFileDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnRenameDupeFileDelegate. It cannot remove helpers added through add_OnRenameFile,
        /// because those set a different field.
        /// </summary>
        public void remove_OnRenameDupeFile(ITarXEvents_OnRenameDupeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnRenameDupeFileDelegate) && (EvSink.m_OnRenameDupeFileDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Example: with only one helper of any kind attached, here an
                            // OnRenameDupeFile handler, removing it makes a_Count 1. The release,
                            // the nulling of both fields and the break all run in that same call.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in
        /// m_OnTmpFileMoveBeginDelegate. Adding it and an OnTmpFileMoveEnd handler gives two
        /// helpers, and both must be removed before teardown.
        /// </summary>
        public void add_OnTmpFileMoveBegin(ITarXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Every add_ method needs m_ConnectionPoint and m_aEventSinkHelpers to be set
                // together. Init assigns both on success, so both are ready on this path.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnTmpFileMoveBeginDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnTmpFileMoveBeginDelegate. Calling it twice for a handler added once detaches on the
        /// first call and does nothing on the second.
        /// </summary>
        public void remove_OnTmpFileMoveBegin(ITarXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnTmpFileMoveBeginDelegate) && (EvSink.m_OnTmpFileMoveBeginDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // After this teardown, a later remove_ of any kind finds a null list
                            // and returns without touching the released connection point.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in
        /// m_OnTmpFileMoveEndDelegate. Its helper lands at the end of the shared list, after all
        /// earlier additions of any kind.
        /// </summary>
        public void add_OnTmpFileMoveEnd(ITarXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // The cookie returned here is specific to this Advise call, even when another
                // helper holds an equal handler.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnTmpFileMoveEndDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnTmpFileMoveEndDelegate. Removing a helper leaves later list entries shifted down one
        /// index, but their cookies do not change.
        /// </summary>
        public void remove_OnTmpFileMoveEnd(ITarXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnTmpFileMoveEndDelegate) && (EvSink.m_OnTmpFileMoveEndDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Example: with helpers [OnTmpFileMoveBegin X, OnTmpFileMoveEnd Y],
                            // removing Y sees a_Count 2 and keeps everything for X. Removing X
                            // later sees a_Count 1 and tears down.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in
        /// m_OnTmpFileProgressDelegate. Each handler attached here costs one more connection on the
        /// source side.
        /// </summary>
        public void add_OnTmpFileProgress(ITarXEvents_OnTmpFileProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // The sink passed to Advise is the helper itself; the handler field set below is
                // the one bound to OnTmpFileProgress.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnTmpFileProgressDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnTmpFileProgressDelegate. Unadvise uses the matched helper's own cookie, not the loop
        /// index.
        /// </summary>
        public void remove_OnTmpFileProgress(ITarXEvents_OnTmpFileProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnTmpFileProgressDelegate) && (EvSink.m_OnTmpFileProgressDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Teardown occurs only for the single remaining helper; two
                            // OnTmpFileProgress handlers need two removes before the connection
                            // point is released.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnActivateDelegate.
        /// The lock spans the whole add, so a concurrent remove_ cannot tear down between Init and
        /// Advise.
        /// </summary>
        public void add_OnActivate(ITarXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // The Init check earlier in this same locked block leaves m_ConnectionPoint set
                // whenever execution gets this far.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnActivateDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on m_OnActivateDelegate.
        /// A handler attached through add_OnDeactivate is never removed by this method.
        /// </summary>
        public void remove_OnActivate(ITarXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnActivateDelegate) && (EvSink.m_OnActivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Example: with helpers [OnActivate A] only, a_Count is 1. After
                            // Unadvise(A's cookie), the connection point is released and the next
                            // add_ must call Init.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnDeactivateDelegate.
        /// The helper stays advised until remove_OnDeactivate is called with an equal delegate.
        /// </summary>
        public void add_OnDeactivate(ITarXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Advise must come before the cookie assignment below, since the cookie exists
                // only once Advise returns.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnDeactivateDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnDeactivateDelegate. The lock makes the search, removal and optional teardown one
        /// step with respect to other add_ and remove_ calls.
        /// </summary>
        public void remove_OnDeactivate(ITarXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnDeactivateDelegate) && (EvSink.m_OnDeactivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Teardown also nulls the list, so the list and connection point go
                            // back to the state before the first add.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnElapsedTimeDelegate.
        /// Adding before any other handler triggers Init here.
        /// </summary>
        public void add_OnElapsedTime(ITarXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // Advise registers this helper as a separate sink from any other registration of
                // the same handler.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnElapsedTimeDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnElapsedTimeDelegate. Example: with helpers [OnElapsedTime A, OnElapsedTime A], one
        /// call removes index 0 and the second A keeps firing until a second remove.
        /// </summary>
        public void remove_OnElapsedTime(ITarXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnElapsedTimeDelegate) && (EvSink.m_OnElapsedTimeDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // With a_Count 1, the list held only this helper, so nulling it loses
                            // no other registrations.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnReplaceFileDelegate.
        /// Its helper shares the connection point with every other event's helpers.
        /// </summary>
        public void add_OnReplaceFile(ITarXEvents_OnReplaceFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // After this call succeeds, the connection point holds one more advised sink than
                // before.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnReplaceFileDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnReplaceFileDelegate. If no helper matches, the loop runs to a_Count and nothing
        /// changes.
        /// </summary>
        public void remove_OnReplaceFile(ITarXEvents_OnReplaceFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnReplaceFileDelegate) && (EvSink.m_OnReplaceFileDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Example: with helpers [OnReplaceFile R, OnFileScanStatus S],
                            // removing R sees a_Count 2, so the connection point remains for S.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in
        /// m_OnFileScanStatusDelegate. The helper is added to the list only after its cookie and
        /// delegate have been set.
        /// </summary>
        public void add_OnFileScanStatus(ITarXEvents_OnFileScanStatusEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // A cookie returned here is later the only argument Unadvise needs to end this
                // connection.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnFileScanStatusDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnFileScanStatusDelegate. A handler attached through any other add_ method is skipped
        /// by the null check.
        /// </summary>
        public void remove_OnFileScanStatus(ITarXEvents_OnFileScanStatusEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnFileScanStatusDelegate) && (EvSink.m_OnFileScanStatusDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // The teardown test uses the count taken before removal; a value of 1
                            // means the list is now empty.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Same steps as add_OnNonWriteableArchive, storing the handler in m_OnExcludeFileDelegate.
        /// Like every add_ method, it leaves one new helper per successful call.
        /// </summary>
        public void add_OnExcludeFile(ITarXEvents_OnExcludeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // The listeners need to be sinked if this is the first delegate attached to this event

                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                ITarXEvents_SinkHelper sinkHelper = new ITarXEvents_SinkHelper();

                int dwCookie = 0;
                // The lock is still held during this COM call, so other add_ and remove_ calls
                // wait until it returns.
                m_ConnectionPoint.Advise(sinkHelper, out dwCookie);

                sinkHelper.m_dwCookie = dwCookie;

                sinkHelper.m_OnExcludeFileDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search-and-detach as remove_OnNonWriteableArchive, matched on
        /// m_OnExcludeFileDelegate. The outcome for a given handler does not depend on how many
        /// helpers other events have.
        /// </summary>
        public void remove_OnExcludeFile(ITarXEvents_OnExcludeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int a_Count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < a_Count; i++)
                    {
                        ITarXEvents_SinkHelper EvSink = (ITarXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if ((null != EvSink.m_OnExcludeFileDelegate) && (EvSink.m_OnExcludeFileDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(EvSink.m_dwCookie);
                            // Example: if OnExcludeFile E is the last helper attached, a_Count is
                            // 1. E is Unadvised, the connection point is released and the next add
                            // of any kind calls Init.
                            if (a_Count == 1)
                            {
                                //  If this is the last helper we are tearing down,

                                //  cleanup the support for this event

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
        /// Calls this class's Finalize method so its cleanup runs now, then tells the runtime not
        /// to finalize this instance later. Unlike the add_ and remove_ methods, Dispose takes no
        /// lock.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            // GC.SuppressFinalize only removes this object from finalization, so the Finalize call
            // above is what performs the cleanup.
            System.GC.SuppressFinalize(this);
        }
    } // end ITarXEvents_EventProvider class
}
