/*
 * Connects a COM event source to .NET delegates. Each add_ method subscribes one handler by making
 * a new IBlakHoleXEvents_SinkHelper, advising it on the source's connection point and keeping it,
 * with its cookie, in one shared list. Each remove_ method finds the first helper holding an equal
 * delegate for its event, drops it from the list and unadvises it. Init looks up the connection
 * point on the first add and the last remove releases it, so the next add looks it up again. Every
 * add and remove runs under the monitor of this instance, and the constructor must supply the
 * container before any add, since Init calls through it.
 */
namespace ZTVXSuite
{
    internal sealed partial class IBlakHoleXEvents_EventProvider : IBlakHoleXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// The source object, seen through its connection-point container interface. It is set once
        /// by the constructor and read only by Init, so it must hold a usable object before the
        /// first add.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per subscribed handler, for all events together, in subscription
        /// order. It is null before the first add and again after the last remove, and Init creates
        /// it together with m_ConnectionPoint.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point for the event interface. Null means nothing is subscribed: every add
        /// checks for null to decide whether to call Init, and the last remove sets it back to null
        /// after releasing it.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Runs only from an add method, under the lock, when m_ConnectionPoint is null. It asks
        /// the container for the connection point matching the GUID below, then starts an empty
        /// helper list. If FindConnectionPoint throws, neither field is written, so the next add
        /// tries the lookup again.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp;
            // Interface identifier passed to FindConnectionPoint. Advise later expects sinks for
            // this same outgoing interface, so the lookup and every sink helper must agree on it.
            System.Guid _uuid = new System.Guid(new byte[] { 0x2d, 0x42, 0x7d, 0x4f, 0xca, 0x55, 0x97, 0x40, 0x9d, 0xa3, 0x71, 0x8e, 0x1c, 0x7f, 0x84, 0x6a });

