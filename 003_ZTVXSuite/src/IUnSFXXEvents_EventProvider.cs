/*
 * Connects .NET event subscriptions to a COM object's connection point. Each add method wraps the
 * handler in a new sink helper, registers it with Advise and stores the returned cookie. Each
 * remove method finds the matching helper, calls Unadvise with its cookie and drops it from the
 * list. The connection point is looked up on the first subscription and released when the last
 * helper is removed; the next add then looks it up again. All three event kinds share one helper
 * list and one connection point, and every add and remove locks on the instance so they run one at
 * a time.
 */
namespace ZTVXSuite
{
    using ComTypes = System.Runtime.InteropServices.ComTypes;

    #pragma warning disable 108

    internal sealed partial class IUnSFXXEvents_EventProvider: global::ZTVXSuite.IUnSFXXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set by the constructor and kept for the object's lifetime; Init queries it again
        /// whenever m_ConnectionPoint has been reset to null.
        /// </summary>
        private ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per successful add, of any event kind. It is null before the first
        /// add and after the last remove, and the remove methods then have nothing to do.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null means not yet connected or already released; the add methods test it to decide
        /// whether Init must run.
        /// </summary>
        private ComTypes.IConnectionPoint m_ConnectionPoint;

        private void Init()
        {
            ComTypes.IConnectionPoint tmp;
            // Interface ID of the outgoing event interface, built from a fixed 16-byte array and
            // passed by ref to FindConnectionPoint.
            System.Guid guid = new System.Guid(new byte[]
					{
						235,
						209,
						206,
						36,
						188,
						211,
						249,
						78,
						136,
						8,
						73,
						96,
						162,
						72,
						196,
						105
					});
            // A failed lookup surfaces as an exception before m_ConnectionPoint is assigned, so
            // the field stays null and the next add calls Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out tmp);
            this.m_ConnectionPoint = tmp;
            // The list is created together with the connection point, so the two are created and
            // dropped as a pair.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public void add_OnFileExists(global::ZTVXSuite.IUnSFXXEvents_OnFileExistsEventHandler handler)
        {
            // Locking on the instance stops a concurrent remove from releasing the connection
            // point between the null check and Advise.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // Each subscription gets its own helper and cookie, so adding the same handler
                // twice makes two independent registrations.
                ZTVXSuite.IUnSFXXEvents_SinkHelper iUnSFXXEvents_SinkHelper = new global::ZTVXSuite.IUnSFXXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(iUnSFXXEvents_SinkHelper, out dwCookie);
                // Remove passes this cookie to Unadvise; without it the registration could not be
                // undone.
                iUnSFXXEvents_SinkHelper.m_dwCookie = dwCookie;
                iUnSFXXEvents_SinkHelper.m_OnFileExistsDelegate = handler;
                this.m_aEventSinkHelpers.Add(iUnSFXXEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_OnFileExists(global::ZTVXSuite.IUnSFXXEvents_OnFileExistsEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    // count is read before RemoveAt. The loop breaks at the first match, so it
                    // never indexes the shrunken list past its end.
                    for (int i = 0; i < count; i++)
                    {
                        ZTVXSuite.IUnSFXXEvents_SinkHelper iUnSFXXEvents_SinkHelper = (ZTVXSuite.IUnSFXXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Delegate equality compares target and method, so a delegate created
                        // again from the same method on the same object still matches. Helpers
                        // holding other event kinds have null here and are skipped. With
                        // duplicates, only the first match is removed.
                        if (iUnSFXXEvents_SinkHelper.m_OnFileExistsDelegate != null && iUnSFXXEvents_SinkHelper.m_OnFileExistsDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(iUnSFXXEvents_SinkHelper.m_dwCookie);
                            // count is the size before removal, so 1 means the list is now empty.
                            // With two helpers, removing one keeps the connection open; removing
                            // the last releases the COM reference and nulls both fields.
                            if (count <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        public void add_OnError(global::ZTVXSuite.IUnSFXXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                ZTVXSuite.IUnSFXXEvents_SinkHelper iUnSFXXEvents_SinkHelper = new global::ZTVXSuite.IUnSFXXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(iUnSFXXEvents_SinkHelper, out dwCookie);
                iUnSFXXEvents_SinkHelper.m_dwCookie = dwCookie;
                // Same steps as add_OnFileExists; only the delegate field set on the helper
                // differs.
                iUnSFXXEvents_SinkHelper.m_OnErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(iUnSFXXEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_OnError(global::ZTVXSuite.IUnSFXXEvents_OnErrorEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        ZTVXSuite.IUnSFXXEvents_SinkHelper iUnSFXXEvents_SinkHelper = (ZTVXSuite.IUnSFXXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Same matching and release logic as remove_OnFileExists, applied to the
                        // OnError delegate field.
                        if (iUnSFXXEvents_SinkHelper.m_OnErrorDelegate != null && iUnSFXXEvents_SinkHelper.m_OnErrorDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(iUnSFXXEvents_SinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        public void add_OnElapsedTime(global::ZTVXSuite.IUnSFXXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                ZTVXSuite.IUnSFXXEvents_SinkHelper iUnSFXXEvents_SinkHelper = new global::ZTVXSuite.IUnSFXXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(iUnSFXXEvents_SinkHelper, out dwCookie);
                iUnSFXXEvents_SinkHelper.m_dwCookie = dwCookie;
                // Same steps as the other add methods, storing the handler in the elapsed-time
                // delegate field.
                iUnSFXXEvents_SinkHelper.m_OnElapsedTimeDelegate = handler;
                this.m_aEventSinkHelpers.Add(iUnSFXXEvents_SinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        public void remove_OnElapsedTime(global::ZTVXSuite.IUnSFXXEvents_OnElapsedTimeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        ZTVXSuite.IUnSFXXEvents_SinkHelper iUnSFXXEvents_SinkHelper = (ZTVXSuite.IUnSFXXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                        // Same matching and release logic as the other remove methods, applied to
                        // the elapsed-time delegate field.
                        if (iUnSFXXEvents_SinkHelper.m_OnElapsedTimeDelegate != null && iUnSFXXEvents_SinkHelper.m_OnElapsedTimeDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(iUnSFXXEvents_SinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The cast fails at once if container does not expose IConnectionPointContainer. No
        /// connection is made until the first add.
        /// </summary>
        public IUnSFXXEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (ComTypes.IConnectionPointContainer)container;
        }

        public void Dispose()
        {
            // Finalize runs here, then SuppressFinalize stops the garbage collector from running
            // the finalizer again later.
            this.Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
