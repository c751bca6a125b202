/*
 * Connects .NET handlers for ten event kinds to a COM object's connection point, using one sink
 * helper per subscription. Each add_ method looks up the connection point on demand through the
 * container passed to the constructor. It registers a new IUnTarXEvents_SinkHelper with Advise and
 * keeps that helper, its cookie and the handler in a shared list. Each remove_ method finds the
 * first matching helper, drops it and calls Unadvise; removing the last helper releases the
 * connection point. All adds and removes hold a monitor on the provider instance.
 */
namespace ZTVXSuite
{
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Threading;

internal sealed partial class IUnTarXEvents_EventProvider : IUnTarXEvents_Event, IDisposable
{
    /// <summary>
    /// Set once by the constructor and kept for the provider's lifetime; Init queries it again
    /// whenever the connection point must be found after a full release.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Holds one sink helper per successful add call, in subscription order. It is null before the
    /// first add and again after the last helper is removed, because Init creates it and the
    /// release path in each remove clears it.
    /// </summary>
    private ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// Init sets this together with the helper list, and the release path clears both; add methods
    /// test this field to decide whether Init must run, while remove methods test the list.
    /// </summary>
    private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

    /// <summary>
    /// Called only from the add methods, with the lock held and m_ConnectionPoint null. If
    /// FindConnectionPoint fails, the interop layer raises its failing HRESULT as an exception,
    /// neither field is assigned, and the calling add leaves the list unchanged.
    /// </summary>
    private void Init()
    {
        System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
        // These sixteen bytes form the interface id passed by reference to FindConnectionPoint;
        // the Guid(byte[]) constructor reads them in its own field layout, so their order must be
        // kept as is.
        Guid riid = new Guid(new byte[] { 
          30, 140, 0x8d, 0x71, 0x3f, 0xa8, 0xdf, 0x43, 0x87, 0x35, 0x4e, 0xd8, 0x8e, 15, 0xd8, 0
         });
        this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out pConnectionPoint);
        this.m_ConnectionPoint = pConnectionPoint;
        // Created after the lookup succeeded, so a failed Init leaves the list null and later
        // removes stay no-ops.
        this.m_aEventSinkHelpers = new ArrayList();
    }

