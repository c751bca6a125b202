/*
 * Connects a COM connection point to .NET delegates. Each add_ method subscribes one handler: it
 * creates a new sink helper, advises it on the connection point, and stores the handler in that
 * sink's field for the event. Each remove_ method finds the first sink whose field for that event
 * equals the handler, then unadvises it and drops it from the list. All event kinds share one
 * connection point and one sink list, which Init creates on the first add, so the connection point
 * stays alive while any subscription of any kind remains. Every add and remove holds a lock on the
 * instance for its whole body, and the constructor must supply the container before any add runs.
 */
using System;
namespace ZTVXSuite
{
    /// <summary>
    ///Class to process the events from the IZipKeyXEvents interface.
    ///</summary>
    internal sealed partial class IZipKeyXEvents_EventProvider : IZipKeyXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// The object the connection point is looked up from. The constructor sets it and only Init
        /// reads it, so a null here surfaces on the first add, when Init calls through it.
        /// </summary>
        System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per live subscription, whatever its event kind. It is null until
        /// the first add runs Init, and it is set back to null when the last sink is removed, which
        /// is why each remove tests it before scanning. Entries come back as object and are cast to
        /// the sink helper type on each read.
        /// </summary>
        System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// The connection point every sink is advised on. Null means either not yet set up or
        /// released after the last remove. Each add tests this field, not the list, to decide
        /// whether Init must run.
        /// </summary>
        System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Finds the connection point for the event interface identified below and starts an empty
        /// sink list. It is called only from the add methods, while the lock is held and
        /// m_ConnectionPoint is null. It replaces the list outright, so it must not run while sinks
        /// with live cookies are still listed.
        /// </summary>
        private void Init()
        {
            // Stays null unless FindConnectionPoint assigns it through the out parameter.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            Guid _uuid;
            // The interface identifier handed to FindConnectionPoint, built with the Guid(byte[])
            // constructor, which needs exactly sixteen bytes.
            _uuid = new Guid(new byte[] {
            0xfe,
            0x8f,
            0x4a,
            0x31,
            0x6a,
            0xe3,
            0xe0,
            0x43,
            0xa9,
            0x47,
            0x82,
            0xbc,
            0x5d,
            0x91,
            0xeb,
            0x94});
            // If this call throws, neither field has been assigned yet. m_ConnectionPoint stays
            // null, so the next add tries Init again from the start.
            m_ConnectionPointContainer.FindConnectionPoint(ref _uuid, out pCP);
            m_ConnectionPoint = pCP;
            // After this line both fields are set together. Every remove relies on that state:
            // once it sees a non-null list, it uses m_ConnectionPoint without testing it.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        ///Event OnBegin delegate
        ///</summary>
        public void add_OnBegin(IZipKeyXEvents_OnBeginEventHandler pDelegate)
        {
            // Locks on the instance so that adds and removes for any event, on any thread, see one
            // consistent connection point and list. The lock is taken before the try, so the
            // finally only exits a monitor that was actually entered.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // This runs on the very first add, and again on the first add after a remove
                    // has released the connection point and cleared both fields.
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                // Every subscription gets its own sink, even when the same handler is added twice.
                // Two adds of one handler give two sinks with two cookies, and each remove takes
                // away one of them.
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Advise registers the sink with the COM source and returns a cookie that names
                // this one connection. If Advise throws, nothing is listed, but Init has already
                // run, so the connection point stays set and the list may stay empty.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                // The cookie is kept on the sink itself, so remove can disconnect exactly this
                // connection and no other.
                pSink.m_dwCookie = dwCookie;
                // Only the OnBegin field of this sink is set here. The remove methods for other
                // events test their own field for null first, so they pass over this sink.
                pSink.m_OnBeginDelegate = (pDelegate);
                // The sink is listed only after Advise has succeeded, so every entry in the list
                // carries a cookie from the current connection point.
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                // Runs even when Init or Advise throws, so a failed add never leaves the instance
                // locked.
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Unsubscribes the first sink, scanning from the front of the shared list, whose OnBegin
        /// delegate equals pDelegate. Delegate equality compares target and method, so a newly
        /// built delegate for the same method on the same object still matches. A null list, an
        /// empty list or no match changes nothing and raises no error.
        /// </summary>
        public void remove_OnBegin(IZipKeyXEvents_OnBeginEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                // The list is null when nothing was ever added or the last sink was already
                // removed; in both cases there is nothing to unadvise.
                if ((m_aEventSinkHelpers != null))
                {
                    // cnt is read once, before any removal. It serves both as the loop bound and
                    // as the test for releasing the connection point below.
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    // The list can be non-null yet empty, for example when Init ran but Advise
                    // then threw. The do-while body would read index 0 without this guard.
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // The null test keeps Equals from being called on an empty field.
                            // Sinks that other add methods filled in are skipped here.
                            if (((sinkHelper.m_OnBeginDelegate != null) 
                                        && sinkHelper.m_OnBeginDelegate.Equals(pDelegate)))
                            {
                                // The sink leaves the list before Unadvise. Because the loop
                                // breaks right after, the shifted indices are never read.
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Disconnects only this sink on the COM side, using the cookie
                                // saved at add time. The other sinks on the same connection point
                                // keep receiving events.
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // cnt is the size before the removal, so this holds only when the
                                // removed sink was the last one of any kind. Example: with OnBegin
                                // and OnEnd each subscribed, cnt is 2, so removing OnBegin keeps
                                // the connection point; a later removal of OnEnd sees cnt 1 and
                                // releases it.
                                if ((cnt <= 1))
                                {
                                    // Drops the runtime's reference to the connection point. This
                                    // comes after the final Unadvise, which needed the object
                                    // still usable.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    // Clearing both fields returns the provider to its starting
                                    // state, so the next add runs Init and builds a fresh list.
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // One call removes at most one sink, matching one earlier add.
                                break;
                            }
                            // Moves past a sink that did not match; the scan ends once index
                            // reaches cnt.
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnChange delegate
        ///</summary>
        public void add_OnChange(IZipKeyXEvents_OnChangeEventHandler pDelegate)
        {
            // Shares the instance lock with every other add and remove, so it waits while one of
            // them runs on another thread.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Same steps as add_OnBegin: advise first, then record the cookie and handler on
                // the sink.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // The handler goes into the OnChange field, the only field remove_OnChange
                // compares against.
                pSink.m_OnChangeDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnChange(IZipKeyXEvents_OnChangeEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    // The count is taken from the shared list, so it includes sinks for every
                    // event, not only OnChange.
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Only sinks made by add_OnChange have this field filled, so only they
                            // can match here.
                            if (((sinkHelper.m_OnChangeDelegate != null) 
                                        && sinkHelper.m_OnChangeDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Releases the connection point only if this OnChange sink was the
                                // single remaining entry in the list.
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnEnd delegate
        ///</summary>
        public void add_OnEnd(IZipKeyXEvents_OnEndEventHandler pDelegate)
        {
            // The monitor is held from the lazy set-up through to the list insert, so two threads
            // can never both run Init.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // If Advise throws here, m_ConnectionPoint stays set and the list may be empty.
                // The count guard in every remove handles that state.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // Stores the OnEnd handler only after the cookie is on the sink.
                pSink.m_OnEndDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnEnd(IZipKeyXEvents_OnEndEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Example: one OnBegin sink, then two OnEnd sinks holding the same
                            // handler, so cnt is 3. The scan skips index 0, removes index 1, and
                            // leaves the second OnEnd sink listed.
                            if (((sinkHelper.m_OnEndDelegate != null) 
                                        && sinkHelper.m_OnEndDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // In that example cnt is 3, so the connection point is kept and
                                // the remaining two sinks stay advised.
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnError delegate
        ///</summary>
        public void add_OnError(IZipKeyXEvents_OnErrorEventHandler pDelegate)
        {
            // Entering the monitor can block; the finally below makes sure it is always exited.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // The handler lands in the OnError field of a brand-new sink, never in a sink that
                // is already listed.
                pSink.m_OnErrorDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnError(IZipKeyXEvents_OnErrorEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Example: the list holds [OnBegin sink, OnError sink], so cnt is 2.
                            // Index 0 has no OnError handler and is skipped; index 1 matches, is
                            // removed and unadvised, and the connection point is kept.
                            if (((sinkHelper.m_OnErrorDelegate != null) 
                                        && sinkHelper.m_OnErrorDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Unadvise has already run at this point, so the connection point
                                // is released only once no cookies remain outstanding on it.
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnFound delegate
        ///</summary>
        public void add_OnFound(IZipKeyXEvents_OnFoundEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Each add issues its own Advise, so the COM source sees one connection per
                // subscription rather than one per provider.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // The OnFound handler is attached to the sink that owns this cookie.
                pSink.m_OnFoundDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnFound(IZipKeyXEvents_OnFoundEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // If the same OnFound handler was added twice, the earlier sink in the
                            // list is the one removed; the later one keeps its connection.
                            if (((sinkHelper.m_OnFoundDelegate != null) 
                                        && sinkHelper.m_OnFoundDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    // The last subscription of any kind is going away, so the
                                    // runtime reference to the connection point is dropped here.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnActivate delegate
        ///</summary>
        public void add_OnActivate(IZipKeyXEvents_OnActivateEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Init sets both fields, so the lines below can use m_ConnectionPoint and the
                    // list without testing for null.
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                pSink.m_OnActivateDelegate = (pDelegate);
                // After this, remove_OnActivate can find the sink through its OnActivate field.
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnActivate(IZipKeyXEvents_OnActivateEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                // Reading the list under the lock means a concurrent remove cannot null it out
                // between this test and the loop.
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((sinkHelper.m_OnActivateDelegate != null) 
                                        && sinkHelper.m_OnActivateDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie always belongs to the current connection point. The
                                // list is replaced whenever the connection point is, so older
                                // cookies never remain listed.
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnDeactivate delegate
        ///</summary>
        public void add_OnDeactivate(IZipKeyXEvents_OnDeactivateEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Advise sends the sink to the COM source; the handler is stored right after it
                // returns.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // Only the OnDeactivate field is filled, so the other remove methods pass over
                // this sink.
                pSink.m_OnDeactivateDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnDeactivate(IZipKeyXEvents_OnDeactivateEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // A null pDelegate never matches, since the stored field must be
                            // non-null and Equals of a delegate against null is false.
                            if (((sinkHelper.m_OnDeactivateDelegate != null) 
                                        && sinkHelper.m_OnDeactivateDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    // Setting the list to null, rather than leaving it empty,
                                    // sends later removes straight out through the null test.
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnNextVolume delegate
        ///</summary>
        public void add_OnNextVolume(IZipKeyXEvents_OnNextVolumeEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                // The 0 is never used: Advise overwrites it through the out parameter.
                int dwCookie = 0;
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // The OnNextVolume handler is paired with the cookie for its own connection.
                pSink.m_OnNextVolumeDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnNextVolume(IZipKeyXEvents_OnNextVolumeEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Matches on the OnNextVolume field only, so the first sink made by
                            // add_OnNextVolume with an equal handler is the one removed.
                            if (((sinkHelper.m_OnNextVolumeDelegate != null) 
                                        && sinkHelper.m_OnNextVolumeDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Leaves the loop right away, so cnt and index are never compared
                                // against the shortened list.
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnGetZipFirstDisk delegate
        ///</summary>
        public void add_OnGetZipFirstDisk(IZipKeyXEvents_OnGetZipFirstDiskEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Called while the lock is still held, so the cookie and the list insert stay
                // consistent with this Advise.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // The OnGetZipFirstDisk handler is stored in its own field on the new sink.
                pSink.m_OnGetZipFirstDiskDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnGetZipFirstDisk(IZipKeyXEvents_OnGetZipFirstDiskEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // The compare goes through the OnGetZipFirstDisk field, which stays
                            // null on sinks created for any other event.
                            if (((sinkHelper.m_OnGetZipFirstDiskDelegate != null) 
                                        && sinkHelper.m_OnGetZipFirstDiskDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Example: if only this one sink was listed, cnt is 1, so after
                                // Unadvise the connection point is released and both fields are
                                // cleared.
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnGetZipNextDisk delegate
        ///</summary>
        public void add_OnGetZipNextDisk(IZipKeyXEvents_OnGetZipNextDiskEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Each subscription creates its own COM connection with a distinct cookie, even
                // for a handler that is already subscribed.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // Sets the OnGetZipNextDisk field, the one remove_OnGetZipNextDisk looks at.
                pSink.m_OnGetZipNextDiskDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnGetZipNextDisk(IZipKeyXEvents_OnGetZipNextDiskEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Sinks made for other events fail the null test here and are skipped
                            // without calling Equals.
                            if (((sinkHelper.m_OnGetZipNextDiskDelegate != null) 
                                        && sinkHelper.m_OnGetZipNextDiskDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise runs while the connection point is still referenced;
                                // the release, when it happens, follows it.
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnGetZipLastDisk delegate
        ///</summary>
        public void add_OnGetZipLastDisk(IZipKeyXEvents_OnGetZipLastDiskEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // A throw from Advise escapes after the finally releases the lock, and the list
                // stays as it was before this call.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // The OnGetZipLastDisk handler is recorded on the sink that was just advised.
                pSink.m_OnGetZipLastDiskDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnGetZipLastDisk(IZipKeyXEvents_OnGetZipLastDiskEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Only the first equal OnGetZipLastDisk handler found is taken out of
                            // the list.
                            if (((sinkHelper.m_OnGetZipLastDiskDelegate != null) 
                                        && sinkHelper.m_OnGetZipLastDiskDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Any sink of another event still in the list keeps the connection
                                // point alive past this removal.
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnProgress delegate
        ///</summary>
        public void add_OnProgress(IZipKeyXEvents_OnProgressEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // The cookie written by Advise is copied to the sink on the next line.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // This is the handler that remove_OnProgress will compare.
                pSink.m_OnProgressDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnProgress(IZipKeyXEvents_OnProgressEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Equality goes through Delegate.Equals, so an equal but separately
                            // created OnProgress delegate is still found.
                            if (((sinkHelper.m_OnProgressDelegate != null) 
                                        && sinkHelper.m_OnProgressDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    // The release happens only when this OnProgress sink was the
                                    // last entry of any kind.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnElapsedTime delegate
        ///</summary>
        public void add_OnElapsedTime(IZipKeyXEvents_OnElapsedTimeEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Each elapsed-time subscription is advised separately on the shared connection
                // point.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // Stores the OnElapsedTime handler on the new sink.
                pSink.m_OnElapsedTimeDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnElapsedTime(IZipKeyXEvents_OnElapsedTimeEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Only sinks created by add_OnElapsedTime have this field set and can
                            // match.
                            if (((sinkHelper.m_OnElapsedTimeDelegate != null) 
                                        && sinkHelper.m_OnElapsedTimeDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    // Clearing the list here makes later removes return
                                    // immediately until an add runs Init again.
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        ///Event OnCorruptZipHeader delegate
        ///</summary>
        public void add_OnCorruptZipHeader(IZipKeyXEvents_OnCorruptZipHeaderEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                IZipKeyXEvents_SinkHelper pSink;
                pSink = new IZipKeyXEvents_SinkHelper();
                int dwCookie = 0;
                // Advise uses the connection point Init found, or the one already in place from
                // earlier adds.
                m_ConnectionPoint.Advise(pSink, out dwCookie);
                pSink.m_dwCookie = dwCookie;
                // This is the last event kind handled here; its handler goes into the
                // OnCorruptZipHeader field.
                pSink.m_OnCorruptZipHeaderDelegate = (pDelegate);
                m_aEventSinkHelpers.Add(pSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        public void remove_OnCorruptZipHeader(IZipKeyXEvents_OnCorruptZipHeaderEventHandler pDelegate)
        {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null))
                {
                    int cnt = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt))
                    {
                        do
                        {
                            IZipKeyXEvents_SinkHelper sinkHelper;
                            sinkHelper = ((IZipKeyXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Example: one OnCorruptZipHeader sink and one OnProgress sink, so cnt
                            // is 2. This removal unadvises the first and leaves the connection
                            // point in place.
                            if (((sinkHelper.m_OnCorruptZipHeaderDelegate != null) 
                                        && sinkHelper.m_OnCorruptZipHeaderDelegate.Equals(pDelegate)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((cnt <= 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    // The provider is back to its initial state; the connection
                                    // point is looked up again on the next add of any event.
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the container only; the connection point is not looked up until the first add,
        /// through Init.
        /// </summary>
        public IZipKeyXEvents_EventProvider(Object container)
        {
            // The cast throws InvalidCastException if container does not implement
            // IConnectionPointContainer. A null container passes the cast and fails only later, in
            // Init.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container);
        }

        /// <summary>
        /// Calls Finalize, then asks the runtime not to run finalization for this instance again,
        /// so that work happens once.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            // Must come after Finalize, so the runtime skips the finalizer only once Finalize has
            // already run.
            GC.SuppressFinalize(this);
        }
    }
}
