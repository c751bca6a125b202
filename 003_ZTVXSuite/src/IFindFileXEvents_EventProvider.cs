/*
 * Connects .NET delegates to COM connection-point events. Each add_ method wraps one handler in a
 * new IFindFileXEvents_SinkHelper, registers that helper with the source's connection point
 * through Advise, and keeps it with its cookie in a shared list. The matching remove_ method finds
 * the first helper whose slot for that event equals the handler, drops it from the list and calls
 * Unadvise. The connection point is looked up by Init on the first add and released when the last
 * helper is removed, so a later add looks it up again. Every add and remove method holds the
 * Monitor on this instance, which guards the connection point and the list together.
 */
namespace ZTVXSuite {
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class IFindFileXEvents_EventProvider : IFindFileXEvents_Event, System.IDisposable {
        
        // Private member variables
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per subscription, with helpers for different events mixed in one
        /// list. It is null before the first add and set back to null when the last helper is
        /// removed, which is how the remove methods tell that nothing is subscribed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// A null value means there is no live connection, and it makes the next add call Init. It
        /// is set by Init and cleared, after ReleaseComObject, by whichever remove call takes out
        /// the last helper.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Asks the container for the connection point of the event interface named by the fixed
        /// GUID below, stores it, and starts an empty helper list. It is only called from the add
        /// methods, while the lock is held and m_ConnectionPoint is null. If FindConnectionPoint
        /// throws, nothing is assigned, m_ConnectionPoint stays null, and the next add tries again.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // Built with the 16-byte Guid constructor. This value is the interface ID passed to
            // FindConnectionPoint, so it must match the event interface the COM source exposes, or
            // no connection point is found.
            System.Guid tmpguid = new System.Guid(new byte[] {
                        64,
                        200,
                        168,
                        97,
                        68,
                        33,
                        216,
                        64,
                        149,
                        230,
                        115,
                        9,
                        33,
                        56,
                        40,
                        125});
            // Because tmpguid is passed by ref and pCP is filled through out, the result only
            // reaches the field on the next line after this call returns without an exception.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpguid, out pCP);
            m_ConnectionPoint = pCP;
            // This runs after the connection point is stored, so the list and connection point go
            // from null to set together, matching the state that the remove methods check.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a handler to OnActivate. It creates the connection on first use, registers a
        /// new sink with the COM source, and records the sink so remove_OnActivate can find it
        /// later.
        /// </summary>
        public void add_OnActivate(IFindFileXEvents_OnActivateEventHandler handler) {
            // Every add and remove method locks this same object. That keeps Init, Advise, list
            // edits and the release of the last helper from overlapping. Exit in the finally block
            // releases the lock even when a COM call throws.
            System.Threading.Monitor.Enter(this);
            try {
                // A null connection point means either no add has run yet or the last helper was
                // removed. In both cases the list is null as well, so Init must run before the
                // list is used below.
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                // A fresh helper is made for every call, even if the same handler was added
                // before. Adding one handler twice therefore makes two sinks, two Advise
                // registrations and two list entries.
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                // Advise gives the helper to the COM source as its event sink and returns a cookie
                // that names this registration. If Advise throws, the helper is never added to the
                // list and the lock is still released.
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie is kept on the helper because Unadvise in the remove method needs
                // exactly this value to end the registration.
                helper.m_dwCookie = cookie;
                // Only the OnActivate slot is set on this helper, so the remove methods of other
                // events, which test their own slots for null, skip it.
                helper.m_OnActivateDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes one OnActivate handler. It searches the helper list for the first helper
        /// whose OnActivate slot equals the handler, removes and unadvises it, and tears the
        /// connection down if that helper was the last one.
        /// </summary>
        public void remove_OnActivate(IFindFileXEvents_OnActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // If nothing was ever added, or the last helper was already removed, the list is
                // null and the call does nothing.
                if ((m_aEventSinkHelpers != null)) {
                    // The count is read before any removal. It serves both as the loop bound and
                    // as the test for whether the list is about to become empty.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // The null check skips helpers made for other events, whose OnActivate
                        // slot was never set. Delegate.Equals matches on the same target object
                        // and method, so an equal but separately created delegate still matches.
                        if (((helper.m_OnActivateDelegate != null) 
                                    && helper.m_OnActivateDelegate.Equals(handler))) {
                            // The helper is taken out of the list before Unadvise. Both paths
                            // below break right away, so the shift in indexes after RemoveAt never
                            // affects the loop.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Ends this one registration at the COM source using the cookie saved
                            // in add_OnActivate. Other helpers keep their own registrations.
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: with one helper in the list, count is 1, so after its
                            // removal the list is empty and the connection point is released. With
                            // three helpers, count is 3 and the connection stays.
                            if ((count == 1)) {
                                // Releases this runtime callable wrapper's reference to the
                                // connection point. Setting both fields to null next returns the
                                // provider to its starting state, so a later add calls Init again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnDeactivate using the same steps as add_OnActivate. The helper
        /// differs only in which delegate slot is filled.
        /// </summary>
        public void add_OnDeactivate(IFindFileXEvents_OnDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // If the connection was released by an earlier removal of the last helper, this
                // check brings it back through Init with a new connection point and list.
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                // Each Advise call gets its own cookie. So an OnActivate and an OnDeactivate
                // subscription are two separate sink registrations at the source, even when one
                // object supplies both handlers.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first OnDeactivate subscription that matches the handler. A handler that was
        /// added twice stays subscribed once, until a second call removes the later entry.
        /// </summary>
        public void remove_OnDeactivate(IFindFileXEvents_OnDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // With no list there are no subscriptions, so an unmatched remove returns quietly
                // without throwing.
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // Only helpers created by add_OnDeactivate have this slot set. Helpers for
                        // other events fail the null test and are skipped without comparing.
                        if (((helper.m_OnDeactivateDelegate != null) 
                                    && helper.m_OnDeactivateDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Because count was taken before RemoveAt, a value of 1 means the
                            // removed helper was the only one left, whatever event it belonged to.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnChangeDir. It holds the lock while it may call Init, calls
        /// Advise, and adds the helper to the list.
        /// </summary>
        public void add_OnChangeDir(IFindFileXEvents_OnChangeDirEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                // This COM call runs while the monitor is held, so any other thread that adds or
                // removes a handler on this provider waits until it returns.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler is stored after Advise has succeeded, so a failed Advise leaves no
                // half-recorded subscription in the list.
                helper.m_OnChangeDirDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnChangeDir handler. If no helper has a matching OnChangeDir slot, the
        /// loop ends without a match and no state changes.
        /// </summary>
        public void remove_OnChangeDir(IFindFileXEvents_OnChangeDirEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnChangeDirDelegate != null) 
                                    && helper.m_OnChangeDirDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: with an OnActivate helper and an OnChangeDir helper,
                            // removing the OnChangeDir one sees count 2 and keeps the connection.
                            // Removing the OnActivate one afterward sees count 1 and releases it.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnCurrentDir. The helper gets a cookie and this event's
        /// delegate, then joins the shared list.
        /// </summary>
        public void add_OnCurrentDir(IFindFileXEvents_OnCurrentDirEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // After a full teardown, m_ConnectionPoint and m_aEventSinkHelpers are both null,
                // so this branch must run before m_aEventSinkHelpers.Add below or that call would
                // hit a null list.
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnCurrentDirDelegate = handler;
                // Appending keeps subscriptions in the order they were added, and the remove loop
                // scans from index 0. So for repeated handlers, the earliest registration is
                // removed first.
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnCurrentDir handler, using this event's own delegate slot to find it.
        /// </summary>
        public void remove_OnCurrentDir(IFindFileXEvents_OnCurrentDirEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    // The cast holds because only IFindFileXEvents_SinkHelper instances are ever
                    // added to this list.
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnCurrentDirDelegate != null) 
                                    && helper.m_OnCurrentDirDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Exactly one helper leaves per call, so this test fires only when the
                            // last remaining subscription of any event is removed.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnCurrentFile, creating the connection on first use.
        /// </summary>
        public void add_OnCurrentFile(IFindFileXEvents_OnCurrentFileEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                // Every registration is tied to a new helper object, so the COM source may hold
                // many sinks from this one provider at once, one per subscription.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnCurrentFileDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnCurrentFile handler. Subscriptions to other events are never touched,
        /// even if the same method was registered for them too.
        /// </summary>
        public void remove_OnCurrentFile(IFindFileXEvents_OnCurrentFileEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        // The match uses the OnCurrentFile slot only, so a helper holding a
                        // different event's delegate is never removed by this method.
                        if (((helper.m_OnCurrentFileDelegate != null) 
                                    && helper.m_OnCurrentFileDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The connection is released only when this was the final helper in
                            // the list, not when the last OnCurrentFile helper goes while other
                            // events are still subscribed.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnExtractActivate in the same lock, initialize, advise and
        /// record order as the other add methods.
        /// </summary>
        public void add_OnExtractActivate(IFindFileXEvents_OnExtractActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the exception leaves this method after finally releases the
                // monitor. If Init had just run, the new connection point and empty list are kept.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnExtractActivateDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractActivate handler and tears the connection down if this was the
        /// last subscription.
        /// </summary>
        public void remove_OnExtractActivate(IFindFileXEvents_OnExtractActivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnExtractActivateDelegate != null) 
                                    && helper.m_OnExtractActivateDelegate.Equals(handler))) {
                            // The helper is dropped from the list before Unadvise runs. If
                            // Unadvise throws, the exception propagates with the helper already
                            // gone from the list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnExtractBegin. Each call adds one list entry and one sink
        /// registration at the source.
        /// </summary>
        public void add_OnExtractBegin(IFindFileXEvents_OnExtractBeginEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                // The cookie and delegate are both stored on the same helper, which ties the
                // source-side registration to the handler for later removal.
                helper.m_dwCookie = cookie;
                helper.m_OnExtractBeginDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractBegin handler, matching by delegate equality on the helper's
        /// OnExtractBegin slot.
        /// </summary>
        public void remove_OnExtractBegin(IFindFileXEvents_OnExtractBeginEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnExtractBeginDelegate != null) 
                                    && helper.m_OnExtractBeginDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: after add_OnExtractBegin and a matching
                            // remove_OnExtractBegin with nothing else subscribed, count is 1, so
                            // the connection point is released and both fields return to null.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnExtractDeactivate. It reuses an existing connection point or
        /// asks Init for one.
        /// </summary>
        public void add_OnExtractDeactivate(IFindFileXEvents_OnExtractDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only this slot is filled, so each helper serves a single event and a single
                // handler.
                helper.m_OnExtractDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractDeactivate handler. At most one helper is removed per call.
        /// </summary>
        public void remove_OnExtractDeactivate(IFindFileXEvents_OnExtractDeactivateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnExtractDeactivateDelegate != null) 
                                    && helper.m_OnExtractDeactivateDelegate.Equals(handler))) {
                            // RemoveAt is followed by a break on every path, so no element is read
                            // after the list shifts.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnExtractEnd by advising a new sink and keeping it in the shared
        /// list.
        /// </summary>
        public void add_OnExtractEnd(IFindFileXEvents_OnExtractEndEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Setting the delegate after Advise matches the order used by every other add
                // method in this class.
                helper.m_OnExtractEndDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnExtractEnd handler. Nothing happens when the list is null or holds no
        /// equal handler.
        /// </summary>
        public void remove_OnExtractEnd(IFindFileXEvents_OnExtractEndEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnExtractEndDelegate != null) 
                                    && helper.m_OnExtractEndDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The release happens inside the lock, so no add can use
                            // m_ConnectionPoint between ReleaseComObject and the assignment to
                            // null.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnError, creating the connection first if none exists.
        /// </summary>
        public void add_OnError(IFindFileXEvents_OnErrorEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler goes into the OnError slot of this new helper only.
                helper.m_OnErrorDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnError handler. The first helper in list order with an equal OnError
        /// delegate is the one removed.
        /// </summary>
        public void remove_OnError(IFindFileXEvents_OnErrorEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnErrorDelegate != null) 
                                    && helper.m_OnErrorDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // When this empties the list, the next add of any event runs Init
                            // again instead of reusing the released connection point.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnFoundFile, registering a new sink with the source.
        /// </summary>
        public void add_OnFoundFile(IFindFileXEvents_OnFoundFileEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                // The provider keeps the returned cookie rather than the helper's position in the
                // list, since indexes shift as other helpers are removed.
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                helper.m_OnFoundFileDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnFoundFile handler and releases the connection if no helpers are left
        /// afterward.
        /// </summary>
        public void remove_OnFoundFile(IFindFileXEvents_OnFoundFileEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnFoundFileDelegate != null) 
                                    && helper.m_OnFoundFileDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Here count is the list size before RemoveAt. For example, 2 means
                            // one helper stays after this removal and the connection is kept.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnCurrentArchive. The lock, lazy Init and Advise steps are the
        /// same as in every other add method.
        /// </summary>
        public void add_OnCurrentArchive(IFindFileXEvents_OnCurrentArchiveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // This fills the OnCurrentArchive slot. The matching remove method tests this
                // slot.
                helper.m_OnCurrentArchiveDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnCurrentArchive handler, if any helper holds an equal delegate in that
        /// slot.
        /// </summary>
        public void remove_OnCurrentArchive(IFindFileXEvents_OnCurrentArchiveEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnCurrentArchiveDelegate != null) 
                                    && helper.m_OnCurrentArchiveDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Releasing the connection here affects the whole provider, since all
                            // events share this one connection point.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnGetPassword, creating the connection on demand.
        /// </summary>
        public void add_OnGetPassword(IFindFileXEvents_OnGetPasswordEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The OnGetPassword slot is the only delegate set on this helper.
                helper.m_OnGetPasswordDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnGetPassword handler. Other helpers, and their registrations at the
        /// source, stay as they are.
        /// </summary>
        public void remove_OnGetPassword(IFindFileXEvents_OnGetPasswordEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnGetPasswordDelegate != null) 
                                    && helper.m_OnGetPasswordDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // If other subscriptions remain, only this helper's Unadvise takes
                            // effect and the connection point stays live for them.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnGetZipFirstDisk, adding one sink registration under the lock.
        /// </summary>
        public void add_OnGetZipFirstDisk(IFindFileXEvents_OnGetZipFirstDiskEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The helper carries only this event's delegate, together with the cookie set just
                // above.
                helper.m_OnGetZipFirstDiskDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnGetZipFirstDisk handler. A null list or an unmatched handler leaves
        /// everything unchanged.
        /// </summary>
        public void remove_OnGetZipFirstDisk(IFindFileXEvents_OnGetZipFirstDiskEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnGetZipFirstDiskDelegate != null) 
                                    && helper.m_OnGetZipFirstDiskDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // This branch runs only for the removal that leaves the list empty,
                            // and the break just below ends the loop either way.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnGetZipNextDisk with the same steps as the other add methods.
        /// </summary>
        public void add_OnGetZipNextDisk(IFindFileXEvents_OnGetZipNextDiskEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the OnGetZipNextDisk slot is set, so remove_OnGetZipNextDisk is the only
                // method that can match this helper.
                helper.m_OnGetZipNextDiskDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnGetZipNextDisk handler, removing at most the first matching helper.
        /// </summary>
        public void remove_OnGetZipNextDisk(IFindFileXEvents_OnGetZipNextDiskEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnGetZipNextDiskDelegate != null) 
                                    && helper.m_OnGetZipNextDiskDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // When the last helper is removed, the connection point reference is
                            // released and both fields are cleared, so the next add starts again
                            // from Init.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnGetZipLastDisk, calling Init first if no connection point is
        /// held.
        /// </summary>
        public void add_OnGetZipLastDisk(IFindFileXEvents_OnGetZipLastDiskEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The handler is attached to this helper only after Advise has returned a cookie.
                helper.m_OnGetZipLastDiskDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnGetZipLastDisk handler, matched by delegate equality.
        /// </summary>
        public void remove_OnGetZipLastDisk(IFindFileXEvents_OnGetZipLastDiskEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnGetZipLastDiskDelegate != null) 
                                    && helper.m_OnGetZipLastDiskDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // With a single helper left, count is 1 and the teardown below runs.
                            // With more helpers, only this registration ends.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnProgress. Each call adds a separate helper, cookie and list
        /// entry.
        /// </summary>
        public void add_OnProgress(IFindFileXEvents_OnProgressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // Only the OnProgress slot is filled, so this helper is skipped by the remove
                // methods of all other events.
                helper.m_OnProgressDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnProgress handler. A handler added several times needs one call per
        /// registration.
        /// </summary>
        public void remove_OnProgress(IFindFileXEvents_OnProgressEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnProgressDelegate != null) 
                                    && helper.m_OnProgressDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // The count test uses the size before RemoveAt, so 1 here means the
                            // list is now empty.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a handler to OnElapsedTime, creating the connection on first use.
        /// </summary>
        public void add_OnElapsedTime(IFindFileXEvents_OnElapsedTimeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    Init();
                }
                IFindFileXEvents_SinkHelper helper = new IFindFileXEvents_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(helper, out cookie);
                helper.m_dwCookie = cookie;
                // The OnElapsedTime slot is set after Advise, matching the order used by every
                // other add method.
                helper.m_OnElapsedTimeDelegate = handler;
                m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Unsubscribes an OnElapsedTime handler and releases the shared connection if it was the
        /// last subscription of any event.
        /// </summary>
        public void remove_OnElapsedTime(IFindFileXEvents_OnElapsedTimeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        IFindFileXEvents_SinkHelper helper = ((IFindFileXEvents_SinkHelper)(m_aEventSinkHelpers[i]));
                        if (((helper.m_OnElapsedTimeDelegate != null) 
                                    && helper.m_OnElapsedTimeDelegate.Equals(handler))) {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // Example: if one OnElapsedTime helper and one OnProgress helper
                            // exist, removing the OnElapsedTime helper sees count 2 and skips this
                            // block.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the source object as a connection-point container. The cast fails for an object
        /// that does not expose IConnectionPointContainer. No connection point is looked up here;
        /// that waits for the first add.
        /// </summary>
        public IFindFileXEvents_EventProvider(object container) {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Calls this object's Finalize directly. GC.SuppressFinalize then stops the garbage
        /// collector from running the finalizer again when the object is collected. Unlike the add
        /// and remove methods, it does not take the lock.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