    /// <summary>
    /// Subscribes the handler to OnActivate by registering a new sink helper. Adding the same
    /// handler twice creates two helpers and two Advise registrations, so it takes two matching
    /// removes to detach it fully.
    /// </summary>
    public void add_OnActivate(IUnTarXEvents_OnActivateEventHandler handler)
    {
        // The monitor on this serializes every add and remove, so Init, Advise and the list update
        // act as one step with respect to other subscribers.
        Monitor.Enter(this);
        try
        {
            // The connection point is looked up only on the first subscription, or on the first
            // one after the last helper was removed.
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            // Advise hands the helper to the COM source and returns a cookie identifying this
            // registration; if it throws, the helper is never stored and the list is unchanged.
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            // The cookie is kept on the helper because the matching remove_ method passes it to
            // Unadvise.
            helper.m_dwCookie = pdwCookie;
            // Only this delegate field is assigned on the new helper, which is how
            // remove_OnActivate later tells OnActivate helpers apart from those made for other
            // events.
            helper.m_OnActivateDelegate = handler;
            // Added only after Advise succeeded, so every helper in the list holds a cookie that
            // was returned by Advise.
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            // Exit runs in finally so an exception from Init or Advise does not leave the provider
            // locked.
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Same sequence as add_OnActivate, with the handler stored in m_OnBeginDelegate; OnBegin
    /// subscribers get their own helper and cookie instead of sharing one with other events.
    /// </summary>
    public void add_OnBegin(IUnTarXEvents_OnBeginEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnBeginDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Registers a separate helper for OnDeactivate. For example, with one OnActivate and one
    /// OnDeactivate handler attached, the list holds two helpers and the connection point has
    /// issued two cookies.
    /// </summary>
    public void add_OnDeactivate(IUnTarXEvents_OnDeactivateEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnDeactivateDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Adds an OnEnd subscription; as in every add, the cookie and delegate are set on the helper
    /// only after Advise returns.
    /// </summary>
    public void add_OnEnd(IUnTarXEvents_OnEndEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnEndDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Adds an OnError subscription through its own helper, which only remove_OnError can later
    /// match, since only m_OnErrorDelegate is assigned.
    /// </summary>
    public void add_OnError(IUnTarXEvents_OnErrorEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnErrorDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Adds an OnFileExists subscription; the first add of any kind also performs the connection
    /// point lookup through Init.
    /// </summary>
    public void add_OnFileExists(IUnTarXEvents_OnFileExistsEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnFileExistsDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Adds an OnProgress subscription, one helper and one Advise call per handler.
    /// </summary>
    public void add_OnProgress(IUnTarXEvents_OnProgressEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnProgressDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Adds an OnRenameFile subscription using the same lock, lazy Init and Advise steps as the
    /// other adds.
    /// </summary>
    public void add_OnRenameFile(IUnTarXEvents_OnRenameFileEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnRenameFileDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Adds an OnElapsedTime subscription; its helper joins the shared list after Advise succeeds.
    /// </summary>
    public void add_OnElapsedTime(IUnTarXEvents_OnElapsedTimeEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnElapsedTimeDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Adds an OnExcludeFile subscription; an exception from Advise here leaves earlier
    /// subscriptions untouched.
    /// </summary>
    public void add_OnExcludeFile(IUnTarXEvents_OnExcludeFileEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_ConnectionPoint == null)
            {
                this.Init();
            }
            IUnTarXEvents_SinkHelper helper = new IUnTarXEvents_SinkHelper();
            int pdwCookie = 0;
            this.m_ConnectionPoint.Advise(helper, out pdwCookie);
            helper.m_dwCookie = pdwCookie;
            helper.m_OnExcludeFileDelegate = handler;
            this.m_aEventSinkHelpers.Add(helper);
        }
        finally
        {
            Monitor.Exit(this);
        }
    }

    /// <summary>
    /// Detaches the first OnActivate helper whose delegate equals the handler; if none matches, or
    /// nothing was added, it does nothing. Delegate equality compares target and method, so a
    /// separately created delegate for the same method on the same object still matches.
    /// </summary>
    public void remove_OnActivate(IUnTarXEvents_OnActivateEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            // The list is null before the first add and after the last removal, which makes a
            // remove in those states a no-op.
            if (this.m_aEventSinkHelpers != null)
            {
                // The count is taken before any removal; it serves as the loop bound and also
                // tells whether the matched helper is the last one.
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    // The null check skips helpers created by other add methods, whose OnActivate
                    // field was not assigned.
                    if ((helper.m_OnActivateDelegate != null) && helper.m_OnActivateDelegate.Equals(handler))
                    {
                        // The helper leaves the list before Unadvise is called, so if Unadvise
                        // throws it is already gone from the list.
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // The count is the size before RemoveAt, so count <= 1 means the list is
                        // now empty. Example: two subscribers give count 2, and removing one keeps
                        // the connection point. Removing the remaining one sees count 1, releases
                        // the connection point and clears both fields, so the next add runs Init
                        // again.
                        if (count <= 1)
                        {
                            Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        // Stopping at the first match removes one subscription per call, and the
                        // loop never reads past the list that RemoveAt just shortened.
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
    /// Detaches one OnBegin helper matching the handler, following the same search, Unadvise and
    /// last-helper release as remove_OnActivate.
    /// </summary>
    public void remove_OnBegin(IUnTarXEvents_OnBeginEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    // Helpers for other events have a null m_OnBeginDelegate and are skipped here.
                    if ((helper.m_OnBeginDelegate != null) && helper.m_OnBeginDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        // A release here also drops helpers for no other event, because the check
                        // only passes when this was the only helper in the list.
                        if (count <= 1)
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
    /// Detaches one OnDeactivate helper; a handler never added for OnDeactivate leaves the list and
    /// the connection point as they are.
    /// </summary>
    public void remove_OnDeactivate(IUnTarXEvents_OnDeactivateEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnDeactivateDelegate != null) && helper.m_OnDeactivateDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Detaches one OnEnd helper; if this helper was the last of any kind, the connection point is
    /// released.
    /// </summary>
    public void remove_OnEnd(IUnTarXEvents_OnEndEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnEndDelegate != null) && helper.m_OnEndDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Detaches one OnError helper, passing its stored cookie to Unadvise.
    /// </summary>
    public void remove_OnError(IUnTarXEvents_OnErrorEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnErrorDelegate != null) && helper.m_OnErrorDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Detaches one OnFileExists helper matched by delegate equality.
    /// </summary>
    public void remove_OnFileExists(IUnTarXEvents_OnFileExistsEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnFileExistsDelegate != null) && helper.m_OnFileExistsDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Detaches one OnProgress helper; duplicates added earlier stay registered until removed one
    /// by one.
    /// </summary>
    public void remove_OnProgress(IUnTarXEvents_OnProgressEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnProgressDelegate != null) && helper.m_OnProgressDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Detaches one OnRenameFile helper under the same monitor as all other adds and removes.
    /// </summary>
    public void remove_OnRenameFile(IUnTarXEvents_OnRenameFileEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnRenameFileDelegate != null) && helper.m_OnRenameFileDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Detaches one OnElapsedTime helper; with OnElapsedTime as the only subscription, count is 1
    /// and the connection point is released.
    /// </summary>
    public void remove_OnElapsedTime(IUnTarXEvents_OnElapsedTimeEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnElapsedTimeDelegate != null) && helper.m_OnElapsedTimeDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Detaches one OnExcludeFile helper, with the same release on the last removal as the other
    /// removes.
    /// </summary>
    public void remove_OnExcludeFile(IUnTarXEvents_OnExcludeFileEventHandler handler)
    {
        Monitor.Enter(this);
        try
        {
            if (this.m_aEventSinkHelpers != null)
            {
                int count = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < count; i++)
                {
                    IUnTarXEvents_SinkHelper helper = (IUnTarXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                    if ((helper.m_OnExcludeFileDelegate != null) && helper.m_OnExcludeFileDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                        if (count <= 1)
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
    /// Stores the container only; no COM call is made until the first subscription. The cast throws
    /// InvalidCastException if the argument does not support the connection point container
    /// interface, while null passes the cast and fails only when Init calls FindConnectionPoint.
    /// </summary>
    public IUnTarXEvents_EventProvider(object pCPContainer)
    {
        this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) pCPContainer;
    }

    public void Dispose()
    {
        // Cleanup is delegated to ReleaseConnections.
        this.ReleaseConnections();
        // Runs after ReleaseConnections, so if that call throws, finalization stays registered for
        // this instance.
        GC.SuppressFinalize(this);
    }
}
}
