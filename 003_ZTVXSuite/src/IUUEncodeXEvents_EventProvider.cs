/*
 * Connects .NET event subscription to a COM object's outgoing event interface through the
 * connection point protocol. Each add_ method advises a new sink helper on the source's connection
 * point and stores the helper with its cookie, and each remove_ method finds the first helper
 * holding an equal delegate, unadvises it by that cookie and drops it. The connection point is
 * looked up lazily through the container given to the constructor: on the first add, and again on
 * the first add after the last helper was removed and the connection released. Every add and
 * remove runs under a monitor lock on this instance, so the helper list and the connection point
 * change together and are null together. Dispose runs the instance's finalizer through reflection
 * and then suppresses finalization.
 */
namespace ZTVXSuite
{
    [global::System.Runtime.InteropServices.ComVisibleAttribute(false)]
    internal sealed partial class IUUEncodeXEvents_EventProvider : IUUEncodeXEvents_Event, global::System.IDisposable
    {
        /// <summary>
        /// Source object's connection point container, cast in the constructor and kept for the
        /// object's lifetime; Init asks it for the connection point each time one is needed again
        /// after a full release.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per successful add, in subscription order and shared by all event kinds;
        /// null until the first add and set back to null when the last helper is removed, always
        /// together with m_ConnectionPoint.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no connection is held; the add methods test this field, not the list, to
        /// decide whether Init must run first.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface identified below and starts a
        /// fresh, empty helper list; it is called only from the add methods, under the lock, and
        /// only while m_ConnectionPoint is null.
        /// </summary>
        private void Init()
        {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint pTmp = null;
            // Interface ID of the outgoing event interface, built from its 16 raw bytes;
            // FindConnectionPoint takes it by ref to match the COM signature.
            global::System.Guid g = new global::System.Guid(new byte[] {0x59, 0x9f, 0x6c, 0x0d, 0x5f, 0xd0, 0x16, 0x4e, 0xa0, 0x48, 0x7a, 0x82, 0xb8, 0x71, 0x43, 0x47});
            // A COM failure here surfaces as an exception out of the calling add method; the lock
            // is still released by that method's finally block, and both fields stay null because
            // neither has been assigned yet.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pTmp);
            m_ConnectionPoint = pTmp;
            // The list is created here rather than in the constructor, so it exists only while a
            // connection point is held.
            m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnBegin(IUUEncodeXEvents_OnBeginEventHandler handler)
        {
            // Monitor.Enter on this instance with Exit in finally works like a lock(this) block;
            // it serialises all add and remove calls, so Init, Advise and list changes from
            // different threads cannot interleave.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // A null connection point means this is the first subscription, or every earlier
                // one has been removed and the connection released, so it must be found again.
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                // A new helper is made on every call, even for a handler already subscribed:
                // adding the same delegate twice gives two helpers with two cookies, and each
                // remove call takes away only one of them.
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                // Advise registers the helper as a sink on the COM source and returns a cookie
                // naming this registration; if it throws, the helper is neither stored nor given
                // the handler.
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                // The cookie is kept on the helper because remove needs it for Unadvise; it is the
                // only link from a handler back to its registration.
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnBeginDelegate = handler;
                // The list only grows here, so its order is subscription order, which is the order
                // the remove methods search it in.
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                // Exit in finally releases the lock even when Init or Advise throws, so a COM
                // failure leaves no other thread blocked on this provider.
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnBegin(IUUEncodeXEvents_OnBeginEventHandler handler)
        {
            // Takes the same lock as the add methods, and an add puts its helper in the list only
            // after storing the cookie, so a remove never sees a helper without its cookie.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means nothing is subscribed, whether no add has run yet or the last
                // helper was removed; removing then does nothing and raises no error.
                if (null != m_aEventSinkHelpers)
                {
                    // Count is read once before the loop; the loop stops right after its one
                    // RemoveAt, so the old count is never used to index the shortened list.
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        // Each add method sets just one delegate field on its new helper, so
                        // helpers added for other events have a null m_OnBeginDelegate and are
                        // passed over.
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        // Delegate Equals matches the same target object and method, so a new
                        // delegate built from the same method and instance finds the stored one; a
                        // handler that was never added matches nothing and the call returns
                        // without effect.
                        if ((null != eventSinkHelper.m_OnBeginDelegate) &&
                            (eventSinkHelper.m_OnBeginDelegate.Equals(handler)))
                        {
                            // Only the first matching helper is removed; if the same handler was
                            // added twice, one subscription remains.
                            m_aEventSinkHelpers.RemoveAt(index);
                            // The helper is taken out of the list before Unadvise; if Unadvise
                            // throws, it stays out and the release step below is skipped.
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            // count is the size before removal, so 1 means the list is now empty.
                            // Example: with two handlers subscribed, removing one sees count 2 and
                            // keeps the connection; removing the other sees count 1 and releases
                            // it.
                            if (1 == count)
                            {
                                // Releases the runtime callable wrapper's reference to the
                                // connection point; setting both fields to null makes the next add
                                // call Init to look it up again.
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnDeleteFile(IUUEncodeXEvents_OnDeleteFileEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Any of the twelve add methods may be the first to call Init, and the connection
                // point and list it sets up are shared by every event kind.
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                // Only m_OnDeleteFileDelegate is set, which is what lets remove_OnDeleteFile tell
                // this helper apart from helpers in the same list that serve other events.
                eventSinkHelper.m_OnDeleteFileDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnDeleteFile(IUUEncodeXEvents_OnDeleteFileEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // The list holds helpers of every event kind together, so it is scanned from the
                // start and entries for other events are skipped by their null delegate field.
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnDeleteFileDelegate) &&
                            (eventSinkHelper.m_OnDeleteFileDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            // The release depends on the total count across all event kinds:
                            // removing a DeleteFile handler keeps the connection while any helper
                            // for another event is still listed.
                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnEnd(IUUEncodeXEvents_OnEndEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Init runs inside the lock, so two threads adding their first handlers at the
                // same time cannot both look up a connection point and overwrite each other's
                // list.
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                // The initial 0 is always overwritten through Advise's out parameter.
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                // A null handler is stored as it is; its helper stays advised and listed, and no
                // remove method can match it later.
                eventSinkHelper.m_OnEndDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnEnd(IUUEncodeXEvents_OnEndEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        // The null test comes first so Equals is never called on a missing
                        // delegate; a null handler argument matches no stored delegate.
                        if ((null != eventSinkHelper.m_OnEndDelegate) &&
                            (eventSinkHelper.m_OnEndDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                // ReleaseComObject lowers the wrapper's reference count on the
                                // connection point only; the container in
                                // m_ConnectionPointContainer is kept, so a later add can look the
                                // connection point up again.
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnError(IUUEncodeXEvents_OnErrorEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnErrorDelegate = handler;
                // The helper is added to the list only after Advise succeeded, so every listed
                // helper has a cookie for remove to use.
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnError(IUUEncodeXEvents_OnErrorEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    // The search starts at index 0, so with several subscriptions of the same
                    // handler the oldest one is removed first.
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnErrorDelegate) &&
                            (eventSinkHelper.m_OnErrorDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // The list is dropped rather than cleared, which keeps the list
                                // and the connection point null together; remove methods then stop
                                // at the null check until an add runs Init.
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnFileExists(IUUEncodeXEvents_OnFileExistsEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnFileExistsDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnFileExists(IUUEncodeXEvents_OnFileExistsEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnFileExistsDelegate) &&
                            (eventSinkHelper.m_OnFileExistsDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            // Unadvise needs the connection point that issued the cookie; that
                            // holds because m_ConnectionPoint is replaced only by Init, which runs
                            // only after the list has been emptied and dropped.
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnRecurseDir(IUUEncodeXEvents_OnRecurseDirEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnRecurseDirDelegate = handler;
                // After this line the list count includes this helper, and it is this total that
                // the remove methods compare with 1 before releasing.
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnRecurseDir(IUUEncodeXEvents_OnRecurseDirEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnRecurseDirDelegate) &&
                            (eventSinkHelper.m_OnRecurseDirDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            // Example: with one RecurseDir handler and one Progress handler
                            // subscribed, count is 2 here, so removing the RecurseDir one
                            // unadvises it but keeps the connection point for the Progress
                            // handler.
                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnNonWriteableArchive(IUUEncodeXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Testing the connection point rather than the list works because both are set by
                // Init and cleared together by the remove methods.
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnNonWriteableArchiveDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnNonWriteableArchive(IUUEncodeXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnNonWriteableArchiveDelegate) &&
                            (eventSinkHelper.m_OnNonWriteableArchiveDelegate.Equals(handler)))
                        {
                            // RemoveAt shifts later helpers down one place; the break that follows
                            // means the loop never reads the shifted entries.
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnProgress(IUUEncodeXEvents_OnProgressEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                // Subscribing handlers to k different events makes k helpers and k Advise
                // registrations. Example: an OnBegin and an OnProgress handler give two list
                // entries and two cookies.
                eventSinkHelper.m_OnProgressDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnProgress(IUUEncodeXEvents_OnProgressEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        // Only m_OnProgressDelegate is compared, so a handler subscribed to
                        // another event is not found here.
                        if ((null != eventSinkHelper.m_OnProgressDelegate) &&
                            (eventSinkHelper.m_OnProgressDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnActivate(IUUEncodeXEvents_OnActivateEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                // Advise runs while the lock is held, so any other add or remove on this provider
                // waits until the COM call returns.
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnActivateDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnActivate(IUUEncodeXEvents_OnActivateEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        // The cast holds because only the add methods put entries in the list, and
                        // each of them adds an IUUEncodeXEvents_SinkHelper.
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnActivateDelegate) &&
                            (eventSinkHelper.m_OnActivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnDeactivate(IUUEncodeXEvents_OnDeactivateEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    // Init replaces the list with a new empty one; it runs only while the
                    // connection point is null, and the list is then null as well, so no listed
                    // helper is lost.
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnDeactivate(IUUEncodeXEvents_OnDeactivateEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnDeactivateDelegate) &&
                            (eventSinkHelper.m_OnDeactivateDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnElapsedTime(IUUEncodeXEvents_OnElapsedTimeEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnElapsedTimeDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnElapsedTime(IUUEncodeXEvents_OnElapsedTimeEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnElapsedTimeDelegate) &&
                            (eventSinkHelper.m_OnElapsedTimeDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Adds a event handler to listen to events sent by Event
        public void add_OnFileScanStatus(IUUEncodeXEvents_OnFileScanStatusEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                {
                    Init();
                }
                IUUEncodeXEvents_SinkHelper eventSinkHelper = new IUUEncodeXEvents_SinkHelper();
                int cookie = 0;

                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnFileScanStatusDelegate = handler;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// Removes a event handler from an object sending events
        public void remove_OnFileScanStatus(IUUEncodeXEvents_OnFileScanStatusEventHandler handler)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int index = 0; index < count; index++)
                    {
                        IUUEncodeXEvents_SinkHelper eventSinkHelper = (IUUEncodeXEvents_SinkHelper)m_aEventSinkHelpers[index];
                        if ((null != eventSinkHelper.m_OnFileScanStatusDelegate) &&
                            (eventSinkHelper.m_OnFileScanStatusDelegate.Equals(handler)))
                        {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                            if (1 == count)
                            {
                                global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only casts and stores the container; no COM call is made until the first add. An object
        /// that does not implement IConnectionPointContainer fails the cast with
        /// InvalidCastException here, while null is stored and fails later in Init.
        /// </summary>
        public IUUEncodeXEvents_EventProvider(object pointContainer)
        {
            m_ConnectionPointContainer = (global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pointContainer;
        }

        public void Dispose()
        {
            // typeof(object).GetMethod finds the protected Finalize method; invoking it through
            // reflection is a virtual call, so the most derived finalizer of this instance runs,
            // as the garbage collector would run it.
            typeof(object).GetMethod("Finalize", global::System.Reflection.BindingFlags.Instance | global::System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // The finalizer has already run, so this keeps the garbage collector from running it a
            // second time; calling Dispose twice still invokes it twice.
            global::System.GC.SuppressFinalize(this);
        }
    }
}
