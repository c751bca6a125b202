/*
 * Connects managed event handlers to COM connection points for the IUnZooXEvents and IUnAceXEvents
 * source interfaces. The provider receives a connection-point container in its constructor. On the
 * first add_ call it looks up one connection point. For each handler added it creates a sink
 * helper, advises the helper to that connection point, and stores the helper with its cookie in a
 * shared list. A remove_ call finds the helper by delegate equality, unadvises it, and releases
 * the connection point once the list is empty, so the next add_ runs Init again. The sink helper
 * implements the callback interface and forwards each COM callback to the one delegate it holds;
 * ref arguments are passed through so a handler can answer the caller.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{

    /// <summary>
    /// Provider class for interface IUnZooXEvents
    /// Event provider helper class which will provide a unique set of add/remove functions for each unique Source Interface
    /// </summary>
    internal sealed partial class IUnZooXEvents_EventProvider : IUnZooXEvents_Event, System.IDisposable
    {
        /// RCW reference to ConnectionPoint Container
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer = null;
        /// EventClient helper objects
        private System.Collections.ArrayList m_aEventSinkHelpers = null;
        /// RCW reference to ConnectionPoint for DIID__IUnZooXEvents
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint = null;

        /// <summary>
        /// Private init routine, retrieves and keeps RCW references to the Connectionpoint and ConnectionpointContainer.
        /// </summary>
        private void Init()
        {
            // Get CP
            System.Runtime.InteropServices.ComTypes.IConnectionPoint aPoint = null;
            // These 16 bytes form the interface identifier passed to FindConnectionPoint. The
            // Guid(byte[]) constructor reads the first three fields little-endian, so the byte
            // order here differs from the textual GUID form.
            System.Guid aGUID = new System.Guid(new byte[] {
                0x4, 0xD2, 0xF3, 0x81, 0xDD, 0x41, 0x61, 0x4B, 0xA0, 0x48, 0xA8, 0xE6, 0xF0, 0x10, 0x4E, 0x50 });

            // Asks the container for the connection point of that interface. If the container
            // reports a failure HRESULT, interop throws, m_ConnectionPoint stays null, and the
            // caller's finally block still releases the lock.
            m_ConnectionPointContainer.FindConnectionPoint(ref aGUID, out aPoint);
            // A non-null m_ConnectionPoint is the flag every add_ method tests, so storing it here
            // makes later adds skip Init until a remove_ call clears it.
            m_ConnectionPoint = aPoint;
            // The list is created only after the lookup succeeds. Its lifetime follows the
            // connection point: both fields are set together here and cleared together when the
            // last helper is removed. Every Init therefore starts from an empty list.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each call builds its own sink helper and its own COM connection. Adding the same
        /// delegate twice advises twice, stores two helpers, and the source calls the handler twice
        /// per OnActivate.
        /// </summary>
        public void add_OnActivate(IUnZooXEvents_OnActivateEventHandler fxOnActivate)
        {
            // Locking the provider instance serializes every add_ and remove_ call, so Init,
            // Advise and list changes cannot interleave between threads. Any other code that locks
            // this instance will contend for the same lock.
            System.Threading.Monitor.Enter(this);
            try
            {
                // Lazy setup runs on the very first add, and again on the first add after the last
                // handler was removed and the connection point released.
                if (m_ConnectionPoint == null)
                {
                    // Init must run before Advise because it supplies both the connection point
                    // and the list the new helper is stored in.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnActivateDelegate = fxOnActivate;

                // The helper is stored only after Advise has returned a cookie. If Advise throws,
                // nothing is added and the lock is still released. The stored cookie is the only
                // way a later remove_ can unadvise this connection.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                // Exit sits in finally so an exception from Init or Advise cannot leave the
                // provider locked.
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes at most one registration: the first helper whose OnActivate delegate equals the
        /// argument. Delegate equality compares target and method, so a new delegate made from the
        /// same method and target matches. A null or unregistered argument matches nothing, and the
        /// call does nothing.
        /// </summary>
        public void remove_OnActivate(IUnZooXEvents_OnActivateEventHandler fxOnActivate)
        {
            // Takes the same lock as the add_ methods, so a removal cannot run while another
            // thread is advising or initializing.
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means no handler has been added yet, or the last one was removed.
                // Either way there is nothing to unadvise.
                if (m_aEventSinkHelpers != null)
                {
                    // The count is read once before the loop. This holds up because the loop
                    // breaks immediately after its only RemoveAt, so the shrunken list is never
                    // indexed with the old count.
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The null check skips helpers that were registered for other events. Each
                        // helper carries exactly one non-null delegate, set by the add_ method
                        // that created it.
                        if (aSinkHelper.m_OnActivateDelegate != null && aSinkHelper.m_OnActivateDelegate.Equals(fxOnActivate) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // iCount == 1 means the helper just removed was the list's only
                                // entry. Releasing the RCW and nulling both fields makes the next
                                // add_ call Init afresh. Example: with two handlers added the
                                // count is 2; the first removal leaves the connection point; the
                                // second sees iCount 1 and releases it.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stopping after the first match removes one registration per call. A
                            // handler added twice needs two remove_ calls before the source stops
                            // calling it.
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
        /// Same pattern as add_OnActivate, except the new helper carries only the OnDeactivate
        /// delegate. Helpers for different events share one connection point and one list.
        /// </summary>
        public void add_OnDeactivate(IUnZooXEvents_OnDeactivateEventHandler fxOnDeactivate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Whichever event is subscribed first triggers Init. Later subscriptions to any
                // event reuse the connection point found then.
                if (m_ConnectionPoint == null)
                {
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnDeactivateDelegate = fxOnDeactivate;

                // After this the list also holds OnDeactivate helpers, so its count, which decides
                // when the connection point is released, covers all events together.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Matches only on the OnDeactivate field. A delegate registered for another event is not
        /// found here, even if it is the same delegate instance.
        /// </summary>
        public void remove_OnDeactivate(IUnZooXEvents_OnDeactivateEventHandler fxOnDeactivate)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Equals is called on the stored delegate, not on the argument, so a null
                        // argument is handled without an exception and simply matches nothing.
                        if (aSinkHelper.m_OnDeactivateDelegate != null && aSinkHelper.m_OnDeactivateDelegate.Equals(fxOnDeactivate) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // The connection point is released only when no helper for any
                                // event is left. Removing the last OnDeactivate handler while
                                // others remain keeps it alive.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Subscribing a progress handler costs one more Advise and one more list entry, just as
        /// for any other event.
        /// </summary>
        public void add_OnProgress(IUnZooXEvents_OnProgressEventHandler fxOnProgress)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Lazy initialization means constructing a provider does no COM work; the
                    // first FindConnectionPoint call happens here or in another add_ method.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnProgressDelegate = fxOnProgress;

                // The list keeps each helper reachable for as long as it is advised, which is how
                // the managed side holds the callback object.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removal order is independent of adding order. RemoveAt shifts later entries down, but
        /// the loop ends right after, so no index is skipped.
        /// </summary>
        public void remove_OnProgress(IUnZooXEvents_OnProgressEventHandler fxOnProgress)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Only the OnProgress field is compared. Helpers created by other add_
                        // methods have it null and are passed over.
                        if (aSinkHelper.m_OnProgressDelegate != null && aSinkHelper.m_OnProgressDelegate.Equals(fxOnProgress) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // ReleaseComObject drops this wrapper's reference to the
                                // connection point before the field is cleared. Nothing in this
                                // class uses the old reference afterwards.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Registers an OnBegin handler through its own advised helper, so several OnBegin handlers
        /// can be active at once and each receives the call.
        /// </summary>
        public void add_OnBegin(IUnZooXEvents_OnBeginEventHandler fxOnBegin)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // When this is the first subscription, Init creates the list that the Add call
                    // below requires; without it that Add would have no list.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnBeginDelegate = fxOnBegin;

                // Both the cookie and the delegate are set before the helper goes into the list,
                // so any entry a remove_ call finds is complete.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// A linear scan over all helpers. Its cost grows with the total number of handlers across
        /// every event, not just OnBegin.
        /// </summary>
        public void remove_OnBegin(IUnZooXEvents_OnBeginEventHandler fxOnBegin)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The first equal delegate wins. With duplicates, the earliest-added
                        // matching helper is unadvised first.
                        if (aSinkHelper.m_OnBeginDelegate != null && aSinkHelper.m_OnBeginDelegate.Equals(fxOnBegin) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // Clearing m_ConnectionPoint is what makes the null test in the
                                // add_ methods trigger Init again later.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Adds an OnEnd subscription with the same lock, lazy-init, Advise and store sequence used
        /// by every add_ method here.
        /// </summary>
        public void add_OnEnd(IUnZooXEvents_OnEndEventHandler fxOnEnd)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Init is entered only while the lock is held, so two threads adding at once
                    // cannot both look up the connection point.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnEndDelegate = fxOnEnd;

                // The list grows by one entry per add_ call. Its length is the number of live
                // advised connections this provider owns.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removing a handler that was never added, or one that was already removed, finds no match
        /// and leaves everything as it was.
        /// </summary>
        public void remove_OnEnd(IUnZooXEvents_OnEndEventHandler fxOnEnd)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Comparing through the stored delegate keeps a null argument from
                        // throwing, while still requiring a real match.
                        if (aSinkHelper.m_OnEndDelegate != null && aSinkHelper.m_OnEndDelegate.Equals(fxOnEnd) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // Only the connection point is released here; the container stored
                                // by the constructor stays referenced for a later Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// OnError handlers follow the same pattern: one helper, one cookie and one list entry per
        /// call.
        /// </summary>
        public void add_OnError(IUnZooXEvents_OnErrorEventHandler fxOnError)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // After a full release, the next add of any event reaches this call and looks
                    // up the connection point again through the stored container.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnErrorDelegate = fxOnError;

                // Storing the helper after Advise means a failed Advise leaves the list and the
                // connection point exactly as they were before the call.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Finds and unadvises the first helper holding an equal OnError delegate, then stops.
        /// </summary>
        public void remove_OnError(IUnZooXEvents_OnErrorEventHandler fxOnError)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Because every helper holds only one delegate, this test can only match
                        // helpers created by add_OnError.
                        if (aSinkHelper.m_OnErrorDelegate != null && aSinkHelper.m_OnErrorDelegate.Equals(fxOnError) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // If Unadvise throws, the lock is still released, but the helper
                                // has already been removed from the list one step earlier.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// The OnFileExists subscription goes through the same Advise path as the others.
        /// </summary>
        public void add_OnFileExists(IUnZooXEvents_OnFileExistsEventHandler fxOnFileExists)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Init replaces any previous list, which is empty whenever m_ConnectionPoint
                    // is null after a full release.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnFileExistsDelegate = fxOnFileExists;

                // From here on, callbacks for this connection reach the helper, which holds the
                // cookie needed to end it.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes the first OnFileExists registration equal to the argument; later duplicates stay
        /// advised.
        /// </summary>
        public void remove_OnFileExists(IUnZooXEvents_OnFileExistsEventHandler fxOnFileExists)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Helpers for other events have this field null, so they are never
                        // unadvised by this method.
                        if (aSinkHelper.m_OnFileExistsDelegate != null && aSinkHelper.m_OnFileExistsDelegate.Equals(fxOnFileExists) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // Reaching zero helpers across all events is the only case in
                                // which the connection point is given up.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// The OnRenameFile handler gets its own helper and cookie, separate from any other
        /// handler.
        /// </summary>
        public void add_OnRenameFile(IUnZooXEvents_OnRenameFileEventHandler fxOnRenameFile)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Init runs only while both fields are unset, so repeated adds reuse one
                    // connection point rather than looking it up again.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnRenameFileDelegate = fxOnRenameFile;

                // Each entry pairs one delegate with the cookie Advise returned for that helper.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Same search-and-unadvise as the other remove_ methods, keyed on the OnRenameFile field.
        /// </summary>
        public void remove_OnRenameFile(IUnZooXEvents_OnRenameFileEventHandler fxOnRenameFile)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Equal means same method and target, so removing a handler requires the
                        // same method and the same target object that were added.
                        if (aSinkHelper.m_OnRenameFileDelegate != null && aSinkHelper.m_OnRenameFileDelegate.Equals(fxOnRenameFile) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // After release, both fields are null, so a later remove_ call
                                // returns at once on the null-list check.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Subscribes an OnElapsedTime handler with its own COM connection.
        /// </summary>
        public void add_OnElapsedTime(IUnZooXEvents_OnElapsedTimeEventHandler fxOnElapsedTime)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // The lookup happens at most once for each period in which the connection
                    // point is held.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnElapsedTimeDelegate = fxOnElapsedTime;

                // Adding happens inside the lock, so the list is never changed by two threads at
                // once.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Unadvises the first helper carrying an equal OnElapsedTime delegate.
        /// </summary>
        public void remove_OnElapsedTime(IUnZooXEvents_OnElapsedTimeEventHandler fxOnElapsedTime)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // The && order matters: the null test runs first, so Equals is never
                        // called on a null field.
                        if (aSinkHelper.m_OnElapsedTimeDelegate != null && aSinkHelper.m_OnElapsedTimeDelegate.Equals(fxOnElapsedTime) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // A release here happens only when this was the provider's last
                                // handler of any kind.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Last of the add_ accessors; it subscribes OnExcludeFile with the same sequence as the
        /// rest.
        /// </summary>
        public void add_OnExcludeFile(IUnZooXEvents_OnExcludeFileEventHandler fxOnExcludeFile)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    // Init throws if the container cannot supply the connection point, and the
                    // finally block below still releases the lock.
                    this.Init();
                }

                // Create a new Helper that wraps the delegate
                IUnZooXEvents_SinkHelper aSinkHelper = new IUnZooXEvents_SinkHelper();

                // Add Helper to ArrayList
                int iCookie;

                // Advise
                m_ConnectionPoint.Advise(aSinkHelper, out iCookie);

                // Store Cookie
                aSinkHelper.m_dwCookie = iCookie;

                // Store delegate
                aSinkHelper.m_OnExcludeFileDelegate = fxOnExcludeFile;

                // The new helper is now both advised to the source and tracked in the list for
                // later removal.
                m_aEventSinkHelpers.Add(aSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Removes one OnExcludeFile registration, and releases the connection point if it was the
        /// last helper overall.
        /// </summary>
        public void remove_OnExcludeFile(IUnZooXEvents_OnExcludeFileEventHandler fxOnExcludeFile)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int iCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < iCount; i++)
                    {
                        // Retrieve Helper from ArrayList
                        IUnZooXEvents_SinkHelper aSinkHelper = (IUnZooXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A helper is matched only on the field its own add_ method set.
                        if (aSinkHelper.m_OnExcludeFileDelegate != null && aSinkHelper.m_OnExcludeFileDelegate.Equals(fxOnExcludeFile) != false)
                        {
                            // Remove from ArrayList
                            m_aEventSinkHelpers.RemoveAt(i);

                            // Unadvise
                            m_ConnectionPoint.Unadvise(aSinkHelper.m_dwCookie);

                            // Remove Connectionpoint when last helper is removed
                            if (iCount == 1)
                            {
                                // Releasing and nulling together keeps the invariant that the list
                                // and the connection point are either both present or both null.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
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
        /// Constructor
        /// </summary>
        public IUnZooXEvents_EventProvider(object RCWConnectionPointContainer)
        {
            // Store Connectionpoint container
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)RCWConnectionPointContainer;
        }

        /// <summary>
        /// Dispose functionality calls Finalize
        /// </summary>
        public void Dispose()
        {
            // Runs the class's Finalize cleanup directly from Dispose. The next line then stops
            // the garbage collector from running it a second time.
            this.Finalize();
            // Called after the cleanup, so a Dispose that throws in Finalize still leaves the
            // object registered for finalization.
            System.GC.SuppressFinalize(this);
        }   
    }

    /// <summary>
    /// Source interface Helper class for IUnAceXEvents
    /// COM doesnt expose source interfaces as managed dispinterfaces.
    /// Instead COM callbacks can be realised by providing a class implementing the event interface.
    /// This helper class will wrap a delegate pointing to a callback function and expose all members of the interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class IUnAceXEvents_SinkHelper : IUnAceXEvents
    {
        /// Storage for OnActivate delegate
        public IUnAceXEvents_OnActivateEventHandler m_OnActivateDelegate;
        /// Storage for OnDeactivate delegate
        public IUnAceXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        /// Storage for OnProgress delegate
        public IUnAceXEvents_OnProgressEventHandler m_OnProgressDelegate;
        /// Storage for OnGetPassword delegate
        public IUnAceXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        /// Storage for OnBegin delegate
        public IUnAceXEvents_OnBeginEventHandler m_OnBeginDelegate;
        /// Storage for OnEnd delegate
        public IUnAceXEvents_OnEndEventHandler m_OnEndDelegate;
        /// Storage for OnError delegate
        public IUnAceXEvents_OnErrorEventHandler m_OnErrorDelegate;
        /// Storage for OnFileExists delegate
        public IUnAceXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        /// Storage for OnNextVolume delegate
        public IUnAceXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        /// Storage for OnRenameFile delegate
        public IUnAceXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
        /// Storage for OnElapsedTime delegate
        public IUnAceXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        /// Storage for OnExcludeFile delegate
        public IUnAceXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        /// Storage for COM Connectionpoint cookie
        public int m_dwCookie;

        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnActivate
        /// </summary>
        public void OnActivate()
        {
            // Check if delegate has been set
            if (m_OnActivateDelegate != null) 
            {
                // Each wrapper calls its delegate only when one is set. A helper holding another
                // event's delegate ignores this callback and returns without effect.
                m_OnActivateDelegate();
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnDeactivate
        /// </summary>
        public void OnDeactivate()
        {
            // Check if delegate has been set
            if (m_OnDeactivateDelegate != null) 
            {
                // Called by the COM source through the IUnAceXEvents interface. The call runs on
                // whatever thread the source uses.
                m_OnDeactivateDelegate();
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnProgress
        /// </summary>
        public void OnProgress(short percentage, short currentFileProgress)
        {
            // Check if delegate has been set
            if (m_OnProgressDelegate != null) 
            {
                // The two short values are passed to the handler unchanged, without scaling or
                // range checks.
                m_OnProgressDelegate(percentage, currentFileProgress);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnGetPassword
        /// </summary>
        public void OnGetPassword(string file_name, ref string password, ref bool cancel)
        {
            // Check if delegate has been set
            if (m_OnGetPasswordDelegate != null) 
            {
                // Passing password and cancel by ref lets the handler set them, and the new values
                // flow back to the COM caller. With no delegate set, both keep whatever the caller
                // passed in.
                m_OnGetPasswordDelegate(file_name, ref password, ref cancel);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnBegin
        /// </summary>
        public void OnBegin(string file, int totalSize, ref bool cancel)
        {
            // Check if delegate has been set
            if (m_OnBeginDelegate != null) 
            {
                // The handler can set cancel to true and the value returns to the caller;
                // totalSize is passed through as received.
                m_OnBeginDelegate(file, totalSize, ref cancel);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnEnd
        /// </summary>
        public void OnEnd(string archive, bool bCanceled)
        {
            // Check if delegate has been set
            if (m_OnEndDelegate != null) 
            {
                // Both values are passed to the handler as received; nothing is returned to the
                // caller.
                m_OnEndDelegate(archive, bCanceled);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnError
        /// </summary>
        public void OnError(string archive_file_name, string file_name, string error, int error_code)
        {
            // Check if delegate has been set
            if (m_OnErrorDelegate != null) 
            {
                // All four values, including the numeric error code, are forwarded without
                // interpretation.
                m_OnErrorDelegate(archive_file_name, file_name, error, error_code);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnFileExists
        /// </summary>
        public void OnFileExists(string archive_file_name, ref string file_name, int type, System.DateTime date, ref ztvOverwriteMode mode)
        {
            // Check if delegate has been set
            if (m_OnFileExistsDelegate != null) 
            {
                // file_name and mode are ref, so the handler can change the target name or the
                // overwrite mode that the caller will use.
                m_OnFileExistsDelegate(archive_file_name, ref file_name, type, date, ref mode);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnNextVolume
        /// </summary>
        public void OnNextVolume(ref string volume_name, int volume_number, bool file_exists, ref bool cancel)
        {
            // Check if delegate has been set
            if (m_OnNextVolumeDelegate != null) 
            {
                // volume_name and cancel are ref, letting the handler supply a different volume
                // path or cancel the operation.
                m_OnNextVolumeDelegate(ref volume_name, volume_number, file_exists, ref cancel);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnRenameFile
        /// </summary>
        public void OnRenameFile(string archive_file_name, ref string new_name)
        {
            // Check if delegate has been set
            if (m_OnRenameFileDelegate != null) 
            {
                // The handler can assign new_name, and the caller receives the changed string
                // through the ref argument.
                m_OnRenameFileDelegate(archive_file_name, ref new_name);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnElapsedTime
        /// </summary>
        public void OnElapsedTime(float elapsedTime)
        {
            // Check if delegate has been set
            if (m_OnElapsedTimeDelegate != null) 
            {
                // The float is passed straight through; its unit is whatever the source supplies.
                m_OnElapsedTimeDelegate(elapsedTime);
                return;
            }
        }
        /// <summary>
        /// Wrapper method for IUnAceXEvents.OnExcludeFile
        /// </summary>
        public void OnExcludeFile(string archive_file_name)
        {
            // Check if delegate has been set
            if (m_OnExcludeFileDelegate != null) 
            {
                // The only argument is forwarded to the handler as received.
                m_OnExcludeFileDelegate(archive_file_name);
                return;
            }
        }

        /// <summary>
        /// Constructor
        /// </summary>
        internal IUnAceXEvents_SinkHelper()
        {
            // The cookie stays 0 until it is overwritten with the value Advise returns.
            m_dwCookie = 0;
            // Every delegate starts null, so each callback is a no-op until one field is assigned.
            // The constructor is internal, so only code in this assembly can create helpers.
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnProgressDelegate = null;
            m_OnGetPasswordDelegate = null;
            m_OnBeginDelegate = null;
            m_OnEndDelegate = null;
            m_OnErrorDelegate = null;
            m_OnFileExistsDelegate = null;
            m_OnNextVolumeDelegate = null;
            m_OnRenameFileDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnExcludeFileDelegate = null;
        }
    }
}
