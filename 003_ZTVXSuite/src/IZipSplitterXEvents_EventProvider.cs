/*
 * Adapts COM connection-point events into .NET add and remove handler methods: each add wraps one
 * delegate in a new IZipSplitterXEvents_SinkHelper, advises it on one shared IConnectionPoint and
 * records the helper, and each remove finds the matching helper, unadvises it by cookie and drops
 * it. The connection point is fetched lazily by Init on the first add, through the container
 * passed to the constructor, and is released again when the last helper is removed, so later adds
 * start a fresh connection. All add and remove methods lock on the provider itself, because they
 * share the connection point and the helper list. Dispose runs Finalize directly and then
 * suppresses finalization.
 */
namespace ZTVXSuite
{
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;
    
    [ComVisible(false)]
    internal sealed partial class IZipSplitterXEvents_EventProvider : IZipSplitterXEvents_Event, IDisposable
    {
        
        // IConnectionPointContainer object.
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        // dynamic array for SinkHelpers
        private ArrayList m_aEventSinkHelpers;
        
        // IConnectionPoint object. This is the actual eventinterface provider.
        private IConnectionPoint m_ConnectionPoint;
        
        // A method to initialize the object. Called by all public add_ methods to make
        // sure the provider is initialized.
        private void Init()
        {
            // local IConnectionPoint used to capture the temporary interface.
            IConnectionPoint connectionPoint = null;
            // get the correct IID to locate the desired connection point interface.
            Guid IID = new Guid(new byte[] {
                        123, 204, 84, 164, 70, 
                        71, 74, 66, 177, 170, 
                        247, 24, 198, 142, 141, 
                        107});
            // ask for the IConnectionPoint interface.
            m_ConnectionPointContainer.FindConnectionPoint(ref IID, out connectionPoint);
            // convert it to IConnectionPoint
            m_ConnectionPoint = connectionPoint;
            // initialize the SinkHelper array.
            m_aEventSinkHelpers = new ArrayList();
        }
        
