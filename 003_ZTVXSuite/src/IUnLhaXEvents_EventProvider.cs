/*
 * Lets managed code subscribe to ten COM events raised by the object passed to the constructor,
 * using that object's connection-point container. Every add accessor lazily looks up one
 * connection point the first time it is needed. It then registers a fresh sink helper that carries
 * the handler for that one event, and remembers the helper in a list shared by all ten events.
 * Remove accessors find the matching helper, unregister it with its cookie, and release the
 * connection point once the last helper is gone, so a later add starts again from Init. All
 * changes to the shared state happen under a lock on the instance.
 */
namespace ZTVXSuite {
    internal sealed partial class IUnLhaXEvents_EventProvider : global::ZTVXSuite.IUnLhaXEvents_Event, global::System.IDisposable {
        /// <summary>
        /// Sets up the state that all add accessors share: it finds the connection point and starts
        /// an empty helper list. It runs only when m_ConnectionPoint is null, which is true before
        /// the first subscription and again after the last one is removed.
        /// </summary>
        private void Init() {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // The 16 bytes build the interface identifier that the connection point is looked up
            // by. The same identifier is passed on every call to Init.
            global::System.Guid g = new global::System.Guid(new byte[16] {
                240,
                197,
                206,
                152,
                117,
                208,
                9,
                66,
                163,
                100,
                202,
                157,
                250,
                101,
                112,
                161
            });
            // The identifier is passed by reference to fit the interop signature, and the result
            // comes back through the out parameter.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            // The list is replaced rather than cleared, because the last removal sets it to null.
            this.m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }
        /// <summary>
        /// Each add registers its own COM sink, so two subscriptions make two Advise calls even if
        /// they pass the same handler. Each remove undoes at most one of those subscriptions.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnActivateEventHandler OnActivate {
            add {
                // Locking the instance makes the accessors of all ten events take turns. They
                // share the helper list and the connection point, so two threads cannot both run
                // Init or change the list at once.
                lock (this) {
                    // This null check is what makes the connection lazy: no COM registration
                    // happens until someone subscribes.
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    // Advise hands the helper to the COM object and returns a cookie. Remove needs
                    // that cookie later to call Unadvise for this exact helper.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    // Only this event's delegate field is set on the helper, and its other
                    // delegate fields stay null. That is why the remove accessors of the other
                    // events skip it through their own null checks.
                    sinkHelper.m_OnActivateDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    // A null list means nothing is subscribed, either because no add has run yet
                    // or because the last helper was removed. In that case the remove does nothing
                    // and does not throw.
                    if (this.m_aEventSinkHelpers != null) {
                        // The count is read before any removal. Comparing it with 1 later
                        // therefore means "this was the only helper left".
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            // Delegate Equals compares the target object and the method, so a new
                            // delegate built from the same instance method matches. A handler that
                            // was never added matches nothing, and the loop ends without any
                            // change.
                            if (sinkHelper.m_OnActivateDelegate != null && sinkHelper.m_OnActivateDelegate.Equals(value)) {
                                // The helper leaves the list first, and then its cookie is used to
                                // end its COM registration.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // Example: if OnActivate and OnEnd each have one handler, the
                                // count is 2, and removing the OnActivate handler keeps the
                                // connection point. Removing the OnEnd handler afterwards sees a
                                // count of 1, releases it, and clears both fields.
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // The loop stops after the first match. This means a handler added
                                // twice needs two removals, and no further indices are read after
                                // RemoveAt has shifted the later entries down by one.
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// This follows the same pattern as OnActivate, but the handler is stored in the helper's
        /// deactivate field. Subscribing to both events uses the same connection point, with two
        /// helpers and two cookies.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnDeactivateEventHandler OnDeactivate {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    // The cookie is written to the helper only after Advise returns, because
                    // Advise is the call that produces it.
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnDeactivateDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            // A helper that belongs to another event never matches here, even when it holds the
            // same handler object, because only m_OnDeactivateDelegate is compared.
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            if (sinkHelper.m_OnDeactivateDelegate != null && sinkHelper.m_OnDeactivateDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Example: adding the same OnProgress handler twice creates two helpers with two different
        /// cookies, and the list count becomes 2.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnProgressEventHandler OnProgress {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnProgressDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            // Continuing the example, the first remove unregisters only the
                            // earlier helper, and the count of 2 keeps the connection open. The
                            // second remove sees a count of 1 and releases it.
                            if (sinkHelper.m_OnProgressDelegate != null && sinkHelper.m_OnProgressDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// OnBegin handlers join the same shared list, so whether the connection point is released
        /// depends on the subscriptions to all ten events, not just this one.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnBeginEventHandler OnBegin {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnBeginDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            if (sinkHelper.m_OnBeginDelegate != null && sinkHelper.m_OnBeginDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // The check counts every remaining helper of any event, not only
                                // OnBegin helpers. The release therefore happens only when no
                                // event has a subscriber left.
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// The OnEnd helper is tracked by the same list and cookie scheme. Its delegate sits in
        /// m_OnEndDelegate, which the removal below checks.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnEndEventHandler OnEnd {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnEndDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            if (sinkHelper.m_OnEndDelegate != null && sinkHelper.m_OnEndDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // After this release and the resets, the next add to any event
                                // sees a null connection point and calls Init again, which looks
                                // up a fresh one.
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// OnError subscriptions follow the same add and remove rules as the other events. Handlers
        /// are told apart only by delegate equality.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnErrorEventHandler OnError {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnErrorDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            if (sinkHelper.m_OnErrorDelegate != null && sinkHelper.m_OnErrorDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // ReleaseComObject lowers the reference count of the runtime
                                // callable wrapper for the connection point. Setting the field to
                                // null then stops this wrapper from being used again.
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// OnFileExists gets its own helper per subscription, like every other event, and that
        /// helper is advised on the shared connection point.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnFileExistsEventHandler OnFileExists {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnFileExistsDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            // Only the OnFileExists field of each helper is compared, so helpers
                            // created for other events are passed over.
                            if (sinkHelper.m_OnFileExistsDelegate != null && sinkHelper.m_OnFileExistsDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// OnRenameFile uses the same lazy setup, so subscribing only to this event is enough to
        /// create the connection.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnRenameFileEventHandler OnRenameFile {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnRenameFileDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            if (sinkHelper.m_OnRenameFileDelegate != null && sinkHelper.m_OnRenameFileDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                // Unadvise gets the cookie that was saved when this helper was
                                // added. The other helpers stay registered.
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// OnElapsedTime handlers are registered one helper at a time, and the helper's delegate
        /// field for this event holds the handler.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnElapsedTimeEventHandler OnElapsedTime {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnElapsedTimeDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            if (sinkHelper.m_OnElapsedTimeDelegate != null && sinkHelper.m_OnElapsedTimeDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // When this was the only helper, both the connection point and the
                                // list become null. This puts the instance back into the same
                                // state it had just after construction.
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// OnExcludeFile follows the same scheme as the other nine events: lazy Init on add, one
        /// helper per subscription, and release after the last remove.
        /// </summary>
        public event global::ZTVXSuite.IUnLhaXEvents_OnExcludeFileEventHandler OnExcludeFile {
            add {
                lock (this) {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = new global::ZTVXSuite.IUnLhaXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnExcludeFileDelegate = value;
                    this.m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove {
                lock (this) {
                    if (this.m_aEventSinkHelpers != null) {
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < helperCount; i++) {
                            global::ZTVXSuite.IUnLhaXEvents_SinkHelper sinkHelper = (global::ZTVXSuite.IUnLhaXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                            if (sinkHelper.m_OnExcludeFileDelegate != null && sinkHelper.m_OnExcludeFileDelegate.Equals(value)) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // The count of 1 was read before RemoveAt, so the list is already
                                // empty when this branch runs.
                                if (helperCount == 1) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        /// <summary>
        /// This is set once by the constructor and never cleared. Init uses it each time it has to
        /// look up the connection point again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per active subscription, across all ten events. It is null before
        /// the first add and after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// It is null whenever no handler is subscribed, and the add accessors test it to decide
        /// whether to call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// The cast needs the container to implement the connection-point container interface, and
        /// it throws InvalidCastException if it does not. No connection is made here, because that
        /// waits for the first subscription.
        /// </summary>
        public IUnLhaXEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = (global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }
        /// <summary>
        /// Disposal runs the instance's non-public Finalize method through reflection, then tells
        /// the garbage collector not to finalize this object again.
        /// </summary>
        public void Dispose() {
            // The lookup uses the runtime type with Instance and NonPublic flags, and it invokes
            // the result with no arguments.
            this.GetType().GetMethod("Finalize", global::System.Reflection.BindingFlags.Instance | global::System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // This comes after the explicit Finalize call, so the cleanup does not run a second
            // time from the finalizer queue.
            global::System.GC.SuppressFinalize(this);
        }
    }
}
