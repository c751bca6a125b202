/*
 * Bridges a COM object's connection-point events to .NET delegates. The constructor keeps the
 * object as a connection point container. The first add_ call finds the one connection point for
 * the event interface through Init. Every add_ call then creates a fresh sink helper, advises it,
 * stores the returned cookie and the handler in it, and lists it. Each remove_ call finds the
 * first helper whose matching delegate equals the handler and unadvises it by its cookie; when
 * that was the last helper it releases the connection point and clears the list, so a later add
 * starts over through Init. All add and remove calls lock on the instance and share the connection
 * point and helper list.
 */
namespace ZTVXSuite
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class IZipXEvents_EventProvider : IZipXEvents_Event, IDisposable
    {
        /// <summary>
        /// Sink helpers currently advised, one per added handler, each holding one delegate and its
        /// cookie. It is null before the first add and again after the last helper is removed, and
        /// it is set or cleared together with m_ConnectionPoint.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point for the event interface, obtained lazily by Init. Every add_ method
        /// checks whether it is null to decide whether Init must run first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Source object seen through its connection point container interface. It is kept for the
        /// life of the provider so Init can look the connection point up again after a full
        /// teardown.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Stores only the container and makes no connection until a handler is added, so a
        /// provider with no listeners costs nothing beyond the cast.
        /// </summary>
        public IZipXEvents_EventProvider(object RCWConnectionPointContainer)
        {
            // Casting a runtime-callable wrapper to a COM interface queries the object for that
            // interface, so an object without connection point support fails here rather than at
            // the first add.
            this.m_ConnectionPointContainer = (IConnectionPointContainer) RCWConnectionPointContainer;
        }

        /// <summary>
        /// Subscribes a handler by giving it its own sink helper and its own advise connection. Two
        /// calls with the same handler therefore produce two helpers and two separate registrations
        /// on the connection point.
        /// </summary>
        public void add_OnActivate(IZipXEvents_OnActivateEventHandler handler)
        {
            // Locking on the instance serializes every add and remove, so the null check, the lazy
            // Init and the list update cannot interleave with another thread's teardown.
            Monitor.Enter(this);
            try
            {
                // This is null either before any handler was added or after the last one was
                // removed. In both cases the list is also null, so Init must rebuild both before
                // Advise.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                // Advise hands the helper to the COM source and returns the cookie that identifies
                // this registration. The matching remove_ method passes that cookie back to
                // Unadvise.
                this.m_ConnectionPoint.Advise(helper, out num);
                // If Advise throws, control goes straight to finally, so the helper is never
                // listed and no cookie is kept.
                helper.m_dwCookie = num;
                helper.m_OnActivateDelegate = handler;
                // The list entry is what later lets remove_OnActivate find this registration and
                // its cookie.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes an OnBegin handler by advising a new helper; this method sets only
        /// m_OnBeginDelegate on it. Because every event kind shares one helper list, this call
        /// raises the list size seen by every remove method, not just remove_OnBegin.
        /// </summary>
        public void add_OnBegin(IZipXEvents_OnBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // A fresh helper per handler keeps the cookie-to-handler pairing one-to-one, which
                // lets a single Unadvise cancel exactly this subscription.
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnBeginDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Worked example: with three helpers of any event kinds already listed, this call leaves
        /// four helpers listed and four sinks advised on the single connection point. The new
        /// helper carries m_OnClearDiskDelegate.
        /// </summary>
        public void add_OnClearDisk(IZipXEvents_OnClearDiskEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // Init runs here only for the very first subscription, or the first after a full
                // teardown; otherwise the existing point is reused for this event too.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnClearDiskDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Registers an OnDeactivate handler through its own helper and cookie. The connection
        /// point is shared with every other event kind, so once any handler exists, subscribing
        /// here needs no separate lookup.
        /// </summary>
        public void add_OnDeactivate(IZipXEvents_OnDeactivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                // The out cookie replaces the placeholder zero. The helper keeps it so
                // remove_OnDeactivate can cancel this one registration without touching others.
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnDeactivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnDeleteFile subscriber in a fixed order: Init, Advise, store cookie, store
        /// handler, then list add. Init must come first because Advise dereferences
        /// m_ConnectionPoint, which is null until Init sets it.
        /// </summary>
        public void add_OnDeleteFile(IZipXEvents_OnDeleteFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnDeleteFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnDiskInDrvErr subscriber under the instance lock. Because Monitor.Exit sits in
        /// finally, a COM failure during Init or Advise still releases the lock for other callers.
        /// </summary>
        public void add_OnDiskInDrvErr(IZipXEvents_OnDiskInDrvErrEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnDiskInDrvErrDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnDiskSpanFileExists subscriber. Adding the same delegate twice is allowed and
        /// yields two listed helpers with two cookies, so remove_OnDiskSpanFileExists must be
        /// called twice to drop both.
        /// </summary>
        public void add_OnDiskSpanFileExists(IZipXEvents_OnDiskSpanFileExistsEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnDiskSpanFileExistsDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnDiskWriteProtectErr subscriber. The helper is listed only after Advise has
        /// returned and both its cookie and handler are stored, so every helper listed here carries
        /// a cookie the remove code can pass to Unadvise.
        /// </summary>
        public void add_OnDiskWriteProtectErr(IZipXEvents_OnDiskWriteProtectErrEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnDiskWriteProtectErrDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnElapsedTime subscriber. Example: on a fresh provider the null check passes,
        /// Init finds the point and creates an empty list, Advise returns a cookie, and the list
        /// ends with one helper.
        /// </summary>
        public void add_OnElapsedTime(IZipXEvents_OnElapsedTimeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnElapsedTimeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnEnd subscriber through the same lazy path. Besides the cookie, m_OnEndDelegate
        /// is the only helper field this method writes, and remove_OnEnd looks only at that field
        /// when searching.
        /// </summary>
        public void add_OnEnd(IZipXEvents_OnEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnEndDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnError subscriber. Subscriptions are not grouped by kind: an OnError helper
        /// sits in the same list as helpers for every other event, in the order they were added.
        /// </summary>
        public void add_OnError(IZipXEvents_OnErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnExcludeFile subscriber. The lock object is the provider itself, so any other
        /// code that locks on this instance also blocks subscription changes while it holds the
        /// lock.
        /// </summary>
        public void add_OnExcludeFile(IZipXEvents_OnExcludeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnExcludeFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnFileScanStatus subscriber. It reuses the connection point set up by any
        /// earlier add of any kind and calls Init only when none is held.
        /// </summary>
        public void add_OnFileScanStatus(IZipXEvents_OnFileScanStatusEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnFileScanStatusDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnInsertDisk subscriber. Each call makes one Advise call to the COM source,
        /// since handlers are never merged into an existing helper.
        /// </summary>
        public void add_OnInsertDisk(IZipXEvents_OnInsertDiskEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnInsertDiskDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnNonWriteableArchive subscriber. The cookie is stored on the helper before the
        /// helper is listed, and remove_OnNonWriteableArchive reads the cookie straight from the
        /// listed helper.
        /// </summary>
        public void add_OnNonWriteableArchive(IZipXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnNonWriteableArchiveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnProgress subscriber. Example: after two OnProgress adds and one OnError add,
        /// the list holds three helpers, and two of them carry m_OnProgressDelegate.
        /// </summary>
        public void add_OnProgress(IZipXEvents_OnProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnProgressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnRead subscriber. A handler removed earlier can be added again, and after a
        /// full teardown this call first rebuilds the connection point and list through Init.
        /// </summary>
        public void add_OnRead(IZipXEvents_OnReadEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnReadDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnRecurseDir subscriber. Nothing here checks the handler against existing
        /// helpers, so repeated adds always create new registrations.
        /// </summary>
        public void add_OnRecurseDir(IZipXEvents_OnRecurseDirEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnRecurseDirDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnRenameDupeFile subscriber. The list entry keeps a managed reference to the
        /// helper that was handed to the COM source, and it lasts until the matching remove.
        /// </summary>
        public void add_OnRenameDupeFile(IZipXEvents_OnRenameDupeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnRenameDupeFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnReplaceFile subscriber. The lock is held for the whole sequence, so a
        /// concurrent remove of the last helper cannot null the connection point between the null
        /// check and Advise.
        /// </summary>
        public void add_OnReplaceFile(IZipXEvents_OnReplaceFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnReplaceFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnTmpFileMoveBegin subscriber and keeps the helper in the shared list, which
        /// remove_OnTmpFileMoveBegin scans from index zero.
        /// </summary>
        public void add_OnTmpFileMoveBegin(IZipXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnTmpFileMoveBeginDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnTmpFileMoveEnd subscriber. The local cookie starts at zero and is overwritten
        /// by Advise's out argument before it is stored.
        /// </summary>
        public void add_OnTmpFileMoveEnd(IZipXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnTmpFileMoveEndDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Adds an OnTmpFileProgress subscriber. On success the provider holds one more advised,
        /// listed helper; if Advise throws, no new helper is listed.
        /// </summary>
        public void add_OnTmpFileProgress(IZipXEvents_OnTmpFileProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IZipXEvents_SinkHelper helper = new IZipXEvents_SinkHelper();
                int num = 0;
                this.m_ConnectionPoint.Advise(helper, out num);
                helper.m_dwCookie = num;
                helper.m_OnTmpFileProgressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Looks up the connection point for the event interface and starts an empty helper list.
        /// Callers hold the lock and call it only when m_ConnectionPoint is null, which in this
        /// class happens only while the list is null too.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point;
            // Interface identifier of the event interface, built from sixteen raw bytes in the
            // layout the Guid byte-array constructor expects.
            Guid riid = new Guid(new byte[] { 
                0xeb, 0x8f, 0xfd, 0xfe, 250, 0x10, 0x3f, 0x4c, 0xa3, 0xc6, 0xb9, 0x1b, 0x55, 0xb6, 0x39, 0x79
             });
            // Asks the source for the connection point of that interface. The field is assigned
            // only after the call returns, so a failing lookup leaves m_ConnectionPoint null and
            // the next add calls Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = point;
            // The list is created here rather than in the constructor, so it exists exactly while
            // a connection point is held.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Unsubscribes the first helper, in list order, whose m_OnActivateDelegate equals the
        /// handler. Delegate equality compares target and method, so a new delegate wrapping the
        /// same method on the same object still matches.
        /// </summary>
        public void remove_OnActivate(IZipXEvents_OnActivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // This is null when nothing is subscribed, which makes remove on an empty or
                // torn-down provider a no-op.
                if (this.m_aEventSinkHelpers != null)
                {
                    // Size snapshot taken before any removal. It bounds the loop and, below, tells
                    // whether the helper found is the only one listed.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // The null test skips helpers with no m_OnActivateDelegate before Equals
                        // is called.
                        if ((helper.m_OnActivateDelegate != null) && helper.m_OnActivateDelegate.Equals(handler))
                        {
                            // The helper is taken off the list before Unadvise, so if Unadvise
                            // throws it is already gone from the list.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before RemoveAt, so a value of 1 means the list is
                            // now empty. The test counts helpers of all event kinds, not just
                            // OnActivate ones.
                            if (count <= 1)
                            {
                                // Releasing the wrapper and nulling both fields returns the
                                // provider to its constructed state, so the next add of any kind
                                // runs Init again.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                // Returning from inside try still runs the finally block, so the
                                // lock is released on this path too.
                                return;
                            }
                            // Stops after the first match. This also keeps the loop from reading
                            // past the end, since RemoveAt has shifted later entries down while
                            // count still holds the old size.
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnBegin subscription. Example: with list [Begin h, Error e, Begin h], one
        /// call removes index 0 and unadvises its cookie. That leaves [Error e, Begin h], and the
        /// connection is kept because count was 3.
        /// </summary>
        public void remove_OnBegin(IZipXEvents_OnBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnBeginDelegate != null) && helper.m_OnBeginDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first matching OnClearDisk helper. Example: a provider holding only that
        /// helper has count 1, so after Unadvise the connection point is released and both fields
        /// are nulled.
        /// </summary>
        public void remove_OnClearDisk(IZipXEvents_OnClearDiskEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnClearDiskDelegate != null) && helper.m_OnClearDiskDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnDeactivate subscription. A handler that was never added, or a null one,
        /// matches no helper, so the loop runs to count and leaves everything as it was.
        /// </summary>
        public void remove_OnDeactivate(IZipXEvents_OnDeactivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDeactivateDelegate != null) && helper.m_OnDeactivateDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnDeleteFile subscription. Example: with one OnDeleteFile helper and one
        /// OnRead helper listed, count is 2. Removing the OnDeleteFile helper unadvises it but
        /// keeps the connection point for the OnRead helper.
        /// </summary>
        public void remove_OnDeleteFile(IZipXEvents_OnDeleteFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDeleteFileDelegate != null) && helper.m_OnDeleteFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnDiskInDrvErr subscription. The cookie given to Unadvise is the one Advise
        /// returned in add_OnDiskInDrvErr, so only that registration on the COM source ends.
        /// </summary>
        public void remove_OnDiskInDrvErr(IZipXEvents_OnDiskInDrvErrEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDiskInDrvErrDelegate != null) && helper.m_OnDiskInDrvErrDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnDiskSpanFileExists subscription. When the same handler was added twice, a
        /// second call is needed; it finds the remaining helper because the scan restarts at index
        /// zero.
        /// </summary>
        public void remove_OnDiskSpanFileExists(IZipXEvents_OnDiskSpanFileExistsEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDiskSpanFileExistsDelegate != null) && helper.m_OnDiskSpanFileExistsDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnDiskWriteProtectErr subscription under the instance lock. The search,
        /// RemoveAt and Unadvise therefore all see one list that concurrent add and remove calls
        /// cannot change meanwhile.
        /// </summary>
        public void remove_OnDiskWriteProtectErr(IZipXEvents_OnDiskWriteProtectErrEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDiskWriteProtectErrDelegate != null) && helper.m_OnDiskWriteProtectErrDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnElapsedTime subscription. Example: in a list of five with the match at
        /// index 3, RemoveAt(3) shifts index 4 down and Unadvise runs. Since count 5 is above 1,
        /// the loop then breaks.
        /// </summary>
        public void remove_OnElapsedTime(IZipXEvents_OnElapsedTimeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnElapsedTimeDelegate != null) && helper.m_OnElapsedTimeDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnEnd subscription. After the last helper of any kind goes,
        /// Marshal.ReleaseComObject drops this wrapper's reference on the connection point before
        /// the field is cleared.
        /// </summary>
        public void remove_OnEnd(IZipXEvents_OnEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnEndDelegate != null) && helper.m_OnEndDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnError subscription. Matching looks only at m_OnErrorDelegate, so helpers
        /// for other events are passed over even when they are listed first.
        /// </summary>
        public void remove_OnError(IZipXEvents_OnErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnErrorDelegate != null) && helper.m_OnErrorDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnExcludeFile subscription. When nothing matches, the helper list, the
        /// connection point and the COM source are left exactly as they were.
        /// </summary>
        public void remove_OnExcludeFile(IZipXEvents_OnExcludeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnExcludeFileDelegate != null) && helper.m_OnExcludeFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnFileScanStatus subscription. It never calls Init, so removing before any
        /// add makes no COM call at all.
        /// </summary>
        public void remove_OnFileScanStatus(IZipXEvents_OnFileScanStatusEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnFileScanStatusDelegate != null) && helper.m_OnFileScanStatusDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnInsertDisk subscription. The teardown branch sets m_aEventSinkHelpers to
        /// null rather than leaving an empty list, matching the null connection point that tells
        /// the next add to rebuild both.
        /// </summary>
        public void remove_OnInsertDisk(IZipXEvents_OnInsertDiskEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnInsertDiskDelegate != null) && helper.m_OnInsertDiskDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnNonWriteableArchive subscription. The helper's cookie is read after
        /// RemoveAt, which works because the local variable still holds the helper.
        /// </summary>
        public void remove_OnNonWriteableArchive(IZipXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnNonWriteableArchiveDelegate != null) && helper.m_OnNonWriteableArchiveDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnProgress subscription. Example: after adding handler p twice, two removes
        /// are needed. The first finds index 0 with count 2 and keeps the connection; the second
        /// finds the remaining helper with count 1 and tears down.
        /// </summary>
        public void remove_OnProgress(IZipXEvents_OnProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnProgressDelegate != null) && helper.m_OnProgressDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnRead subscription. Unadvise ends this registration on the COM source, and
        /// in the same locked step the provider drops its list reference to the helper.
        /// </summary>
        public void remove_OnRead(IZipXEvents_OnReadEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnReadDelegate != null) && helper.m_OnReadDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnRecurseDir subscription. It compares only helpers whose
        /// m_OnRecurseDirDelegate is set and stops at the first equal one.
        /// </summary>
        public void remove_OnRecurseDir(IZipXEvents_OnRecurseDirEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnRecurseDirDelegate != null) && helper.m_OnRecurseDirDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnRenameDupeFile subscription. Teardown happens only when count was 1 or
        /// less, so with two or more helpers listed beforehand the connection point survives.
        /// </summary>
        public void remove_OnRenameDupeFile(IZipXEvents_OnRenameDupeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnRenameDupeFileDelegate != null) && helper.m_OnRenameDupeFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnReplaceFile subscription. The provider returns to the null state only when
        /// the removed helper was the sole entry, whichever event that helper served.
        /// </summary>
        public void remove_OnReplaceFile(IZipXEvents_OnReplaceFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnReplaceFileDelegate != null) && helper.m_OnReplaceFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnTmpFileMoveBegin subscription. The teardown path returns and the other
        /// path breaks, so either way the method leaves after at most one removal.
        /// </summary>
        public void remove_OnTmpFileMoveBegin(IZipXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnTmpFileMoveBeginDelegate != null) && helper.m_OnTmpFileMoveBeginDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnTmpFileMoveEnd subscription. Example: on a provider whose only helper
        /// serves OnTmpFileMoveEnd for handler t, remove_OnTmpFileMoveEnd(t) unadvises it and
        /// releases the point, and a later add_OnProgress calls Init again.
        /// </summary>
        public void remove_OnTmpFileMoveEnd(IZipXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnTmpFileMoveEndDelegate != null) && helper.m_OnTmpFileMoveEndDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnTmpFileProgress subscription using the same scan, unadvise and last-helper
        /// teardown as every other remove method.
        /// </summary>
        public void remove_OnTmpFileProgress(IZipXEvents_OnTmpFileProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IZipXEvents_SinkHelper helper = (IZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnTmpFileProgressDelegate != null) && helper.m_OnTmpFileProgressDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                return;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Runs the finalizer explicitly through reflection and then tells the runtime not to run
        /// it again.
        /// </summary>
        public void Dispose()
        {
            // GetMethod on object finds the protected Finalize. MethodInfo.Invoke on a virtual
            // method dispatches to the most derived override, so whatever finalizer the provider
            // type declares, if any, runs now on the calling thread.
            typeof(object).GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            // Suppressing finalization after the explicit call keeps the garbage collector from
            // running the finalizer a second time.
            GC.SuppressFinalize(this);
        }
    }
}