        // EVENT: OnProgress
        public void add_OnProgress(IZipSplitterXEvents_OnProgressEventHandler handler)
        {
            // Locking on this provider makes the lazy Init, the Advise call and the list update
            // one step, so two threads adding at once cannot both see a null connection point and
            // connect twice.
            Monitor.Enter(this);
            try
            {
                // The connection point is null before the first add and again after the last
                // handler of any event has been removed, so this check also reconnects after a
                // full teardown.
                if ((m_ConnectionPoint == null))
                {
                    // Init asks the container for the connection point and replaces the helper
                    // list with a new empty one; if FindConnectionPoint throws, m_ConnectionPoint
                    // stays null and the next add tries again.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                // The zero only satisfies definite assignment for the out argument; Advise
                // overwrites it with the connection's cookie.
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is the only handle Unadvise accepts, so it is kept on the helper that
                // the remove methods later find in the list.
                helper.m_dwCookie = cookie;
                // Only this event's delegate field is set, and remove_OnProgress compares only
                // this field, so the same method added to another event is tracked by a separate
                // helper.
                helper.m_OnProgressDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Released in finally, so an exception from Init or Advise still frees the lock;
                // in that case the helper never reaches the list.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Undoes the first add_OnProgress whose delegate equals handler, by delegate equality, so
        /// a new delegate built from the same method and target matches; if no helper matches, or
        /// nothing was ever added, nothing changes.
        /// </summary>
        public void remove_OnProgress(IZipSplitterXEvents_OnProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // The list is null until the first add and again after the last removal, so
                // removing in either state is a no-op rather than an exception.
                if ((m_aEventSinkHelpers != null))
                {
                    // The count is read once before any removal; it bounds the loop and also
                    // decides cleanup, since a count of one means the helper about to go is the
                    // last.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnProgressDelegate != null) 
                                    && (item.m_OnProgressDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Example: with two helpers, removing one sees count 2 and keeps
                                // the connection; removing the other sees count 1, so the list is
                                // now empty and the connection point's wrapper is released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first match goes, so a handler added twice needs two
                            // removes; stopping here also avoids indexing the shortened list with
                            // the old count.
                            break;
                        }
                    }
                }
            }
            finally
            {
                // The lock is freed even if Unadvise throws; by then the helper has already been
                // taken out of the list.
                Monitor.Exit(this);
            }
        }
        
        // EVENT: OnNextVolume
        public void add_OnNextVolume(IZipSplitterXEvents_OnNextVolumeEventHandler handler)
        {
            // Shares the provider-wide lock with every other add and remove, since all events use
            // the one connection point and helper list.
            Monitor.Enter(this);
            try
            {
                // A null connection point means no helper of any event is registered, so Init
                // rebuilds both the connection and an empty list.
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Each add gets its own cookie from Advise, even when the same handler is added
                // twice, so each registration can be undone separately.
                helper.m_dwCookie = cookie;
                // The stored delegate is the key that remove_OnNextVolume matches with Equals.
                helper.m_OnNextVolumeDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Searches the helpers in the order they were added, across all events, and removes the
        /// first whose next-volume delegate equals handler.
        /// </summary>
        public void remove_OnNextVolume(IZipSplitterXEvents_OnNextVolumeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        // The list only ever receives IZipSplitterXEvents_SinkHelper objects from
                        // the add methods, so this cast matches what was stored.
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnNextVolumeDelegate != null) 
                                    && (item.m_OnNextVolumeDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                // Clearing the field makes the next add of any event call Init
                                // again instead of advising on a released connection point.
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Leaves after one match, so later duplicates of the same handler stay
                            // advised.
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
        
        // EVENT: OnSplitNewVolume
        public void add_OnSplitNewVolume(IZipSplitterXEvents_OnSplitNewVolumeEventHandler handler)
        {
            // Any outside code that locks this same provider object will contend with these add
            // and remove calls.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init runs here only when nothing is connected; otherwise the existing
                    // connection point and list are reused.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Keeping the cookie with its helper ties one Advise to one delegate, which is
                // what lets remove_OnSplitNewVolume unadvise exactly that registration.
                helper.m_dwCookie = cookie;
                helper.m_OnSplitNewVolumeDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Exit pairs with the Enter above on every path out of the try block.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// A handler that was never added, or was added to a different event, finds no match here
        /// and leaves the connection untouched.
        /// </summary>
        public void remove_OnSplitNewVolume(IZipSplitterXEvents_OnSplitNewVolumeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count before removal: a value of 1 here means this removal empties the list.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnSplitNewVolumeDelegate != null) 
                                    && (item.m_OnSplitNewVolumeDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Releasing the wrapper when the list empties lets the connection
                                // point go while no handler needs it; the container reference is
                                // kept for the next Init.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Break is needed because RemoveAt shifts the later items down while
                            // the loop bound still holds the old count.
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
        
        // EVENT: OnSplitDeleteVolume
        public void add_OnSplitDeleteVolume(IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler handler)
        {
            // The same lock guards the null test and the Init call, so the lazy connect happens
            // once per empty period.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                // Overwritten by Advise before use.
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // A helper carries one event's delegate per add; adding the same method to several
                // events creates several helpers and cookies.
                helper.m_OnSplitDeleteVolumeDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one registration of handler for OnSplitDeleteVolume; registrations for other
        /// events are not looked at, since only this event's field is compared.
        /// </summary>
        public void remove_OnSplitDeleteVolume(IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                // Guards against calling remove before any add, when Init has not yet created the
                // list.
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        // Items are visited by index in add order, so the oldest matching
                        // registration is the one removed.
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnSplitDeleteVolumeDelegate != null) 
                                    && (item.m_OnSplitDeleteVolumeDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // The connection point was obtained from the container in Init;
                                // releasing it here is balanced by the next Init fetching it
                                // again.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // One removal per call, matching one add per call.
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
        
        // EVENT: OnSplitBegin
        public void add_OnSplitBegin(IZipSplitterXEvents_OnSplitBeginEventHandler handler)
        {
            // Add and remove for every event lock the same object, so they never interleave.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // After a full teardown this creates a new empty list, discarding nothing,
                    // since the old list was already set to null.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Without this cookie the registration could not be passed to Unadvise later.
                helper.m_dwCookie = cookie;
                helper.m_OnSplitBeginDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Ensures the lock does not stay held when Advise fails, for example because the
                // source rejects the sink.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matching uses Delegate.Equals on the split-begin field, so removing needs a delegate
        /// equal to the one added, not the same instance.
        /// </summary>
        public void remove_OnSplitBegin(IZipSplitterXEvents_OnSplitBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        // Each helper may hold a delegate for a different event; the null test in
                        // the condition skips helpers registered for other events.
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnSplitBeginDelegate != null) 
                                    && (item.m_OnSplitBeginDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Reached only when count was 1, that is, the list held just this
                                // helper.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Stops the scan once the matching helper is unadvised.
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
        
        // EVENT: OnSplitEnd
        public void add_OnSplitEnd(IZipSplitterXEvents_OnSplitEndEventHandler handler)
        {
            // Serializes with all other add and remove methods on this provider.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Lazy connection: no COM connection point is requested until a handler is
                    // actually added.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie from Advise identifies this sink to the connection point for the
                // later Unadvise.
                helper.m_dwCookie = cookie;
                // Set after Advise returns; remove_OnSplitEnd compares this field to find the
                // helper again.
                helper.m_OnSplitEndDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like the other remove methods but keys on the split-end delegate field.
        /// </summary>
        public void remove_OnSplitEnd(IZipSplitterXEvents_OnSplitEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Example: three helpers registered, count is 3, the match is removed and two
                    // remain, so the connection point stays.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnSplitEndDelegate != null) 
                                    && (item.m_OnSplitEndDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Releases the runtime wrapper of the connection point once no
                                // helpers are left.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Prevents the loop from reading past the list, which is one item
                            // shorter after RemoveAt.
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
        
        // EVENT: OnSplitProgress
        public void add_OnSplitProgress(IZipSplitterXEvents_OnSplitProgressEventHandler handler)
        {
            // The lock covers the whole add, so a concurrent remove cannot release the connection
            // point between the null check and Advise.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init also resets the helper list, which is safe here because a null
                    // connection point means the list is null or unused.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Stored per helper because each Advise returns a distinct cookie.
                helper.m_dwCookie = cookie;
                helper.m_OnSplitProgressDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Always paired with the Enter above through the finally block.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first registration whose split-progress delegate equals handler; duplicates
        /// of that handler remain until removed one call at a time.
        /// </summary>
        public void remove_OnSplitProgress(IZipSplitterXEvents_OnSplitProgressEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Captured before the loop body removes anything, so it reflects the list size
                    // on entry.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnSplitProgressDelegate != null) 
                                    && (item.m_OnSplitProgressDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // When this fires, both the connection point and the list are
                                // discarded together, keeping them null or non-null as a pair.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // One registration removed; the method returns after releasing the
                            // lock.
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
        
        // EVENT: OnBegin
        public void add_OnBegin(IZipSplitterXEvents_OnBeginEventHandler handler)
        {
            // Shares the lock on this provider with every other event accessor.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Runs only while nothing is connected; later adds reuse the existing
                    // connection point.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Kept for Unadvise; the cookie has no other use in this class.
                helper.m_dwCookie = cookie;
                // Only the begin delegate is assigned on this helper, so it pairs one handler with
                // one event.
                helper.m_OnBeginDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// No-op when handler was never added for OnBegin or the list is null.
        /// </summary>
        public void remove_OnBegin(IZipSplitterXEvents_OnBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Used both as the loop limit and to detect that the last helper is being
                    // removed.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnBeginDelegate != null) 
                                    && (item.m_OnBeginDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Count of 1 before removal means zero helpers now, so the
                                // connection is torn down.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Exit after the first match; the loop never continues with shifted
                            // indices.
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
        
        // EVENT: OnDeleteFile
        public void add_OnDeleteFile(IZipSplitterXEvents_OnDeleteFileEventHandler handler)
        {
            // Locks the provider so the shared list and connection point change as one unit.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init creates the list that the Add call below needs; without it the list
                    // would still be null on the first add.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Each helper keeps the cookie of its own Advise.
                helper.m_dwCookie = cookie;
                helper.m_OnDeleteFileDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Releases the lock after the helper is stored, or after an exception.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Finds the helper for handler by comparing the delete-file delegate field with Equals.
        /// </summary>
        public void remove_OnDeleteFile(IZipSplitterXEvents_OnDeleteFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // A count taken before RemoveAt, so 1 means this call empties the list.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnDeleteFileDelegate != null) 
                                    && (item.m_OnDeleteFileDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Release happens after Unadvise, so the last sink is disconnected
                                // before the connection point wrapper is let go.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Only one helper is removed per call.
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
        
        // EVENT: OnDiskWriteProtectErr
        public void add_OnDiskWriteProtectErr(IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler handler)
        {
            // Locks on this, the same object every add and remove of this provider uses.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Connects on demand; a null connection point is the signal that no handler of
                    // any event is registered.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Without the cookie the sink could not be unadvised later.
                helper.m_dwCookie = cookie;
                // The handler is stored on its own helper; adding it twice gives two helpers, each
                // with a cookie.
                helper.m_OnDiskWriteProtectErrDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Searches in add order and removes the first helper whose write-protect-error delegate
        /// equals handler.
        /// </summary>
        public void remove_OnDiskWriteProtectErr(IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        // The cast matches what the add methods store in the list.
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnDiskWriteProtectErrDelegate != null) 
                                    && (item.m_OnDiskWriteProtectErrDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Only the last removal releases the connection point; earlier
                                // removals leave it for the remaining helpers.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Break keeps the scan from running on with the old count after the
                            // list has shrunk.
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
        
        // EVENT: OnDiskInDrvErr
        public void add_OnDiskInDrvErr(IZipSplitterXEvents_OnDiskInDrvErrEventHandler handler)
        {
            // Serializes this add against all other accessors of the provider.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Fetches the connection point and a new list only when neither is in use.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Cookie and helper stay together so Unadvise can target exactly this
                // registration.
                helper.m_dwCookie = cookie;
                helper.m_OnDiskInDrvErrDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // The finally block guarantees the lock is released.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one OnDiskInDrvErr registration equal to handler; unmatched calls change
        /// nothing.
        /// </summary>
        public void remove_OnDiskInDrvErr(IZipSplitterXEvents_OnDiskInDrvErrEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Read once up front, it tells whether the helper being removed is the last
                    // one.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnDiskInDrvErrDelegate != null) 
                                    && (item.m_OnDiskInDrvErrDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Emptying the list triggers the release so the next add
                                // reconnects through Init.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // One match, one removal.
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
        
        // EVENT: OnDiskSpanFileExists
        public void add_OnDiskSpanFileExists(IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler handler)
        {
            // The provider-wide lock protects the shared state from concurrent add and remove
            // calls.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init runs only while nothing is connected.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie returned by Advise, kept for the matching Unadvise.
                helper.m_dwCookie = cookie;
                // remove_OnDiskSpanFileExists compares this field with Equals to find the helper
                // again.
                helper.m_OnDiskSpanFileExistsDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose span-file-exists delegate equals handler, then unadvises
        /// it by its cookie.
        /// </summary>
        public void remove_OnDiskSpanFileExists(IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Taken before removal; a value above 1 leaves the connection in place.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnDiskSpanFileExistsDelegate != null) 
                                    && (item.m_OnDiskSpanFileExistsDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Reached when the removed helper was the only one registered for
                                // any event.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Stops after unadvising so duplicates stay registered.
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
        
        // EVENT: OnEnd
        public void add_OnEnd(IZipSplitterXEvents_OnEndEventHandler handler)
        {
            // Same lock as all other accessors of this provider.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Connects lazily through the container given to the constructor; a null
                    // container would make this call fail.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is per Advise, not per handler or per event.
                helper.m_dwCookie = cookie;
                // Only the end-event delegate is set on this helper.
                helper.m_OnEndDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Equality on the end-event delegate selects which helper to remove.
        /// </summary>
        public void remove_OnEnd(IZipSplitterXEvents_OnEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Bounds the loop and detects the last helper.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnEndDelegate != null) 
                                    && (item.m_OnEndDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // With the list empty, the connection point wrapper is released
                                // and the next add must fetch it again.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Prevents reading beyond the list after RemoveAt.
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
        
        // EVENT: OnError
        public void add_OnError(IZipSplitterXEvents_OnErrorEventHandler handler)
        {
            // Guards the lazy connect, the Advise and the list update as one step.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // First add, or first add after the last removal, builds the connection and
                    // the list.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Needed by Unadvise; the helper carries it until removal.
                helper.m_dwCookie = cookie;
                helper.m_OnErrorDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Frees the lock on success and on failure.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Looks only at the error delegate field, so a handler added for another event is not
        /// matched here.
        /// </summary>
        public void remove_OnError(IZipSplitterXEvents_OnErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count before removal; 1 means this call leaves no helpers.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnErrorDelegate != null) 
                                    && (item.m_OnErrorDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Connection point released only on the last removal.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Removes a single registration per call.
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
        
        // EVENT: OnRecurseDir
        public void add_OnRecurseDir(IZipSplitterXEvents_OnRecurseDirEventHandler handler)
        {
            // Locks the provider, shared by every add and remove.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init replaces the list with an empty one, which is correct only while
                    // nothing is registered, as the null test above ensures.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Each Advise yields its own cookie, kept here.
                helper.m_dwCookie = cookie;
                // The recurse-dir delegate is what the matching remove compares.
                helper.m_OnRecurseDirDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one registration of handler for OnRecurseDir and unadvises it.
        /// </summary>
        public void remove_OnRecurseDir(IZipSplitterXEvents_OnRecurseDirEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Example: with one helper, count is 1, so after RemoveAt the list is empty
                    // and cleanup follows.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnRecurseDirDelegate != null) 
                                    && (item.m_OnRecurseDirDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Releases the wrapper obtained through FindConnectionPoint in
                                // Init.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Stops the scan after the first match.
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
        
        // EVENT: OnInsertDisk
        public void add_OnInsertDisk(IZipSplitterXEvents_OnInsertDiskEventHandler handler)
        {
            // Same lock object as the other accessors.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Connection point and list are created together here on demand.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Stored so Unadvise can disconnect this helper alone.
                helper.m_dwCookie = cookie;
                helper.m_OnInsertDiskDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Finally releases the lock whatever happens above.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches by Delegate.Equals on the insert-disk field; unmatched handlers are ignored.
        /// </summary>
        public void remove_OnInsertDisk(IZipSplitterXEvents_OnInsertDiskEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Used for both the loop limit and the last-helper test.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnInsertDiskDelegate != null) 
                                    && (item.m_OnInsertDiskDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // The last helper gone, the connection point is released until the
                                // next add.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // One registration removed per call.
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
        
        // EVENT: OnNonWriteableArchive
        public void add_OnNonWriteableArchive(IZipSplitterXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            // Provider-wide lock, shared with every other event.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Runs only when no connection exists yet.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The Advise cookie, kept for Unadvise.
                helper.m_dwCookie = cookie;
                // Only this event's delegate is assigned on the helper.
                helper.m_OnNonWriteableArchiveDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first non-writeable-archive registration equal to handler.
        /// </summary>
        public void remove_OnNonWriteableArchive(IZipSplitterXEvents_OnNonWriteableArchiveEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count before RemoveAt; 1 marks the last helper.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnNonWriteableArchiveDelegate != null) 
                                    && (item.m_OnNonWriteableArchiveDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Release and null-out happen together, so the connection point
                                // and list stay null as a pair.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Avoids continuing with stale indices.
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
        
        // EVENT: OnRead
        public void add_OnRead(IZipSplitterXEvents_OnReadEventHandler handler)
        {
            // Locks so Init, Advise and the list update happen without interleaving.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Lazy connection on the first add after startup or teardown.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Kept to unadvise this helper later.
                helper.m_dwCookie = cookie;
                helper.m_OnReadDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Lock released on every path.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Compares the read delegate field with Equals to pick the helper to remove.
        /// </summary>
        public void remove_OnRead(IZipSplitterXEvents_OnReadEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Captured once; drives the loop and the cleanup test.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnReadDelegate != null) 
                                    && (item.m_OnReadDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Only when the list has just emptied.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // First match only.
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
        
        // EVENT: OnRenameDupeFile
        public void add_OnRenameDupeFile(IZipSplitterXEvents_OnRenameDupeFileEventHandler handler)
        {
            // Same lock as all other accessors of this provider.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Builds the connection and the list when neither exists.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie identifies this registration to the connection point.
                helper.m_dwCookie = cookie;
                // remove_OnRenameDupeFile matches on this field.
                helper.m_OnRenameDupeFileDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one registration of handler for OnRenameDupeFile, by delegate equality.
        /// </summary>
        public void remove_OnRenameDupeFile(IZipSplitterXEvents_OnRenameDupeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count before removal; the loop stops at the first match so the old count is
                    // never reached after shrinking.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnRenameDupeFileDelegate != null) 
                                    && (item.m_OnRenameDupeFileDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Released on the last removal of any event's handler.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Single removal per call.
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
        
        // EVENT: OnActivate
        public void add_OnActivate(IZipSplitterXEvents_OnActivateEventHandler handler)
        {
            // Shared lock across all events.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init only when disconnected.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Cookie kept for the later Unadvise.
                helper.m_dwCookie = cookie;
                helper.m_OnActivateDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Always exits the lock taken above.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches on the activate delegate field; handlers added to other events are not affected.
        /// </summary>
        public void remove_OnActivate(IZipSplitterXEvents_OnActivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Taken before the list changes.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnActivateDelegate != null) 
                                    && (item.m_OnActivateDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Last helper removed, so the connection point is released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Stops once one registration is undone.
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
        
        // EVENT: OnDeactivate
        public void add_OnDeactivate(IZipSplitterXEvents_OnDeactivateEventHandler handler)
        {
            // Locks the provider for the whole add.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Connects on demand.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // One cookie per Advise, stored with its helper.
                helper.m_dwCookie = cookie;
                // The deactivate delegate is the key for removal.
                helper.m_OnDeactivateDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose deactivate delegate equals handler.
        /// </summary>
        public void remove_OnDeactivate(IZipSplitterXEvents_OnDeactivateEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // A value of 1 means this call will empty the list.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnDeactivateDelegate != null) 
                                    && (item.m_OnDeactivateDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Releases the connection point when no helpers remain.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // First match only.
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
        
        // EVENT: OnElapsedTime
        public void add_OnElapsedTime(IZipSplitterXEvents_OnElapsedTimeEventHandler handler)
        {
            // Same provider-wide lock.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Runs when nothing is connected.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Stored so this registration can be unadvised alone.
                helper.m_dwCookie = cookie;
                // Only the elapsed-time field is set on this helper.
                helper.m_OnElapsedTimeDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one OnElapsedTime registration equal to handler; no match, no change.
        /// </summary>
        public void remove_OnElapsedTime(IZipSplitterXEvents_OnElapsedTimeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Loop bound and last-helper test.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnElapsedTimeDelegate != null) 
                                    && (item.m_OnElapsedTimeDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Release on the last removal, paired with a fresh Init on the
                                // next add.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Stops after one removal.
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
        
        // EVENT: OnTmpFileMoveBegin
        public void add_OnTmpFileMoveBegin(IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            // Lock shared by every add and remove.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Lazy connect.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie Advise returned.
                helper.m_dwCookie = cookie;
                helper.m_OnTmpFileMoveBeginDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Lock released in all cases.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Compares the temp-file-move-begin field with Equals.
        /// </summary>
        public void remove_OnTmpFileMoveBegin(IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count before removal.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnTmpFileMoveBeginDelegate != null) 
                                    && (item.m_OnTmpFileMoveBeginDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Only when the removed helper was the last.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // First match only.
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
        
        // EVENT: OnTmpFileMoveEnd
        public void add_OnTmpFileMoveEnd(IZipSplitterXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            // Same lock object as the other accessors.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Builds connection and list on demand.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Kept for Unadvise.
                helper.m_dwCookie = cookie;
                // The field remove_OnTmpFileMoveEnd looks at.
                helper.m_OnTmpFileMoveEndDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first temp-file-move-end registration equal to handler.
        /// </summary>
        public void remove_OnTmpFileMoveEnd(IZipSplitterXEvents_OnTmpFileMoveEndEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count read once before removal.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnTmpFileMoveEndDelegate != null) 
                                    && (item.m_OnTmpFileMoveEndDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Connection point released after the last helper is unadvised.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // One removal per call.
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
        
        // EVENT: OnClearDisk
        public void add_OnClearDisk(IZipSplitterXEvents_OnClearDiskEventHandler handler)
        {
            // Provider-wide lock.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Connects when nothing is registered.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Cookie stored with its helper.
                helper.m_dwCookie = cookie;
                helper.m_OnClearDiskDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Lock released on every path.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches on the clear-disk delegate field.
        /// </summary>
        public void remove_OnClearDisk(IZipSplitterXEvents_OnClearDiskEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Used for the loop and the last-helper test.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnClearDiskDelegate != null) 
                                    && (item.m_OnClearDiskDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Released when the list has just emptied.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Stops after the first match.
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
        
        // EVENT: OnFileScanStatus
        public void add_OnFileScanStatus(IZipSplitterXEvents_OnFileScanStatusEventHandler handler)
        {
            // Same lock as the other accessors.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Lazy Init on the first add.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Kept for the matching Unadvise.
                helper.m_dwCookie = cookie;
                // Only the file-scan-status delegate is set.
                helper.m_OnFileScanStatusDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first file-scan-status registration equal to handler.
        /// </summary>
        public void remove_OnFileScanStatus(IZipSplitterXEvents_OnFileScanStatusEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count before removal.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnFileScanStatusDelegate != null) 
                                    && (item.m_OnFileScanStatusDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Last helper gone, so the connection point is released.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // Single removal.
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
        
        // EVENT: OnReplaceFile
        public void add_OnReplaceFile(IZipSplitterXEvents_OnReplaceFileEventHandler handler)
        {
            // Provider-wide lock.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Connects when disconnected.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie for this registration.
                helper.m_dwCookie = cookie;
                helper.m_OnReplaceFileDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                // Releases the lock.
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Compares the replace-file field with Equals.
        /// </summary>
        public void remove_OnReplaceFile(IZipSplitterXEvents_OnReplaceFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Read before removal.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnReplaceFileDelegate != null) 
                                    && (item.m_OnReplaceFileDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Released on the last removal.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // First match only.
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
        
        // EVENT: OnExcludeFile
        public void add_OnExcludeFile(IZipSplitterXEvents_OnExcludeFileEventHandler handler)
        {
            // Same lock as every other accessor.
            Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null))
                {
                    // Init when no connection exists.
                    Init();
                }
                // create a new sink helper
                IZipSplitterXEvents_SinkHelper helper = new IZipSplitterXEvents_SinkHelper();
                int cookie = 0;
                // call advise
                m_ConnectionPoint.Advise(helper, out cookie);
                // Cookie kept for Unadvise.
                helper.m_dwCookie = cookie;
                // The exclude-file delegate is the key for remove_OnExcludeFile.
                helper.m_OnExcludeFileDelegate = handler;
                // add to array
                m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first exclude-file registration equal to handler.
        /// </summary>
        public void remove_OnExcludeFile(IZipSplitterXEvents_OnExcludeFileEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null))
                {
                    // Count before removal; 1 means the list empties.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1))
                    {
                        IZipSplitterXEvents_SinkHelper item = ((IZipSplitterXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // if the item handler and cookies are good.
                        if (((item.m_OnExcludeFileDelegate != null) 
                                    && (item.m_OnExcludeFileDelegate.Equals(handler) == true)))
                        {
                            // remove it from the array list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // remove it using the connection point
                            m_ConnectionPoint.Unadvise(item.m_dwCookie);
                            // if there are no other eventsinks, cleanup.
                            if ((count <= 1))
                            {
                                // Releases the connection point once no helpers remain.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // clear out the array list
                                m_aEventSinkHelpers = null;
                            }
                            // One registration removed per call.
                            break;
                        }
                    }
                }
            }
            finally
            {
                // Lock released on every path.
                Monitor.Exit(this);
            }
        }
        
        // constructor
        public IZipSplitterXEvents_EventProvider(Object objParent)
        : 
                base()
        {
            // The parent must implement IConnectionPointContainer or this cast throws; nothing is
            // connected yet, since Init waits for the first add.
            m_ConnectionPointContainer = ((IConnectionPointContainer)(objParent));
        }
        
        /// <summary>
        /// Lets callers end the provider explicitly instead of waiting for the garbage collector.
        /// </summary>
        public void Dispose()
        {
            // Runs this object's Finalize logic directly on the calling thread.
            this.Finalize();
            // Once Finalize has already run, this stops the garbage collector from calling it a
            // second time.
            GC.SuppressFinalize(this);
        }
    }
}
