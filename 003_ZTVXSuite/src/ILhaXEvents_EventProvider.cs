/*
 * Connects .NET event handlers to a COM object's outgoing event interface using the COM
 * connection-point protocol. The constructor stores the object as an IConnectionPointContainer.
 * The first add_ call for any event looks up one connection point by a fixed interface id and
 * creates the list of sink helpers. Each add_ method advises a fresh ILhaXEvents_SinkHelper that
 * carries the handler in one delegate field, plus the cookie Advise returned. Each remove_ method
 * finds the first helper whose field for that event equals the handler, unadvises it, and releases
 * the connection point once no helper is left. Every add and remove runs under a lock on this
 * instance, since the connection point and the helper list are shared by all events.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    #region Event Provider
    internal sealed partial class ILhaXEvents_EventProvider : ILhaXEvents_Event, IDisposable
    {
        /// <summary>
        /// The COM object passed to the constructor, seen as a connection-point container. Nothing
        /// here clears it, so Init can run again against the same container after the connection
        /// point has been released.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one ILhaXEvents_SinkHelper per successful add_ call, across all event kinds, in
        /// the order they were added. It is null before the first add_ and again after the last
        /// helper is removed, which is why the remove_ methods test it for null before scanning.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point shared by every event, fetched lazily. Null means no subscription is
        /// active, and each add_ method treats null as the signal to call Init. It is released
        /// through Marshal.ReleaseComObject when the helper list would become empty.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Called only from the add_ methods, under the instance lock, when m_ConnectionPoint is
        /// null. It asks the container for the connection point of one outgoing interface, then
        /// starts an empty helper list. Any earlier list was already set to null by the remove_
        /// path that released the previous connection point.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // Fixed id of the outgoing event interface requested from the container. It is a local
            // variable because FindConnectionPoint takes the id by reference.
            System.Guid tmp = new System.Guid(new byte[]{0x00, 0xA4, 0xB9, 0x41, 0xB4, 0x29, 0xF6, 0x49, 0xAE, 0x72, 0xDD, 0x5F, 0xD3, 0x25, 0x9A, 0x07});
            // If the container has no connection point for this id, the failing HRESULT surfaces
            // as an exception before the assignment below. m_ConnectionPoint then stays null, so
            // the next add_ call runs Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmp, out pCP);
            // Assigned only after a successful lookup, so the field is either null or a usable
            // connection point, never half set.
            m_ConnectionPoint = pCP;
            // The list is created after the lookup. On a first call where the lookup throws, the
            // list therefore stays null and remove_ calls keep returning early.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a handler for OnBegin. Every call performs its own Advise and gets its own
        /// cookie, even for a handler that is already subscribed. Adding the same handler twice
        /// therefore creates two helpers and two COM connections, and two remove_OnBegin calls are
        /// needed to drop both.
        /// </summary>
        public void add_OnBegin(ILhaXEvents_OnBeginEventHandler handler)
        {
            // The lock is taken before m_ConnectionPoint is checked. This stops two threads from
            // both seeing null, both running Init, and overwriting each other's connection point
            // and list.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Null covers two cases: no handler was ever added, or the last one was removed.
                // Both rebuild the connection point and start an empty list.
                if (m_ConnectionPoint == null)
                    Init();
                
                // One helper per handler, not one shared helper, so each subscription can be
                // unadvised on its own by its cookie.
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                // Advise registers the helper as a sink on the COM object and returns a cookie for
                // that one connection. If Advise throws, the helper is never added to the list,
                // and the finally block still releases the lock.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is the only key Unadvise accepts, so it is kept on the helper for the
                // matching remove_ call.
                sinkHelper.m_dwCookie = cookie;
                // This method sets only the OnBegin field of the helper. The remove_ scans for
                // other events skip this helper through their null checks on their own fields.
                sinkHelper.m_OnBeginDelegate = handler;
                // Appended at the end. Since remove_ scans from index 0, the earliest of several
                // equal subscriptions is the one removed first.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                // Exit sits in finally to pair with Enter, so an exception from Init or Advise
                // does not leave the instance locked.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one OnBegin handler. A handler that was never added, or a call made while
        /// the list is null, changes nothing and raises no error.
        /// </summary>
        public void remove_OnBegin(ILhaXEvents_OnBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means nothing is subscribed, either before the first add_ or after
                // the last removal. The scan is skipped so the null list is never touched.
                if (m_aEventSinkHelpers != null)
                {
                    // The count is taken before any removal, so the test against 1 below asks
                    // whether the list held exactly one helper and will now be empty. It counts
                    // helpers of every event kind, not only OnBegin ones.
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate Equals is true when target and method match, and for multicast
                        // delegates when their invocation lists match. A delegate built separately
                        // from the same method and object therefore still matches. The null check
                        // skips helpers that belong to other events and keeps Equals off a null
                        // reference.
                        if (sinkHelper.m_OnBeginDelegate != null && sinkHelper.m_OnBeginDelegate.Equals(handler))
                        {
                            // The entry is removed by index and the loop breaks right after. The
                            // index shift that RemoveAt causes for later entries never matters,
                            // and the loop bound taken from the old count is never reached past
                            // the end.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise with the stored cookie stops the COM object from calling
                            // this helper. The helper has already left the list, so if Unadvise
                            // throws it is no longer tracked, while finally still releases the
                            // lock.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Worked case: the list holds an OnBegin helper and an OnEnd helper,
                            // so the count is 2. Removing the OnBegin handler leaves one helper
                            // and keeps the connection point. Teardown runs only when the count
                            // before removal is 1.
                            if (numEventSinkHelpers == 1)
                            {
                                // Drops this side's reference to the COM connection point. The
                                // field is nulled right away because a released wrapper can no
                                // longer be used to reach the COM object.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                // Setting this to null is what makes the next add_ call run Init
                                // again.
                                m_ConnectionPoint = null;
                                // The list is discarded rather than left empty, matching the null
                                // check at the top of every remove_ method. Init creates a new
                                // list.
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first matching helper is removed per call, so duplicate
                            // subscriptions need repeated remove_ calls.
                            break;
                        }
                    }
                }
            }
            finally
            {
                // Released in finally so an exception from Unadvise or ReleaseComObject still
                // unlocks the instance.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_OnBegin, with the handler stored in the OnDeleteFile field of a new
        /// helper. Helpers of all event kinds share one list and one connection point, so the first
        /// add of any event initializes both.
        /// </summary>
        public void add_OnDeleteFile(ILhaXEvents_OnDeleteFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // If an OnBegin handler or any other event is already subscribed, this check is
                // false and the existing connection point is reused.
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                // Each Advise on the shared connection point yields a separate cookie, so several
                // helpers can be connected at once and each can be disconnected alone.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnDeleteFileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: the list is [OnBegin A, OnDeleteFile B, OnDeleteFile B]. remove_OnDeleteFile(B)
        /// takes count 3, matches at index 1, removes and unadvises that helper, leaves [A, B], and
        /// keeps the connection point.
        /// </summary>
        public void remove_OnDeleteFile(ILhaXEvents_OnDeleteFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The OnBegin helper at index 0 fails this test because its OnDeleteFile
                        // field was never set by add_OnDeleteFile.
                        if (sinkHelper.m_OnDeleteFileDelegate != null && sinkHelper.m_OnDeleteFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // The count was 3 in the example, so this branch is skipped and the
                            // shared state stays in place for the remaining helpers.
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribing OnEnd when a connection point already exists skips Init and reuses it,
        /// giving the new handler its own Advise on the same connection point.
        /// </summary>
        public void add_OnEnd(ILhaXEvents_OnEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnEndDelegate = handler;
                // After this line, the helper is in the list with both its cookie and its OnEnd
                // delegate set, so any helper a remove_ scan finds is complete.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Teardown depends on the total helper count, not the OnEnd count. Removing the last OnEnd
        /// handler while OnBegin handlers remain keeps the connection point alive.
        /// </summary>
        public void remove_OnEnd(ILhaXEvents_OnEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnEndDelegate != null && sinkHelper.m_OnEndDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Reached with count 1 only when this OnEnd helper was the very last
                            // subscription of any kind.
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnError handler. A null handler is not checked here; the helper is advised
        /// and added all the same.
        /// </summary>
        public void add_OnError(ILhaXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler is stored as passed. No wrapping or copying happens here, so
                // remove_OnError compares against this exact delegate value.
                sinkHelper.m_OnErrorDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Passing null as the handler matches no helper, because the stored field must be non-null
        /// before Equals is called.
        /// </summary>
        public void remove_OnError(ILhaXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A handler added twice produces two helpers whose OnError fields are
                        // equal. This test stops at the first, at the lower index.
                        if (sinkHelper.m_OnErrorDelegate != null && sinkHelper.m_OnErrorDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The lock also covers the Advise call. A handler added on one thread and removed on
        /// another therefore never sees a helper that is advised but not yet listed.
        /// </summary>
        public void add_OnNonWriteableArchive(ILhaXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnNonWriteableArchiveDelegate = handler;
                // The list entry is the only reference kept here to the helper and its cookie. A
                // remove_OnNonWriteableArchive call needs it to reach Unadvise.
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// After the last helper is removed, m_ConnectionPoint and m_aEventSinkHelpers are both
        /// null. Any later remove_ call sees the null list and returns at once.
        /// </summary>
        public void remove_OnNonWriteableArchive(ILhaXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnNonWriteableArchiveDelegate != null && sinkHelper.m_OnNonWriteableArchiveDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
                            {
                                // The connection point is released after Unadvise, so the final
                                // disconnect goes through the same reference that made the
                                // connection.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
        /// Example sequence: add_OnRecurseDir(h) on a fresh provider runs Init, advises helper 1,
        /// and lists it. A second add_OnRecurseDir(h) advises helper 2 with its own cookie, giving
        /// a list of two.
        /// </summary>
        public void add_OnRecurseDir(ILhaXEvents_OnRecurseDirEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // Both helpers from the example carry different cookies but equal OnRecurseDir
                // delegates.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRecurseDirDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Continuing that sequence: the first remove takes count 2 and removes only helper 1. The
        /// second takes count 1, removes helper 2, and releases the connection point.
        /// </summary>
        public void remove_OnRecurseDir(ILhaXEvents_OnRecurseDirEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnRecurseDirDelegate != null && sinkHelper.m_OnRecurseDirDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // True only on the second remove of the example, where helper 2 is the
                            // last entry of any kind.
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnProgress handler. The cookie is stored before the delegate, and both are
        /// set before the helper joins the list.
        /// </summary>
        public void add_OnProgress(ILhaXEvents_OnProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                // Advise is called on the shared connection point, which Init fetched just above
                // if it was null. It is never null at this point unless Init threw, and in that
                // case this line is not reached.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnProgressDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The loop bound is the count taken before removal. That works because the loop ends with
        /// break right after its only removal.
        /// </summary>
        public void remove_OnProgress(ILhaXEvents_OnProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers for other events sit in the same list and are passed over here.
                        // The scan is linear in the total number of subscriptions.
                        if (sinkHelper.m_OnProgressDelegate != null && sinkHelper.m_OnProgressDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The add_ methods differ only in which delegate field of the new helper receives the
        /// handler. The handler's delegate type decides which field that is.
        /// </summary>
        public void add_OnRead(ILhaXEvents_OnReadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnRead field is filled. A later remove_OnRead matches on this field and
                // no other.
                sinkHelper.m_OnReadDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The stored field is checked for null first, so Equals is never called on a null
        /// reference even though the list mixes helpers from every event kind.
        /// </summary>
        public void remove_OnRead(ILhaXEvents_OnReadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnReadDelegate != null && sinkHelper.m_OnReadDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Disconnects only this helper's sink. The other helpers' COM
                            // connections, keyed by their own cookies, stay in place.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnRenameFile handler. As with every add_ method, a failure inside Init or
        /// Advise propagates to the caller after the lock is released.
        /// </summary>
        public void add_OnRenameFile(ILhaXEvents_OnRenameFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Stored under OnRenameFile, separate from the OnRenameDupeFile field, so the two
                // events are added and removed independently.
                sinkHelper.m_OnRenameFileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one OnRenameFile handler. Helpers added through add_OnRenameDupeFile never
        /// match here, since only the OnRenameFile field is compared.
        /// </summary>
        public void remove_OnRenameFile(ILhaXEvents_OnRenameFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnRenameFileDelegate != null && sinkHelper.m_OnRenameFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // The count is for the whole list. An OnRenameDupeFile helper still
                            // present keeps this false.
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnRenameDupeFile handler on a new helper, initializing the shared
        /// connection point first if no subscription is active.
        /// </summary>
        public void add_OnRenameDupeFile(ILhaXEvents_OnRenameDupeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRenameDupeFileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes the first helper whose OnRenameDupeFile field equals the handler; nothing
        /// happens if none does.
        /// </summary>
        public void remove_OnRenameDupeFile(ILhaXEvents_OnRenameDupeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnRenameDupeFileDelegate != null && sinkHelper.m_OnRenameDupeFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnTmpFileMoveBegin handler. It is independent of OnTmpFileMoveEnd: each
        /// has its own helper and cookie.
        /// </summary>
        public void add_OnTmpFileMoveBegin(ILhaXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnTmpFileMoveBeginDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removing an OnTmpFileMoveBegin handler leaves any OnTmpFileMoveEnd subscription
        /// connected unless this was the last helper overall.
        /// </summary>
        public void remove_OnTmpFileMoveBegin(ILhaXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnTmpFileMoveBeginDelegate != null && sinkHelper.m_OnTmpFileMoveBeginDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnTmpFileMoveEnd handler, following the same Init-then-Advise order as the
        /// other add_ methods.
        /// </summary>
        public void add_OnTmpFileMoveEnd(ILhaXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnTmpFileMoveEndDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes and unadvises the first helper whose OnTmpFileMoveEnd field equals the handler.
        /// </summary>
        public void remove_OnTmpFileMoveEnd(ILhaXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnTmpFileMoveEndDelegate != null && sinkHelper.m_OnTmpFileMoveEndDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnTmpFileProgress handler. Each call adds one COM connection, so the
        /// number of callbacks the COM object makes grows with the number of helpers advised.
        /// </summary>
        public void add_OnTmpFileProgress(ILhaXEvents_OnTmpFileProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnTmpFileProgressDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one OnTmpFileProgress handler. If it matches nothing, the list, connection
        /// point and lock state stay as they were.
        /// </summary>
        public void remove_OnTmpFileProgress(ILhaXEvents_OnTmpFileProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnTmpFileProgressDelegate != null && sinkHelper.m_OnTmpFileProgressDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnActivate handler. Subscriptions are reference-counted only through the
        /// list length; no separate counter exists.
        /// </summary>
        public void add_OnActivate(ILhaXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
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
        /// Removes the first OnActivate helper equal to the handler and tears down the connection
        /// point when that helper was the only one listed.
        /// </summary>
        public void remove_OnActivate(ILhaXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnActivateDelegate != null && sinkHelper.m_OnActivateDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnDeactivate handler, storing it in its own field so it does not collide
        /// with OnActivate subscriptions.
        /// </summary>
        public void add_OnDeactivate(ILhaXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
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
        /// Unsubscribes one OnDeactivate handler. OnActivate helpers in the same list are skipped
        /// by the null check on the OnDeactivate field.
        /// </summary>
        public void remove_OnDeactivate(ILhaXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnDeactivateDelegate != null && sinkHelper.m_OnDeactivateDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnElapsedTime handler. The Monitor lock is on this instance, so any other
        /// code that locks the same provider object waits for this call.
        /// </summary>
        public void add_OnElapsedTime(ILhaXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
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
        /// Unsubscribes one OnElapsedTime handler. As with every remove_, only the earliest
        /// matching helper is dropped.
        /// </summary>
        public void remove_OnElapsedTime(ILhaXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnElapsedTimeDelegate != null && sinkHelper.m_OnElapsedTimeDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnReplaceFile handler. It needs no earlier setup because Init is triggered
        /// here whenever the connection point is null.
        /// </summary>
        public void add_OnReplaceFile(ILhaXEvents_OnReplaceFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnReplaceFileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first OnReplaceFile helper matching the handler. If the list held only that
        /// helper, the connection point is released and both shared fields are nulled.
        /// </summary>
        public void remove_OnReplaceFile(ILhaXEvents_OnReplaceFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnReplaceFileDelegate != null && sinkHelper.m_OnReplaceFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnFileScanStatus handler on a fresh helper with its own cookie.
        /// </summary>
        public void add_OnFileScanStatus(ILhaXEvents_OnFileScanStatusEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFileScanStatusDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one OnFileScanStatus handler, leaving helpers of other events and later
        /// duplicates in place.
        /// </summary>
        public void remove_OnFileScanStatus(ILhaXEvents_OnFileScanStatusEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnFileScanStatusDelegate != null && sinkHelper.m_OnFileScanStatusDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnExcludeFile handler. Like every add_ method, it leaves the list and
        /// connection point non-null on success.
        /// </summary>
        public void add_OnExcludeFile(ILhaXEvents_OnExcludeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                
                ILhaXEvents_SinkHelper sinkHelper = new ILhaXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExcludeFileDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one OnExcludeFile handler. A matching removal of the last helper resets the
        /// provider to the same state as just after construction.
        /// </summary>
        public void remove_OnExcludeFile(ILhaXEvents_OnExcludeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int numEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < numEventSinkHelpers; i++)
                    {
                        ILhaXEvents_SinkHelper sinkHelper = (ILhaXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnExcludeFileDelegate != null && sinkHelper.m_OnExcludeFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (numEventSinkHelpers == 1)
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
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the container only. No connection point is fetched until the first add_ call. The
        /// cast throws InvalidCastException if the object does not expose
        /// IConnectionPointContainer.
        /// </summary>
        public ILhaXEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }
        
        /// <summary>
        /// Calls Finalize directly, then SuppressFinalize so the garbage collector does not also
        /// run the finalizer for this object. Dispose does not take the instance lock that the add_
        /// and remove_ methods use.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
    #endregion
}
