/*
 * Exposes a COM component's outgoing interface as seven .NET events. Each handler added to any
 * event gets its own sink helper object, which is advised on the component's connection point and
 * holds the handler in the delegate field for that event. The constructor only casts the sender to
 * IConnectionPointContainer. The connection point and the helper list are created by Init on the
 * first add, and are released and set to null when the last helper is removed, so a later add
 * starts over. All add and remove accessors lock on this instance because they share the
 * connection point and the list, and Dispose calls Finalize and then suppresses finalization.
 */
namespace ZTVXSuite {
    
    
    /// <summary>
    /// IZipSplitGlueXEvents_EventProvider
    /// </summary>
    internal sealed partial class IZipSplitGlueXEvents_EventProvider : global::ZTVXSuite.IZipSplitGlueXEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Source of the connection point; set once by the constructor from the sender and read
        /// only by Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add, across all seven events. It is null until the
        /// first add and null again after the last helper is removed, and its count decides when
        /// the connection point is released.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Connection point shared by every sink helper. It is null before the first add and after
        /// the final remove, and that null is how the add accessors know to call Init again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Constructor
        /// </summary>
        /// <param name="sender">The sender object</param>
        public IZipSplitGlueXEvents_EventProvider(object sender) {
            // The cast is the only work done here, so a sender that does not support the interface
            // fails now. Nothing touches the connection point until a handler is added.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(sender));
        }
        
