/*
 * Connects .NET handlers for four events to a COM object's IArchiveEditorXEvents connection point.
 * The constructor stores the object as a connection point container, and the first add_ call runs
 * Init, which looks up the connection point and creates the sink list. Each add_ call advises a
 * new sink helper and keeps it with its cookie and delegate. Each remove_ call unadvises the first
 * sink whose delegate for that event matches. Removing the last remaining sink releases the
 * connection point and clears both fields, so a later add_ goes through Init again.
 */
namespace ZTVXSuite
{
    internal sealed partial class IArchiveEditorXEvents_EventProvider : IArchiveEditorXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor and used only by Init to find the connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per successful add_ call, in the order they were added; null until
        /// the first add_ and again after the last sink is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null both before the first add_ and after the last sink is removed; add_ methods test it
        /// to decide whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only from add_ methods while they hold the instance lock, so the lookup and list
        /// creation cannot race with other add or remove calls.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            System.Guid tmp = new System.Guid(new byte[] { 135, 43, 7, 15, 13, 191, 130, 67, 189, 118, 99, 59, 140, 139, 187, 244 });
            System.Guid IID_IArchiveEditorXEvents = tmp;
            // Asks the container for the connection point of the event interface named by the GUID
            // above; a failing HRESULT is thrown as an exception before either field is set.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref IID_IArchiveEditorXEvents, out pCP);
            this.m_ConnectionPoint = pCP;
            // Four is only the starting capacity; the list grows as more handlers are added.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList(4);
        }

        /// <summary>
        /// Every call advises a separate sink, even for a delegate already added, so adding the
        /// same handler twice gives two sinks and two cookies.
        /// </summary>
        public void add_OnError(IArchiveEditorXEvents_OnErrorEventHandler value)
        {
            // Locks on the provider itself, which is the same lock every other add and remove
            // method takes.
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null connection point means either no handler was ever added or the last one
                // was removed, so the lookup has to be redone.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                // The new sink carries only the OnError delegate; its other delegate fields stay
                // null, so the other remove_ methods never match it.
                IArchiveEditorXEvents_SinkHelper newSink = new IArchiveEditorXEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the sink is never added to the list and the finally block
                // still releases the lock.
                this.m_ConnectionPoint.Advise(newSink, out cookie);
                // The cookie is kept on the sink because Unadvise needs it later to detach exactly
                // this sink.
                newSink.m_dwCookie = cookie;
                newSink.m_OnErrorDelegate = value;
                this.m_aEventSinkHelpers.Add(newSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes at most one sink, the first in the list whose OnError delegate equals the given
        /// one; a handler that was never added is ignored.
        /// </summary>
        public void remove_OnError(IArchiveEditorXEvents_OnErrorEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means nothing is attached, so there is nothing to unadvise.
                if (this.m_aEventSinkHelpers != null)
                {
                    // The count is read before removal so the check below can tell whether this
                    // was the only sink.
                    int SinkCount = this.m_aEventSinkHelpers.Count;
                    for (int SinkIndex = 0; SinkIndex < SinkCount; SinkIndex++)
                    {
                        IArchiveEditorXEvents_SinkHelper Sink = (IArchiveEditorXEvents_SinkHelper)this.m_aEventSinkHelpers[SinkIndex];
                        // Delegate equality compares target and method, so a new delegate made
                        // from the same method and object still matches.
                        if (Sink.m_OnErrorDelegate != null && Sink.m_OnErrorDelegate.Equals(value) == true)
                        {
                            // Dropping the sink from the list first means an exception from
                            // Unadvise cannot leave a detached entry behind.
                            this.m_aEventSinkHelpers.RemoveAt(SinkIndex);
                            this.m_ConnectionPoint.Unadvise(Sink.m_dwCookie);
                            // Example: after adding OnError and then OnElapsedTime the count is 2,
                            // so removing OnError keeps the connection point; removing
                            // OnElapsedTime next sees a count of 1 and releases it.
                            if (SinkCount == 1)
                            {
                                // Releases the runtime callable wrapper reference to the
                                // connection point, and the nulls below make the next add_ call
                                // run Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break; // break out of for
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
        /// Same steps as add_OnError, but the new sink carries only the OnGetCompressedFileName
        /// delegate.
        /// </summary>
        public void add_OnGetCompressedFileName(IArchiveEditorXEvents_OnGetCompressedFileNameEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IArchiveEditorXEvents_SinkHelper newSink = new IArchiveEditorXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(newSink, out cookie);
                newSink.m_dwCookie = cookie;
                newSink.m_OnGetCompressedFileNameDelegate = value;
                this.m_aEventSinkHelpers.Add(newSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same matching and release rules as remove_OnError, applied to the
        /// OnGetCompressedFileName delegate.
        /// </summary>
        public void remove_OnGetCompressedFileName(IArchiveEditorXEvents_OnGetCompressedFileNameEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int SinkCount = this.m_aEventSinkHelpers.Count;
                    for (int SinkIndex = 0; SinkIndex < SinkCount; SinkIndex++)
                    {
                        IArchiveEditorXEvents_SinkHelper Sink = (IArchiveEditorXEvents_SinkHelper)this.m_aEventSinkHelpers[SinkIndex];
                        if (Sink.m_OnGetCompressedFileNameDelegate != null && Sink.m_OnGetCompressedFileNameDelegate.Equals(value) == true)
                        {
                            this.m_aEventSinkHelpers.RemoveAt(SinkIndex);
                            this.m_ConnectionPoint.Unadvise(Sink.m_dwCookie);
                            if (SinkCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break; // break out of for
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
        /// Same steps as add_OnError, but the new sink carries only the OnBatchSkipFile delegate.
        /// </summary>
        public void add_OnBatchSkipFile(IArchiveEditorXEvents_OnBatchSkipFileEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IArchiveEditorXEvents_SinkHelper newSink = new IArchiveEditorXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(newSink, out cookie);
                newSink.m_dwCookie = cookie;
                newSink.m_OnBatchSkipFileDelegate = value;
                this.m_aEventSinkHelpers.Add(newSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same matching and release rules as remove_OnError, applied to the OnBatchSkipFile
        /// delegate.
        /// </summary>
        public void remove_OnBatchSkipFile(IArchiveEditorXEvents_OnBatchSkipFileEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int SinkCount = this.m_aEventSinkHelpers.Count;
                    for (int SinkIndex = 0; SinkIndex < SinkCount; SinkIndex++)
                    {
                        IArchiveEditorXEvents_SinkHelper Sink = (IArchiveEditorXEvents_SinkHelper)this.m_aEventSinkHelpers[SinkIndex];
                        if (Sink.m_OnBatchSkipFileDelegate != null && Sink.m_OnBatchSkipFileDelegate.Equals(value) == true)
                        {
                            this.m_aEventSinkHelpers.RemoveAt(SinkIndex);
                            this.m_ConnectionPoint.Unadvise(Sink.m_dwCookie);
                            if (SinkCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break; // break out of for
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
        /// Same steps as add_OnError, but the new sink carries only the OnElapsedTime delegate.
        /// </summary>
        public void add_OnElapsedTime(IArchiveEditorXEvents_OnElapsedTimeEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                IArchiveEditorXEvents_SinkHelper newSink = new IArchiveEditorXEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(newSink, out cookie);
                newSink.m_dwCookie = cookie;
                newSink.m_OnElapsedTimeDelegate = value;
                this.m_aEventSinkHelpers.Add(newSink);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same matching and release rules as remove_OnError, applied to the OnElapsedTime
        /// delegate.
        /// </summary>
        public void remove_OnElapsedTime(IArchiveEditorXEvents_OnElapsedTimeEventHandler value)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int SinkCount = this.m_aEventSinkHelpers.Count;
                    for (int SinkIndex = 0; SinkIndex < SinkCount; SinkIndex++)
                    {
                        IArchiveEditorXEvents_SinkHelper Sink = (IArchiveEditorXEvents_SinkHelper)this.m_aEventSinkHelpers[SinkIndex];
                        if (Sink.m_OnElapsedTimeDelegate != null && Sink.m_OnElapsedTimeDelegate.Equals(value) == true)
                        {
                            this.m_aEventSinkHelpers.RemoveAt(SinkIndex);
                            this.m_ConnectionPoint.Unadvise(Sink.m_dwCookie);
                            if (SinkCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break; // break out of for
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
        /// The cast throws InvalidCastException if obj does not implement
        /// IConnectionPointContainer; no connection point is looked up until a handler is added.
        /// </summary>
        public IArchiveEditorXEvents_EventProvider(System.Object obj)
        {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)obj;
        }

        /// <summary>
        /// Runs the finalization logic right away and then tells the garbage collector not to run
        /// it again when the object is collected.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
