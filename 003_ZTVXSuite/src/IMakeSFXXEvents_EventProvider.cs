/*
 * Connects .NET event subscriptions to a COM connection point. Each handler added for OnError,
 * OnFileExists or OnElapsedTime gets its own sink helper, which is advised on the connection point
 * and kept, with its cookie, in one shared list. The connection point is looked up from the
 * container given to the constructor on the first add. It is released when a remove empties the
 * list, so a later add looks it up again. All add and remove methods lock on the instance because
 * they share that list and point, and Dispose hands teardown to ReleaseSinks before suppressing
 * finalization.
 */
#pragma warning disable 1591

namespace ZTVXSuite {
    
    
    internal sealed partial class IMakeSFXXEvents_EventProvider : IMakeSFXXEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Set once by the constructor and reused by every Init call, including those after the
        /// connection point has been released.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink helper per added handler, across all three events. It is null until the first
        /// add and null again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null both before the first add and after the last remove; the add methods test it to
        /// decide whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point for the event interface and starts an empty helper list.
        /// It is only called from inside the instance lock.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            // The interface ID of the event interface, given as its sixteen raw bytes.
            System.Guid eventGuid = new System.Guid(new byte[] {
                        5,
                        181,
                        10,
                        102,
                        142,
                        52,
                        139,
                        73,
                        128,
                        109,
                        61,
                        32,
                        215,
                        53,
                        238,
                        234});
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = tempConnectionPoint;
            // A fresh list replaces any earlier one, which is always null again after a full
            // release.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_OnError(IMakeSFXXEvents_OnErrorEventHandler handler) {
            // The lock keeps the null test, Init and the list update from interleaving with
            // another add or remove.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IMakeSFXXEvents_SinkHelper eventSinkHelper = new IMakeSFXXEvents_SinkHelper();
                int cookie = 0;
                // Advise gives back a cookie, and it is the only key Unadvise accepts later, so it
                // must be stored on the helper.
                this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                // Only this event's delegate slot is filled, so the helper can only be matched by
                // remove_OnError.
                eventSinkHelper.m_OnErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_OnError(IMakeSFXXEvents_OnErrorEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    // Count is taken before RemoveAt, so it is the size of the list before the
                    // removal.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1)) {
                        IMakeSFXXEvents_SinkHelper sinkHelper = ((IMakeSFXXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // A helper advised for another event has this slot null and is skipped.
                        if (((sinkHelper.m_OnErrorDelegate != null) 
                                    && sinkHelper.m_OnErrorDelegate.Equals(handler))) {
                            // The helper leaves the list first and is then unadvised with the
                            // cookie it kept from Advise.
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Example: a single handler was added, so count is 1. After its
                            // removal the list is empty, the connection point is released, and
                            // both fields go back to null.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Only the first matching helper is removed, so a handler that was
                            // added twice needs two removes.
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
        /// Follows the same steps as add_OnError, but stores the handler in the OnFileExists slot.
        /// </summary>
        public void add_OnFileExists(IMakeSFXXEvents_OnFileExistsEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IMakeSFXXEvents_SinkHelper eventSinkHelper = new IMakeSFXXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnFileExistsDelegate = handler;
                this.m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Follows the same steps as remove_OnError, but matches helpers only on their OnFileExists
        /// slot.
        /// </summary>
        public void remove_OnFileExists(IMakeSFXXEvents_OnFileExistsEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1)) {
                        IMakeSFXXEvents_SinkHelper sinkHelper = ((IMakeSFXXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnFileExistsDelegate != null) 
                                    && sinkHelper.m_OnFileExistsDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// Follows the same steps as add_OnError, but stores the handler in the OnElapsedTime slot.
        /// </summary>
        public void add_OnElapsedTime(IMakeSFXXEvents_OnElapsedTimeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                IMakeSFXXEvents_SinkHelper eventSinkHelper = new IMakeSFXXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnElapsedTimeDelegate = handler;
                this.m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Follows the same steps as remove_OnError, but matches helpers only on their
        /// OnElapsedTime slot.
        /// </summary>
        public void remove_OnElapsedTime(IMakeSFXXEvents_OnElapsedTimeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int index = 0; (index < count); index = (index + 1)) {
                        IMakeSFXXEvents_SinkHelper sinkHelper = ((IMakeSFXXEvents_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        if (((sinkHelper.m_OnElapsedTimeDelegate != null) 
                                    && sinkHelper.m_OnElapsedTimeDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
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
        /// The cast throws InvalidCastException if the object does not expose
        /// IConnectionPointContainer. No connection point is requested until the first add.
        /// </summary>
        public IMakeSFXXEvents_EventProvider(object connectionPointContainer) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(connectionPointContainer));
        }
        
        /// <summary>
        /// Teardown of the advised sinks is left to ReleaseSinks. Suppressing finalization
        /// afterwards keeps the finalizer from doing that work a second time.
        /// </summary>
        public void Dispose() {
            this.ReleaseSinks();
            System.GC.SuppressFinalize(this);
        }
    }
}
#pragma warning restore 1591