        /// <summary>
        /// Looks up the connection point by interface GUID and starts a new, empty helper list. It
        /// is called from the add accessors only while m_ConnectionPoint is null, and always under
        /// the instance lock.
        /// </summary>
        private void Init() {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // 
            // IID_IZipSplitGlueXEvents {F648C355-231C-4222-99D5-763ACB58E805}
            // 
            global::System.Guid guid = new global::System.Guid(new byte[] {
                        85,
                        195,
                        72,
                        246,
                        28,
                        35,
                        34,
                        66,
                        153,
                        213,
                        118,
                        58,
                        203,
                        88,
                        232,
                        5});
            // The GUID goes by reference, as the interop signature declares. The result is stored
            // before the list is created, so both fields are set together under the caller's lock.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out pConnectionPoint);
            this.m_ConnectionPoint = pConnectionPoint;
            // A new list is made on every Init, which only runs after the final remove has set the
            // previous list to null along with the connection point.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// OnFileExists
        /// </summary>
        public event global::ZTVXSuite.IZipSplitGlueXEvents_OnFileExistsEventHandler OnFileExists {
            // Every add creates and advises a new helper, even for a delegate already added, so
            // the component calls that handler once per add. Example: adding the same handler
            // twice gives two helpers with two cookies, and one remove takes away only one of
            // them.
            add {
                // Locking on this object makes adds and removes for all events run one at a time
                // against the shared connection point and list.
                System.Threading.Monitor.Enter(this);
                try {
                    // A null connection point means this is the first add, or the first add after
                    // all helpers were removed.
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = new global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper();
                    int nCookie = 0;
                    // Advise registers the helper with the component and returns the cookie that
                    // Unadvise needs later. The helper joins the list only after Advise returns,
                    // so a failing Advise leaves the list unchanged.
                    this.m_ConnectionPoint.Advise(oSinkHelper, out nCookie);
                    oSinkHelper.m_dwCookie = nCookie;
                    // Only this event's delegate field is set and the helper's other delegate
                    // fields stay null, which lets each remove accessor pick out the helpers for
                    // its own event.
                    oSinkHelper.m_OnFileExistsDelegate = value;
                    this.m_aEventSinkHelpers.Add(oSinkHelper);
                }
                finally {
                    // Released in finally, so an exception from Init or Advise does not leave the
                    // lock held.
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Removes at most one helper: the first whose OnFileExists delegate equals value by
            // delegate equality (same target and method). Removing a handler that was never added,
            // or removing after everything was released, changes nothing.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    // The list is null before the first add and after the final remove, so a
                    // remove at those times returns without searching.
                    if ((this.m_aEventSinkHelpers != null)) {
                        int nCount = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < nCount)) {
                            for (; (i < nCount); i = (i + 1)) {
                                global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = ((global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                // The null check skips helpers that were created for other events.
                                if (((oSinkHelper.m_OnFileExistsDelegate != null) 
                                            && oSinkHelper.m_OnFileExistsDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    // Unadvise uses the cookie saved by the add accessor, so the
                                    // component stops calling this helper.
                                    this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                                    // nCount was read before RemoveAt, so a value of 1 means the
                                    // helper just removed was the last for any event. Example:
                                    // with two OnError helpers and one OnFileExists helper, nCount
                                    // is 3 and the connection stays. Removing the remaining
                                    // helpers one by one brings nCount to 1 on the final remove,
                                    // which releases it.
                                    if ((nCount <= 1)) {
                                        // Releasing the runtime callable wrapper and nulling both
                                        // fields returns the provider to its just-constructed
                                        // state, so the next add goes through Init again.
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                        break;
                                    }
                                    // Breaking right after RemoveAt also keeps the loop from
                                    // indexing the shortened list with the old nCount.
                                    break;
                                }
                            }
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// OnNextVolume
        /// </summary>
        public event global::ZTVXSuite.IZipSplitGlueXEvents_OnNextVolumeEventHandler OnNextVolume {
            // Same sequence as the OnFileExists add: lazy Init, one new advised helper per call,
            // and the delegate stored in the helper's OnNextVolume field.
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = new global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper();
                    int nCookie = 0;
                    this.m_ConnectionPoint.Advise(oSinkHelper, out nCookie);
                    oSinkHelper.m_dwCookie = nCookie;
                    oSinkHelper.m_OnNextVolumeDelegate = value;
                    this.m_aEventSinkHelpers.Add(oSinkHelper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Matches only helpers whose OnNextVolume field equals value. Helpers for other events
            // keep their cookies and stay advised.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int nCount = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < nCount)) {
                            for (; (i < nCount); i = (i + 1)) {
                                global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = ((global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((oSinkHelper.m_OnNextVolumeDelegate != null) 
                                            && oSinkHelper.m_OnNextVolumeDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                                    // Whether the connection point is released depends on the
                                    // total helper count across all events, not only on
                                    // OnNextVolume helpers.
                                    if ((nCount <= 1)) {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                        break;
                                    }
                                    break;
                                }
                            }
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// OnGetFileCount
        /// </summary>
        public event global::ZTVXSuite.IZipSplitGlueXEvents_OnGetFileCountEventHandler OnGetFileCount {
            // Adding this handler while other events already have helpers reuses the existing
            // connection point; only the helper and its cookie are new.
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = new global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper();
                    int nCookie = 0;
                    this.m_ConnectionPoint.Advise(oSinkHelper, out nCookie);
                    oSinkHelper.m_dwCookie = nCookie;
                    oSinkHelper.m_OnGetFileCountDelegate = value;
                    this.m_aEventSinkHelpers.Add(oSinkHelper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Removes the first helper whose OnGetFileCount delegate matches. If the same handler
            // was added twice, the second helper stays advised until another remove.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int nCount = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < nCount)) {
                            for (; (i < nCount); i = (i + 1)) {
                                global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = ((global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((oSinkHelper.m_OnGetFileCountDelegate != null) 
                                            && oSinkHelper.m_OnGetFileCountDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                                    if ((nCount <= 1)) {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                        break;
                                    }
                                    break;
                                }
                            }
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// OnActivate
        /// </summary>
        public event global::ZTVXSuite.IZipSplitGlueXEvents_OnActivateEventHandler OnActivate {
            // Each helper carries exactly one delegate, so a caller that subscribes to all seven
            // events holds seven helpers and seven cookies on one connection point.
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = new global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper();
                    int nCookie = 0;
                    this.m_ConnectionPoint.Advise(oSinkHelper, out nCookie);
                    oSinkHelper.m_dwCookie = nCookie;
                    oSinkHelper.m_OnActivateDelegate = value;
                    this.m_aEventSinkHelpers.Add(oSinkHelper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Same search and release rule as the other remove accessors, keyed on the OnActivate
            // field.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int nCount = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < nCount)) {
                            for (; (i < nCount); i = (i + 1)) {
                                global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = ((global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((oSinkHelper.m_OnActivateDelegate != null) 
                                            && oSinkHelper.m_OnActivateDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                                    if ((nCount <= 1)) {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                        break;
                                    }
                                    break;
                                }
                            }
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// OnDeactivate
        /// </summary>
        public event global::ZTVXSuite.IZipSplitGlueXEvents_OnDeactivateEventHandler OnDeactivate {
            // Lock, lazy Init and Advise work as in the other add accessors; the handler goes into
            // the OnDeactivate field.
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = new global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper();
                    int nCookie = 0;
                    this.m_ConnectionPoint.Advise(oSinkHelper, out nCookie);
                    oSinkHelper.m_dwCookie = nCookie;
                    oSinkHelper.m_OnDeactivateDelegate = value;
                    this.m_aEventSinkHelpers.Add(oSinkHelper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int nCount = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < nCount)) {
                            for (; (i < nCount); i = (i + 1)) {
                                global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = ((global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((oSinkHelper.m_OnDeactivateDelegate != null) 
                                            && oSinkHelper.m_OnDeactivateDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    // Unadvise runs before any release, because it needs the
                                    // connection point still referenced.
                                    this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                                    if ((nCount <= 1)) {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                        break;
                                    }
                                    break;
                                }
                            }
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// OnError
        /// </summary>
        public event global::ZTVXSuite.IZipSplitGlueXEvents_OnErrorEventHandler OnError {
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = new global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper();
                    int nCookie = 0;
                    this.m_ConnectionPoint.Advise(oSinkHelper, out nCookie);
                    oSinkHelper.m_dwCookie = nCookie;
                    oSinkHelper.m_OnErrorDelegate = value;
                    this.m_aEventSinkHelpers.Add(oSinkHelper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // An OnError handler removed while other events still have helpers only unadvises its
            // own helper. The connection point stays until the last helper in the list is removed.
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int nCount = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < nCount)) {
                            for (; (i < nCount); i = (i + 1)) {
                                global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = ((global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((oSinkHelper.m_OnErrorDelegate != null) 
                                            && oSinkHelper.m_OnErrorDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                                    if ((nCount <= 1)) {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        this.m_aEventSinkHelpers = null;
                                        break;
                                    }
                                    break;
                                }
                            }
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// OnElapsedTime
        /// </summary>
        public event global::ZTVXSuite.IZipSplitGlueXEvents_OnElapsedTimeEventHandler OnElapsedTime {
            // Same add sequence, storing the handler in the OnElapsedTime field.
            add {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_ConnectionPoint == null)) {
                        this.Init();
                    }
                    global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = new global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper();
                    int nCookie = 0;
                    this.m_ConnectionPoint.Advise(oSinkHelper, out nCookie);
                    oSinkHelper.m_dwCookie = nCookie;
                    oSinkHelper.m_OnElapsedTimeDelegate = value;
                    this.m_aEventSinkHelpers.Add(oSinkHelper);
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove {
                System.Threading.Monitor.Enter(this);
                try {
                    if ((this.m_aEventSinkHelpers != null)) {
                        int nCount = this.m_aEventSinkHelpers.Count;
                        int i = 0;
                        if ((0 < nCount)) {
                            for (; (i < nCount); i = (i + 1)) {
                                global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper oSinkHelper = ((global::ZTVXSuite.IZipSplitGlueXEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                                if (((oSinkHelper.m_OnElapsedTimeDelegate != null) 
                                            && oSinkHelper.m_OnElapsedTimeDelegate.Equals(value))) {
                                    this.m_aEventSinkHelpers.RemoveAt(i);
                                    this.m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
                                    if ((nCount <= 1)) {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                        this.m_ConnectionPoint = null;
                                        // Nulling the list also makes any later remove, for any
                                        // event, return without searching until the next add calls
                                        // Init.
                                        this.m_aEventSinkHelpers = null;
                                        break;
                                    }
                                    break;
                                }
                            }
                        }
                    }
                }
                finally {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Unadvise all events
        /// </summary>
        public void Dispose() {
            // Runs Finalize directly on the calling thread before finalization is suppressed.
            this.Finalize();
            // Suppressing finalization afterwards keeps the garbage collector from running
            // Finalize a second time for this object.
            System.GC.SuppressFinalize(this);
        }
    }
}
