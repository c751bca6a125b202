/*
 * Connects .NET event handlers to a COM event source through the standard connection-point
 * mechanism. The constructor keeps the source's IConnectionPointContainer, and the first add_ call
 * looks up the connection point through Init. Each add_ method then advises a new sink helper that
 * carries one delegate, and records that helper and its cookie in a shared list. Each remove_
 * method finds the first helper whose matching delegate equals the handler and unadvises it; when
 * that was the last helper, it releases the connection point and clears the list, so a later add
 * starts again from Init. Every add and remove call locks on the provider itself, so the list, the
 * connection point and the cookies change together.
 */
using System;
using System.Runtime;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;

namespace ZTVXSuite
{
    internal sealed partial class IUnGZipXEvents_EventProvider : IUnGZipXEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor and never cleared here. Init reads it every time the
        /// connection point has to be looked up again, which can happen more than once over the
        /// provider's life.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per successful add_ call, in subscription order. It is null before
        /// the first add and again after the last remove, and it is non-null exactly when
        /// m_ConnectionPoint is non-null, because both fields are set and cleared together.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means "not connected"; every add_ method tests this field to decide whether Init
        /// must run first. The remove_ methods use it to Unadvise cookies, and the last removal
        /// releases the underlying COM reference.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point for the event interface and starts an empty helper list.
        /// It is only called under the lock from an add_ method when m_ConnectionPoint is null, so
        /// it runs on the first subscription and again after a full unsubscribe. Any earlier list
        /// has already been set to null at that point, so nothing is lost when a new one replaces
        /// it.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point = null;
            // The 16 bytes form the IID of the outgoing event interface. FindConnectionPoint needs
            // it to pick which of the container's connection points to return.
            Guid riid = new Guid(new byte[] { 91, 1, 218, 91, 14, 221, 247, 78, 132, 108, 167, 31, 37, 91, 8, 39 });
            // The point is received into a local first and only then stored in the field.
            // FindConnectionPoint takes the IID by ref, as the COM signature requires, which is
            // why riid is a local variable.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = point;
            // A new list is created on every Init. Helpers advised on an earlier, released
            // connection point therefore never mix with cookies for the new one.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each call advises a new sink with the source, even when the same handler is added twice.
        /// Two identical adds produce two helpers and two cookies, so the handler runs twice per
        /// event until it has been removed twice.
        /// </summary>
        public void add_OnActivate(IUnGZipXEvents_OnActivateEventHandler handler)
        {
            // Every add and remove for all events takes the same lock on this instance. A lazy
            // Init and a final-release remove on other threads therefore cannot interleave with
            // this add.
            Monitor.Enter(this);
            try
            {
                // Lazy connection: the lookup happens only when a handler is actually added, and
                // again after the last handler was removed, which set this field back to null.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // The helper is a separate COM-visible sink object. The source calls into it, and
                // this provider keeps the helper reachable through the list for as long as it is
                // advised.
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise runs before the helper is stored. If Advise throws, the helper is never
                // added to the list, the lock is still released by finally, and the exception
                // reaches the caller.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                // The cookie identifies this one advise; the remove_ methods pass it back to
                // Unadvise to detach exactly this helper.
                helper.m_dwCookie = pdwCookie;
                // Only this delegate field is set on the helper. The other event fields stay null,
                // which is what lets each remove_ method skip helpers that belong to different
                // events.
                helper.m_OnActivateDelegate = handler;
                // Storing the helper is what makes it findable by remove_OnActivate. Its position
                // in the list does not matter, since removal searches by delegate.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Detaches the first OnActivate helper whose delegate equals the handler. If no helper
        /// matches, or nothing was ever added, the call returns without any effect or error.
        /// </summary>
        public void remove_OnActivate(IUnGZipXEvents_OnActivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // A null list means there are no subscriptions at all, either before any add or
                // after the final removal. The whole search is skipped in that case.
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is taken before any removal. The count == 1 test below uses it to
                    // mean "the list held only this helper". For example, with OnActivate and
                    // OnEnd both added, count is 2, so removing OnActivate leaves the connection
                    // open for OnEnd.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // The null check excludes helpers created for other events. Delegate
                        // Equals compares target and method, so a newly built delegate for the
                        // same method on the same object still matches the one that was added.
                        if ((helper.m_OnActivateDelegate != null) && helper.m_OnActivateDelegate.Equals(handler))
                        {
                            // The helper is removed from the list before Unadvise. If Unadvise
                            // throws, the helper is already gone from the list, and the exception
                            // leaves through finally with the lock released.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Tells the source to stop calling this helper, using the cookie that
                            // Advise returned.
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Worked case: with one helper, count is 1, so after RemoveAt the list
                            // is empty and the whole connection is torn down. With two helpers,
                            // count is 2 and this block is skipped.
                            if (count == 1)
                            {
                                // Releases this provider's reference to the connection point. The
                                // next add_ call then gets a fresh one from Init, not this
                                // released object.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // The method stops after the first match. This removes exactly one
                            // subscription per call, and it also keeps the loop from reading the
                            // list after RemoveAt has shifted the items and made count stale.
                            break;
                        }
                    }
                }
            }
            finally
            {
                // Released in finally so that an exception from Unadvise or ReleaseComObject
                // cannot leave the provider locked.
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same subscription steps as add_OnActivate. The helper is tagged through
        /// m_OnDeactivateDelegate, so only remove_OnDeactivate can find it.
        /// </summary>
        public void add_OnDeactivate(IUnGZipXEvents_OnDeactivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Setting only this field keeps the helper invisible to the remove_ methods of
                // every other event.
                helper.m_OnDeactivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Looks only at m_OnDeactivateDelegate. A handler added for OnDeactivate cannot be removed
        /// through another event's remove method, even when the delegate is the same object.
        /// </summary>
        public void remove_OnDeactivate(IUnGZipXEvents_OnDeactivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDeactivateDelegate != null) && helper.m_OnDeactivateDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Here count covers helpers for all events, not only OnDeactivate. The
                            // connection is released only when no subscription of any kind is
                            // left.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Subscribes a progress handler with its own helper and cookie. Adding the same handler
        /// twice advises twice.
        /// </summary>
        public void add_OnProgress(IUnGZipXEvents_OnProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // This one field marks the helper as a progress subscription.
                helper.m_OnProgressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one progress subscription per call. A handler that was added twice needs two
        /// calls before neither helper remains.
        /// </summary>
        public void remove_OnProgress(IUnGZipXEvents_OnProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnProgressDelegate != null) && helper.m_OnProgressDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Reached only when this progress helper was the only entry in the
                            // list.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnBegin subscription. If the connection point was released earlier, Init runs
        /// first and creates a new list.
        /// </summary>
        public void add_OnBegin(IUnGZipXEvents_OnBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only m_OnBeginDelegate is set on this helper.
                helper.m_OnBeginDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Searches from index 0, so when duplicates exist, the earliest added matching OnBegin
        /// helper is the one removed.
        /// </summary>
        public void remove_OnBegin(IUnGZipXEvents_OnBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnBeginDelegate != null) && helper.m_OnBeginDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // This teardown matches the other remove methods: unadvise first, then
                            // release the point and clear the list only when this was the only
                            // helper.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnChangeArchive subscription with a helper of its own.
        /// </summary>
        public void add_OnChangeArchive(IUnGZipXEvents_OnChangeArchiveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // This field is the key that remove_OnChangeArchive compares against.
                helper.m_OnChangeArchiveDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Has no effect when the list is null or holds no OnChangeArchive helper equal to the
        /// handler.
        /// </summary>
        public void remove_OnChangeArchive(IUnGZipXEvents_OnChangeArchiveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnChangeArchiveDelegate != null) && helper.m_OnChangeArchiveDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // For example, after three different events were subscribed and two
                            // removed, count is 1 here and the connection point is released.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnEnd subscription; the lock, lazy Init and Advise steps are the same as for the
        /// other add_ methods.
        /// </summary>
        public void add_OnEnd(IUnGZipXEvents_OnEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only m_OnEndDelegate is filled in on this helper.
                helper.m_OnEndDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OnEnd helper whose delegate equals the handler.
        /// </summary>
        public void remove_OnEnd(IUnGZipXEvents_OnEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnEndDelegate != null) && helper.m_OnEndDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The count taken before RemoveAt decides whether the shared
                            // connection is closed.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnError subscription; an exception from Init or Advise propagates after the lock
        /// is released.
        /// </summary>
        public void add_OnError(IUnGZipXEvents_OnErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only m_OnErrorDelegate is set, so this helper serves error notifications.
                helper.m_OnErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Looks only at helpers whose m_OnErrorDelegate is set.
        /// </summary>
        public void remove_OnError(IUnGZipXEvents_OnErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnErrorDelegate != null) && helper.m_OnErrorDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The connection is closed only when this error helper was the last
                            // subscription of any event.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnFileExists subscription through a new helper and cookie.
        /// </summary>
        public void add_OnFileExists(IUnGZipXEvents_OnFileExistsEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Tags this helper with the OnFileExists delegate.
                helper.m_OnFileExistsDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnFileExists subscription that matches the handler.
        /// </summary>
        public void remove_OnFileExists(IUnGZipXEvents_OnFileExistsEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnFileExistsDelegate != null) && helper.m_OnFileExistsDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The list is emptied and set to null together with the connection
                            // point, which keeps the two fields in step.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnNestedTarFile subscription.
        /// </summary>
        public void add_OnNestedTarFile(IUnGZipXEvents_OnNestedTarFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only m_OnNestedTarFileDelegate is set on the new helper.
                helper.m_OnNestedTarFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first matching OnNestedTarFile helper.
        /// </summary>
        public void remove_OnNestedTarFile(IUnGZipXEvents_OnNestedTarFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnNestedTarFileDelegate != null) && helper.m_OnNestedTarFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Reached only when no other helper of any event type remains.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnRenameFile subscription with its own advise cookie.
        /// </summary>
        public void add_OnRenameFile(IUnGZipXEvents_OnRenameFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Tags this helper for rename-file notifications only.
                helper.m_OnRenameFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OnRenameFile helper whose delegate equals the handler.
        /// </summary>
        public void remove_OnRenameFile(IUnGZipXEvents_OnRenameFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnRenameFileDelegate != null) && helper.m_OnRenameFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The last removal releases the connection point, so the next add of
                            // any event repeats Init.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnElapsedTime subscription.
        /// </summary>
        public void add_OnElapsedTime(IUnGZipXEvents_OnElapsedTimeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only this delegate field is set on the helper.
                helper.m_OnElapsedTimeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes one OnElapsedTime subscription per call, using its stored cookie.
        /// </summary>
        public void remove_OnElapsedTime(IUnGZipXEvents_OnElapsedTimeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnElapsedTimeDelegate != null) && helper.m_OnElapsedTimeDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // This block runs only when the list held exactly this one helper
                            // before removal.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Adds an OnExcludeFile subscription, the last of this file's event pairs.
        /// </summary>
        public void add_OnExcludeFile(IUnGZipXEvents_OnExcludeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IUnGZipXEvents_SinkHelper helper = new IUnGZipXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                // Only m_OnExcludeFileDelegate is set on this helper.
                helper.m_OnExcludeFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the first OnExcludeFile helper whose delegate equals the handler.
        /// </summary>
        public void remove_OnExcludeFile(IUnGZipXEvents_OnExcludeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnGZipXEvents_SinkHelper helper = (IUnGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnExcludeFileDelegate != null) && helper.m_OnExcludeFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Emptying the list here closes the shared connection for every event
                            // at once.
                            if (count == 1)
                            {
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Only stores the source. No connection point is looked up until the first handler is
        /// added.
        /// </summary>
        public IUnGZipXEvents_EventProvider(object source)
        {
            // The cast throws InvalidCastException when the source does not implement
            // IConnectionPointContainer, so construction fails before any subscription can be
            // made.
            this.m_ConnectionPointContainer = (IConnectionPointContainer) source;
        }

        /// <summary>
        /// Disposal goes through this type's Finalize routine.
        /// </summary>
        public void Dispose()
        {
            // Finalize is called directly here, so the finalize logic runs on the caller's thread
            // at the moment of disposal.
            this.Finalize();
            // Suppressing finalization afterwards stops the runtime from running Finalize a second
            // time for this instance.
            GC.SuppressFinalize(this);
        }
    }
}