            // The GUID goes in by ref and the point comes back through an out local. The field is
            // assigned only on the next line, after the call has returned normally.
            m_ConnectionPointContainer.FindConnectionPoint(ref _uuid, out tmp);
            m_ConnectionPoint = tmp;
            // Replacing the list here discards no entries. Init runs only when m_ConnectionPoint
            // is null, which is before the first add or after the last remove has already set this
            // list to null.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Subscribes handler through its own sink helper and its own Advise connection.
        /// Registering N handlers, even the same handler twice, therefore gives N helpers and N
        /// cookies. Enter is called before the try block, so the Exit in finally runs only once the
        /// lock is actually held.
        /// </summary>
        public void add_OnNonWriteableArchive(IBlakHoleXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            // All add and remove methods lock on this same object. Any outside code that locks
            // this instance also makes them wait.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Looks up the connection point on the first subscription, or on the first one
                // after the last remove released it.
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                // Advise registers the helper with the source and hands back the cookie that
                // Unadvise needs later. If Advise throws, the helper never reaches the list and
                // the finally block still releases the lock.
                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                // The cookie is stored on the helper itself. Each remove unadvises with the
                // matched helper's own cookie, not with anything derived from the handler.
                tmpSinkHelper.m_dwCookie = cookie;
                // This add fills only m_OnNonWriteableArchiveDelegate. Because of that, only
                // remove_OnNonWriteableArchive ever matches this helper.
                tmpSinkHelper.m_OnNonWriteableArchiveDelegate = handler;
                // Appending keeps subscription order, which is the order the remove loops search.
                // So when a handler is registered twice, the earliest copy is removed first.
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one registration of handler. It scans the helpers in order, takes the first
        /// whose m_OnNonWriteableArchiveDelegate equals handler, drops it from the list and
        /// unadvises its cookie. A handler added twice needs two removes. A handler that was never
        /// added, or a call made while the list is null, changes nothing.
        /// </summary>
        public void remove_OnNonWriteableArchive(IBlakHoleXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means nothing is subscribed: either no add has run yet or the last
                // remove has run. In that case there is no connection point to unadvise.
                if (null != m_aEventSinkHelpers)
                {
                    // The count is read once before the loop. The index still stays in bounds
                    // because the loop breaks right after its only RemoveAt.
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // The null check skips helpers created by other add methods, whose field
                        // for this event is not set. Delegate.Equals treats two delegates as equal
                        // when they have the same type, target and method. So a new delegate built
                        // from the same method on the same object still matches.
                        if ((null != tmpSinkHelper.m_OnNonWriteableArchiveDelegate) && tmpSinkHelper.m_OnNonWriteableArchiveDelegate.Equals(handler))
                        {
                            // The entry leaves the list before Unadvise runs. If Unadvise throws,
                            // the helper is already out of the list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // helperCount was read before RemoveAt, so 1 here means the list is
                            // now empty. Example: a helper for OnProgress and one for OnEnd give a
                            // count of 2, and removing either keeps the connection point. The
                            // later removal of the other helper sees a count of 1 and releases it.
                            if (helperCount == 1)
                            {
                                // Releases the runtime wrapper's reference to the connection
                                // point. Both fields are then cleared so that the next add runs
                                // Init and gets a fresh one.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stops at the first match, so exactly one registration is removed per
                            // call.
                            break;
                        }
                    }
                }
            }
            finally
            {
                // Runs even when Unadvise or ReleaseComObject throws, so the lock is never left
                // held.
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes with the same steps as add_OnNonWriteableArchive, but fills
        /// m_OnProgressDelegate instead.
        /// </summary>
        public void add_OnProgress(IBlakHoleXEvents_OnProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                // Only m_OnProgressDelegate is set. If one object's method is added both here and
                // through add_OnEnd, it gets two helpers, and each remove method can find only its
                // own.
                tmpSinkHelper.m_OnProgressDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnProgress registration. Helpers made by other add methods are never
        /// touched, even when they wrap the same method.
        /// </summary>
        public void remove_OnProgress(IBlakHoleXEvents_OnProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // Example: the list holds [OnEnd h, OnProgress h] and remove_OnProgress(h)
                        // is called. At i = 0 m_OnProgressDelegate is null and the entry is
                        // skipped; at i = 1 it matches, so entry 1 is removed.
                        if ((null != tmpSinkHelper.m_OnProgressDelegate) && tmpSinkHelper.m_OnProgressDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // Only the removal that empties the list releases the connection
                            // point. Earlier removals leave it in place for the remaining helpers
                            // of any event.
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling m_OnBeginDelegate.
        /// </summary>
        public void add_OnBegin(IBlakHoleXEvents_OnBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                // Calling this twice with the same handler advises two sinks, so the source
                // delivers each OnBegin event to both helpers, once per helper.
                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnBeginDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnBegin registration, taking the earliest one first.
        /// </summary>
        public void remove_OnBegin(IBlakHoleXEvents_OnBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // Example: add_OnBegin(h) twice gives helpers A (cookie c1) and B (cookie
                        // c2). The first remove_OnBegin(h) matches A and unadvises c1. B keeps its
                        // connection until a second remove matches it.
                        if ((null != tmpSinkHelper.m_OnBeginDelegate) && tmpSinkHelper.m_OnBeginDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling m_OnEndDelegate.
        /// </summary>
        public void add_OnEnd(IBlakHoleXEvents_OnEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                // A null handler is stored as it is. The helper is still advised and kept in the
                // list.
                tmpSinkHelper.m_OnEndDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnEnd registration.
        /// </summary>
        public void remove_OnEnd(IBlakHoleXEvents_OnEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // Because of the null check, a helper added with a null handler is never
                        // matched here. That helper stays in the list and keeps its connection
                        // point alive.
                        if ((null != tmpSinkHelper.m_OnEndDelegate) && tmpSinkHelper.m_OnEndDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnDeleteFileDelegate.
        /// </summary>
        public void add_OnDeleteFile(IBlakHoleXEvents_OnDeleteFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnDeleteFileDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnDeleteFile registration.
        /// </summary>
        public void remove_OnDeleteFile(IBlakHoleXEvents_OnDeleteFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // Example: the list holds [OnRead h1, OnDeleteFile h2, OnDeleteFile h3]
                        // and remove_OnDeleteFile(h3) is called. i = 0 is skipped because its
                        // field is null, i = 1 does not match because h2 is not h3, and i = 2
                        // matches and is removed.
                        if ((null != tmpSinkHelper.m_OnDeleteFileDelegate) && tmpSinkHelper.m_OnDeleteFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling m_OnErrorDelegate.
        /// </summary>
        public void add_OnError(IBlakHoleXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                // If this is the first add and Advise throws, Init has already set
                // m_ConnectionPoint and an empty list. Later adds then reuse that connection point
                // without calling Init again.
                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnErrorDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnError registration.
        /// </summary>
        public void remove_OnError(IBlakHoleXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnErrorDelegate) && tmpSinkHelper.m_OnErrorDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // When a failed first Advise left the list empty, no remove can reach
                            // this release. The connection point is then kept until a later add
                            // and remove pair empties the list.
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnRecurseDirDelegate.
        /// </summary>
        public void add_OnRecurseDir(IBlakHoleXEvents_OnRecurseDirEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                // Each Advise returns its own cookie. Two helpers for the same handler therefore
                // unadvise independently.
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnRecurseDirDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnRecurseDir registration.
        /// </summary>
        public void remove_OnRecurseDir(IBlakHoleXEvents_OnRecurseDirEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnRecurseDirDelegate) && tmpSinkHelper.m_OnRecurseDirDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise ends only this helper's connection. The other helpers stay
                            // advised on the same connection point.
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling m_OnReadDelegate.
        /// </summary>
        public void add_OnRead(IBlakHoleXEvents_OnReadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // After the last remove, m_ConnectionPoint is null again. This call then goes back
                // through Init, which uses the container kept since construction.
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnReadDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnRead registration.
        /// </summary>
        public void remove_OnRead(IBlakHoleXEvents_OnReadEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnReadDelegate) && tmpSinkHelper.m_OnReadDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnRenameDupeFileDelegate.
        /// </summary>
        public void add_OnRenameDupeFile(IBlakHoleXEvents_OnRenameDupeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnRenameDupeFileDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnRenameDupeFile registration.
        /// </summary>
        public void remove_OnRenameDupeFile(IBlakHoleXEvents_OnRenameDupeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        // For a combined multicast handler, Delegate.Equals also compares the
                        // invocation lists. Passing only one part of a combined delegate does not
                        // match the helper that holds the whole combination.
                        if ((null != tmpSinkHelper.m_OnRenameDupeFileDelegate) && tmpSinkHelper.m_OnRenameDupeFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnTmpFileMoveBeginDelegate.
        /// </summary>
        public void add_OnTmpFileMoveBegin(IBlakHoleXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnTmpFileMoveBeginDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnTmpFileMoveBegin registration. Helpers for OnTmpFileMoveEnd and
        /// OnTmpFileProgress are separate entries and are skipped.
        /// </summary>
        public void remove_OnTmpFileMoveBegin(IBlakHoleXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnTmpFileMoveBeginDelegate) && tmpSinkHelper.m_OnTmpFileMoveBeginDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnTmpFileMoveEndDelegate.
        /// </summary>
        public void add_OnTmpFileMoveEnd(IBlakHoleXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnTmpFileMoveEndDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnTmpFileMoveEnd registration.
        /// </summary>
        public void remove_OnTmpFileMoveEnd(IBlakHoleXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnTmpFileMoveEndDelegate) && tmpSinkHelper.m_OnTmpFileMoveEndDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnTmpFileProgressDelegate.
        /// </summary>
        public void add_OnTmpFileProgress(IBlakHoleXEvents_OnTmpFileProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnTmpFileProgressDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnTmpFileProgress registration.
        /// </summary>
        public void remove_OnTmpFileProgress(IBlakHoleXEvents_OnTmpFileProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnTmpFileProgressDelegate) && tmpSinkHelper.m_OnTmpFileProgressDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnActivateDelegate.
        /// </summary>
        public void add_OnActivate(IBlakHoleXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnActivateDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnActivate registration. An OnDeactivate helper for the same handler
        /// stays subscribed.
        /// </summary>
        public void remove_OnActivate(IBlakHoleXEvents_OnActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnActivateDelegate) && tmpSinkHelper.m_OnActivateDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnDeactivateDelegate.
        /// </summary>
        public void add_OnDeactivate(IBlakHoleXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnDeactivate registration.
        /// </summary>
        public void remove_OnDeactivate(IBlakHoleXEvents_OnDeactivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnDeactivateDelegate) && tmpSinkHelper.m_OnDeactivateDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnElapsedTimeDelegate.
        /// </summary>
        public void add_OnElapsedTime(IBlakHoleXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnElapsedTimeDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnElapsedTime registration.
        /// </summary>
        public void remove_OnElapsedTime(IBlakHoleXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnElapsedTimeDelegate) && tmpSinkHelper.m_OnElapsedTimeDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnReplaceFileDelegate.
        /// </summary>
        public void add_OnReplaceFile(IBlakHoleXEvents_OnReplaceFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnReplaceFileDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnReplaceFile registration.
        /// </summary>
        public void remove_OnReplaceFile(IBlakHoleXEvents_OnReplaceFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnReplaceFileDelegate) && tmpSinkHelper.m_OnReplaceFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnFileScanStatusDelegate.
        /// </summary>
        public void add_OnFileScanStatus(IBlakHoleXEvents_OnFileScanStatusEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnFileScanStatusDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnFileScanStatus registration.
        /// </summary>
        public void remove_OnFileScanStatus(IBlakHoleXEvents_OnFileScanStatusEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnFileScanStatusDelegate) && tmpSinkHelper.m_OnFileScanStatusDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Subscribes with the same steps as add_OnNonWriteableArchive, filling
        /// m_OnExcludeFileDelegate.
        /// </summary>
        public void add_OnExcludeFile(IBlakHoleXEvents_OnExcludeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null == m_ConnectionPoint)
                    Init();
                IBlakHoleXEvents_SinkHelper tmpSinkHelper = new IBlakHoleXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_OnExcludeFileDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Undoes one add_OnExcludeFile registration. Like every remove, it releases the connection
        /// point only when it empties the shared list.
        /// </summary>
        public void remove_OnExcludeFile(IBlakHoleXEvents_OnExcludeFileEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (null != m_aEventSinkHelpers)
                {
                    int helperCount = m_aEventSinkHelpers.Count;

                    for (int i = 0; i < helperCount; i++)
                    {
                        IBlakHoleXEvents_SinkHelper tmpSinkHelper = (IBlakHoleXEvents_SinkHelper)m_aEventSinkHelpers[i];

                        if ((null != tmpSinkHelper.m_OnExcludeFileDelegate) && tmpSinkHelper.m_OnExcludeFileDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (helperCount == 1)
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
        /// Stores the source through its IConnectionPointContainer interface and does nothing else.
        /// No connection point is looked up until the first add. The cast throws if the object does
        /// not support the interface. A null container is accepted here and fails only when Init
        /// first calls through it.
        /// </summary>
        public IBlakHoleXEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs this class's Finalize method directly, then keeps the garbage collector from
        /// calling the finalizer for this object again.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            // Called after Finalize so that finalization is suppressed only once the cleanup call
            // has returned without throwing.
            System.GC.SuppressFinalize(this);
        }
    }
}
