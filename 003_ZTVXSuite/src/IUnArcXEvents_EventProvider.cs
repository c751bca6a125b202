/*
 * Turns COM connection-point callbacks from a source object into .NET delegates for ten
 * IUnArcXEvents event kinds, with warning 1591 (missing XML comments) turned off for the file. The
 * constructor keeps the source as an IConnectionPointContainer, and the first add_ call runs Init,
 * which looks up one connection point and creates the list of sink helpers. Each add_ method gives
 * its handler its own IUnArcXEvents_SinkHelper, advises it, and keeps the returned cookie on it.
 * Each remove_ method unadvises the first helper holding an equal delegate of its kind, and
 * releases the connection point when the list empties. Every add_ and remove_ method locks on the
 * instance, so the two shared fields change under one lock.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;


    /// <summary>
    /// This class is used to provide strongly typed events for 
    /// IUnArcXEvents methods.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed partial class IUnArcXEvents_EventProvider : 
        IUnArcXEvents_Event, 
        IDisposable
    {
        /// <summary>
        /// Attaches one handler by giving it its own sink. N registered handlers make N separate
        /// COM subscriptions, and adding the same delegate twice yields two helpers with two
        /// cookies.
        /// </summary>
        public void add_OnActivate (
            IUnArcXEvents_OnActivateEventHandler handler)
        {
            // Every add_ and remove_ method takes this same lock, so Init, Advise and the list
            // append cannot interleave with a concurrent removal that is nulling the fields.
            lock (this)
            {
                // The connection point is null before the first subscription and again after the
                // last handler is removed, so this check also rebuilds the state after a full
                // cleanup.
                if (m_ConnectionPoint == null)
                {
                    // Init fills both m_ConnectionPoint and m_aEventSinkHelpers; if
                    // FindConnectionPoint throws, the exception leaves here before any helper
                    // exists.
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                // Advise runs before the helper is stored, so if it throws, the list is left as it
                // was; on success the cookie names this one subscription.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // Unadvise accepts only this cookie, so it has to travel with the helper that
                // remove_OnActivate will later find.
                sinkHelper.m_dwCookie = cookie;
                // Only this delegate field is set; the helper's other event fields stay null,
                // which is why every remove_ method null-checks its own field before comparing.
                sinkHelper.m_OnActivateDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Detaches the first helper whose OnActivate delegate equals the given one; a handler
        /// never added, or added only for another event, matches nothing and the call has no
        /// effect.
        /// </summary>
        public void remove_OnActivate (
            IUnArcXEvents_OnActivateEventHandler handler)
        {
            lock (this)
            {
                // Both fields are null before the first add and after the last remove, so a
                // removal with no subscriptions returns here instead of reading a null list.
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                // count is read once, before RemoveAt shrinks the list; iterating with it is valid
                // only because the loop stops right after its single removal.
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    // Delegate.Equals compares target and method, so a newly built delegate for
                    // the same method and instance still matches. Example: helpers [OnBegin,
                    // OnActivate(h)]; removing h skips index 0, whose OnActivate field is null,
                    // and matches index 1.
                    if ((sinkHelper.m_OnActivateDelegate != null) && 
                        (sinkHelper.m_OnActivateDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // count is the size before removal, so 1 means the list is now empty.
                        // Example: one subscription gives count 1, RemoveAt leaves zero helpers,
                        // and the connection point is released.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            // Clearing both fields returns the provider to its state before the
                            // first add, so the next add_ call goes through Init again.
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        // Only one helper goes per call: after two adds of the same delegate, two
                        // removes are needed, and continuing would index past the shortened list
                        // with the stale count.
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Same subscription steps as add_OnActivate, with the handler stored in the helper's
        /// OnDeactivate field.
        /// </summary>
        public void add_OnDeactivate (
            IUnArcXEvents_OnDeactivateEventHandler handler)
        {
            lock (this)
            {
                // True on first use and after the list was emptied and released by a remove_ call.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                // The cookie comes back only through this out parameter and is kept on the helper
                // for remove_OnDeactivate.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The OnDeactivate field is the only one set on this helper, which lets the
                // removal loops of other events pass it by.
                sinkHelper.m_OnDeactivateDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Undoes one add_OnDeactivate for an equal delegate; unmatched handlers leave the list and
        /// the subscription untouched.
        /// </summary>
        public void remove_OnDeactivate (
            IUnArcXEvents_OnDeactivateEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    // Helpers registered for other events have a null OnDeactivate field and are
                    // skipped by the first half of this test.
                    if ((sinkHelper.m_OnDeactivateDelegate != null) && 
                        (sinkHelper.m_OnDeactivateDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // One helper before removal means none after it, so the shared connection
                        // point is no longer needed by any event.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes a Begin handler through its own advised sink helper; creates the connection
        /// point first if none is held.
        /// </summary>
        public void add_OnBegin (
            IUnArcXEvents_OnBeginEventHandler handler)
        {
            lock (this)
            {
                // Null here means either no handler was ever added or every one has been removed.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                // A separate Advise per handler means the source holds one sink per registered
                // delegate, not one for the whole provider.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Stores the handler in the helper's OnBegin slot; its other delegate slots stay
                // null.
                sinkHelper.m_OnBeginDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Finds the earliest helper whose OnBegin delegate equals the handler, unadvises it, and
        /// tears down the connection when it was the last one.
        /// </summary>
        public void remove_OnBegin (
            IUnArcXEvents_OnBeginEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    // Equality is by delegate, not by the helper object, so the caller never needs
                    // a reference to the helper.
                    if ((sinkHelper.m_OnBeginDelegate != null) && 
                        (sinkHelper.m_OnBeginDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // Example: three helpers give count 3, so after removing one, two remain
                        // and the connection point is kept.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an End handler by advising a new sink helper that carries only this delegate.
        /// </summary>
        public void add_OnEnd (
            IUnArcXEvents_OnEndEventHandler handler)
        {
            lock (this)
            {
                // Lazily acquiring the connection point keeps the source free of sinks until some
                // handler is actually registered.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                // If the source refuses the sink, Advise throws and the helper is discarded
                // without being listed.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnEndDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one End subscription; a null or unknown handler falls through the loop with no
        /// change.
        /// </summary>
        public void remove_OnEnd (
            IUnArcXEvents_OnEndEventHandler handler)
        {
            lock (this)
            {
                // Guards the period before Init and after the final removal, when the list is
                // null.
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    // Helpers added for other events keep a null OnEnd field and never match here.
                    if ((sinkHelper.m_OnEndDelegate != null) && 
                        (sinkHelper.m_OnEndDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // Releasing the connection point here is what the next add_ call relies on
                        // to trigger Init again.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an Error handler in the same one-helper-per-handler way as the other add_ methods.
        /// </summary>
        public void add_OnError (
            IUnArcXEvents_OnErrorEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                // Each call obtains a new cookie even for a delegate already registered, so
                // duplicates are separate subscriptions.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnErrorDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes the first Error subscription whose delegate equals the handler.
        /// </summary>
        public void remove_OnError (
            IUnArcXEvents_OnErrorEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    // Comparison stops at the first equal delegate in list order, which is the
                    // order of the add_ calls.
                    if ((sinkHelper.m_OnErrorDelegate != null) && 
                        (sinkHelper.m_OnErrorDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // The last helper is gone, so the connection point reference is released
                        // through Marshal.ReleaseComObject.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers a FileExists handler on a freshly advised sink helper.
        /// </summary>
        public void add_OnFileExists (
            IUnArcXEvents_OnFileExistsEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                // Advise links the new helper to the shared connection point of the source.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnFileExistsDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Unregisters one FileExists handler and drops the connection point when nothing remains.
        /// </summary>
        public void remove_OnFileExists (
            IUnArcXEvents_OnFileExistsEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    // A match here identifies exactly one helper, whose cookie is then used to
                    // unadvise it.
                    if ((sinkHelper.m_OnFileExistsDelegate != null) && 
                        (sinkHelper.m_OnFileExistsDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers a Progress handler; like every add_ method, it leaves one more helper in the
        /// shared list on success.
        /// </summary>
        public void add_OnProgress (
            IUnArcXEvents_OnProgressEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                // The cookie returned here is the value later passed to Unadvise for this helper.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnProgressDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one Progress handler by delegate equality.
        /// </summary>
        public void remove_OnProgress (
            IUnArcXEvents_OnProgressEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    if ((sinkHelper.m_OnProgressDelegate != null) && 
                        (sinkHelper.m_OnProgressDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // count still holds the pre-removal size, so this test means the list is
                        // now empty.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers a RenameFile handler on its own sink helper.
        /// </summary>
        public void add_OnRenameFile (
            IUnArcXEvents_OnRenameFileEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRenameFileDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one RenameFile handler; only the earliest equal delegate is affected.
        /// </summary>
        public void remove_OnRenameFile (
            IUnArcXEvents_OnRenameFileEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    if ((sinkHelper.m_OnRenameFileDelegate != null) && 
                        (sinkHelper.m_OnRenameFileDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // With the list empty, both the connection point and the list are dropped
                        // together so they stay null together.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an ElapsedTime handler on its own sink helper.
        /// </summary>
        public void add_OnElapsedTime (
            IUnArcXEvents_OnElapsedTimeEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnElapsedTimeDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one ElapsedTime handler by delegate equality.
        /// </summary>
        public void remove_OnElapsedTime (
            IUnArcXEvents_OnElapsedTimeEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    if ((sinkHelper.m_OnElapsedTimeDelegate != null) && 
                        (sinkHelper.m_OnElapsedTimeDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // Same cleanup as in the other remove_ methods: once the list is empty,
                        // the connection point is released and both fields are nulled.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an ExcludeFile handler on its own sink helper.
        /// </summary>
        public void add_OnExcludeFile (
            IUnArcXEvents_OnExcludeFileEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }

                IUnArcXEvents_SinkHelper sinkHelper = 
                    new IUnArcXEvents_SinkHelper();
                int cookie;

                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnExcludeFileDelegate = handler;

                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removes one ExcludeFile handler by delegate equality.
        /// </summary>
        public void remove_OnExcludeFile (
            IUnArcXEvents_OnExcludeFileEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                // Find the sink helper that's associated to this event.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index++)
                {
                    IUnArcXEvents_SinkHelper sinkHelper = 
                        (IUnArcXEvents_SinkHelper)(m_aEventSinkHelpers[index]);

                    // Helpers for other events carry a null ExcludeFile delegate and are skipped.
                    if ((sinkHelper.m_OnExcludeFileDelegate != null) && 
                        (sinkHelper.m_OnExcludeFileDelegate.Equals(handler)))
                    {
                        // Remove the sink helper from the m_aEventSinkHelpers
                        // array.
                        m_aEventSinkHelpers.RemoveAt(index);

                        // Unadvise the corresponding sink.
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // The last remaining helper was this one, so the shared COM state is
                        // released.
                        if (count == 1)
                        {
                            // If the m_aEventSinkHelpers array is empty, clean
                            // it up and release the m_ConnectionPoint reference.
                            Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        #region Constructor and Destructor

        /// <summary>
        /// Stores only the source; no connection point is looked up until the first handler is
        /// added.
        /// </summary>
        public IUnArcXEvents_EventProvider(object objSource)
        {
            // The cast throws InvalidCastException if the source does not implement
            // IConnectionPointContainer; a null source passes the cast and fails only later, in
            // Init.
            m_ConnectionPointContainer = (IConnectionPointContainer)objSource;
        }

        #endregion

        #region Private Functions

        /// <summary>
        /// Called only from the add_ methods, under the lock and only while m_ConnectionPoint is
        /// null; it sets both shared fields.
        /// </summary>
        private void Init()
        {
            IConnectionPoint cp = null;
            // The interface ID is built from a fixed array; Guid(byte[]) requires exactly 16 bytes
            // and throws ArgumentException otherwise.
            Guid IID_IUnArcXEvents = 
                new Guid(new byte[] { 104, 46, 101, 177, 1, 20, 250, 76,
                                      179, 189, 202, 237, 63, 104, 234, 192});
            // The interop signature takes the Guid by ref; a failing HRESULT surfaces as an
            // exception, leaving both fields unchanged.
            m_ConnectionPointContainer.FindConnectionPoint(
                ref IID_IUnArcXEvents, out cp);
            m_ConnectionPoint = cp;

            // A new empty list is made on each Init, which runs only when no helpers are held.
            m_aEventSinkHelpers = new ArrayList();
        }

        #endregion

        #region IDisposable Members

        /// <summary>
        /// C# cannot call Finalize directly, so it is invoked through reflection; MethodInfo.Invoke
        /// dispatches virtually, so the runtime type's finalizer runs.
        /// </summary>
        public void Dispose()
        {
            typeof(object)
                .GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(this, null);
            // Takes the object off the finalization queue so the garbage collector does not run
            // Finalize again after Dispose.
            GC.SuppressFinalize(this);
        }

        #endregion

        #region Private Members

        /// <summary>
        /// Set once in the constructor and used only by Init to look up the connection point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sink helpers in subscription order; null exactly when m_ConnectionPoint is null.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Shared by all ten events; acquired in Init and released when the last helper is removed.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        #endregion
    }
}
#pragma warning restore 1591
