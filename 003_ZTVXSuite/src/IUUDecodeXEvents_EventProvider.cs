/*
 * Routes COM connection-point events from the object passed to the constructor into .NET
 * delegates, using one sink helper per subscribed delegate. The constructor only keeps the
 * container. The first add_ call runs Init, which looks up the connection point for a fixed
 * interface ID and creates the helper list. Each add_ method creates a helper, registers it with
 * Advise, stores the returned cookie and the delegate in it, and appends it to the list. Each
 * remove_ method finds the first helper holding an equal delegate of its event type and calls
 * Unadvise with that helper's cookie; if it was the last helper, the method releases the
 * connection point and clears both fields, so the next add_ starts over. Every add_ and remove_
 * body runs under a lock on this instance, which guards the two fields they share.
 */
#pragma warning disable 1591

namespace ZTVXSuite {
    using System;
    using System.Runtime.InteropServices;

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    internal sealed partial class IUUDecodeXEvents_EventProvider :
    IUUDecodeXEvents_Event,
    IDisposable
    {
        /// <summary>
        /// Set by the constructor and read only by Init, which asks it for the connection point
        /// each time the connection has to be re-established.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer
                    m_ConnectionPointContainer;					/* служит для регистрации обработчиков событий у класса UUDecodeX
																*/

        private System.Collections.ArrayList
                    m_aEventSinkHelpers;						/* Список   */

        /// <summary>
        /// Null until the first add_ and again after the last remove_. Every add_ method treats
        /// that null as its signal to call Init, so this field doubles as the initialized flag.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint
                    m_ConnectionPoint;							/* соединение с классом-event провайдером UUDecodeX,
																подключаюсь через неуправляемый интерфейс IConnectionPoint
																*/

        private void Init()
        {
            // Starts as null because FindConnectionPoint fills it through an out parameter.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmpConnectionPoint = null;
            // Interface ID of the event interface whose connection point is requested. It is
            // passed by ref, as FindConnectionPoint requires, and the byte-array Guid constructor
            // needs exactly 16 bytes.
            System.Guid tmpIID = new System.Guid(new byte[] {0x50, 0x04, 0xE3, 0x92, 0x59, 0xD0, 0x70, 0x47, 0xB8, 0xFB, 0xE7, 0x14, 0xD9, 0xDB, 0x84, 0xA0});
                        
            // This ComTypes method returns void, so a failing HRESULT, such as the container not
            // offering this interface, reaches the add_ caller as an exception. In that case
            // m_ConnectionPoint stays null and the next add_ tries Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            // Assigned only after the lookup returns, so the null check in the add_ methods keeps
            // meaning "not yet connected".
            m_ConnectionPoint = tmpConnectionPoint;
            

            // Init runs only while m_ConnectionPoint is null. That is before any subscription or
            // after a remove_ has also nulled the list, so each new connection starts with a
            // fresh, empty list.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }


		
#region "AddHandler"		
		/// <summary>
		/// Subscribes one OnActivate handler. Each call gets its own helper and its own Advise
		/// cookie, even for a delegate that was already added, so adding the same handler twice
		/// produces two independent subscriptions.
		/// </summary>
		public void add_OnActivate(IUUDecodeXEvents_OnActivateEventHandler
                                   NewEvent)
        {
            // Locking on this serializes every add_ and remove_ method against the others, so
            // Init, Advise and the list update cannot interleave with a removal that is tearing
            // the connection down.
            lock (this)
            {
                // Lazy setup: the connection point is looked up on the first subscription, not in
                // the constructor, and again after the last handler has been removed.
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                // If Advise throws, the helper has not yet been added to the list, so there is
                // nothing to undo.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                // The cookie is the only handle Unadvise accepts, so it is kept with the helper
                // for the matching remove_ call.
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Only this one delegate field is set, so this helper can be found only by
                // remove_OnActivate.
                tmpSinkHelper.m_OnActivateDelegate = NewEvent;
                // The list keeps the helper reachable and is what every remove_ method searches.
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }





		
		/// <summary>
		/// Same steps as add_OnActivate, but the handler goes into the helper's OnDeactivate field,
		/// so only remove_OnDeactivate can find it.
		/// </summary>
		public void add_OnDeactivate(IUUDecodeXEvents_OnDeactivateEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                // Each Advise on the shared connection point returns a separate cookie, so helpers
                // for different events are unadvised independently.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnDeactivateDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }





		
		/// <summary>
		/// Registers an OnBegin handler through a new helper. With two OnBegin handlers added, the
		/// list holds two helpers, and the connection stays open until both are removed.
		/// </summary>
		public void add_OnBegin(IUUDecodeXEvents_OnBeginEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnBeginDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }





		
		/// <summary>
		/// The OnEnd helper is advised on the same connection point that Init found for all the
		/// other events.
		/// </summary>
		public void add_OnEnd(IUUDecodeXEvents_OnEndEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnEndDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }





		
		/// <summary>
		/// OnError handlers follow the same one-helper-per-call pattern, so each needs its own
		/// remove_OnError call.
		/// </summary>
		public void add_OnError(IUUDecodeXEvents_OnErrorEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnErrorDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }





		
		/// <summary>
		/// The OnProgress handler is stored in its own helper field, which leaves progress
		/// subscriptions separate from every other event type.
		/// </summary>
		public void add_OnProgress(IUUDecodeXEvents_OnProgressEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnProgressDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

		/// <summary>
		/// Registers an OnFileExists handler; if Init throws here, no helper is created and the
		/// lock is released by the exception.
		/// </summary>
		public void add_OnFileExists(IUUDecodeXEvents_OnFileExistsEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnFileExistsDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

		/// <summary>
		/// Registers an OnNextVolume handler using the same lazy Init and cookie bookkeeping as the
		/// other add_ methods.
		/// </summary>
		public void add_OnNextVolume(IUUDecodeXEvents_OnNextVolumeEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnNextVolumeDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

		/// <summary>
		/// Registers an OnElapsedTime handler; its helper counts toward the total that decides when
		/// the connection is released.
		/// </summary>
		public void add_OnElapsedTime(IUUDecodeXEvents_OnElapsedTimeEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null) Init();
                IUUDecodeXEvents_SinkHelper
                    tmpSinkHelper = new IUUDecodeXEvents_SinkHelper();
                int tmpCookie;
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_OnElapsedTimeDelegate = NewEvent;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

#endregion

#region "RemoveHandler"

        /// <summary>
        /// Unsubscribes the first helper whose OnActivate delegate equals NewEvent. A handler that
        /// was never added, or a call made before any add_, changes nothing.
        /// </summary>
        public void remove_OnActivate(IUUDecodeXEvents_OnActivateEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                // The list is null both before the first add_ and after the last helper was
                // removed, so either case is a quiet no-op.
                if (m_aEventSinkHelpers != null)
                {
                    // N is the count before removal, so an N of 1 means the helper about to be
                    // removed is the last one.
                    int
                        N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate.Equals compares target and method, so a newly created delegate
                        // for the same method and instance matches the stored one. The null check
                        // skips helpers whose OnActivate field is unset.
                        if (tmpSinkHelper.m_OnActivateDelegate != null && tmpSinkHelper.m_OnActivateDelegate.Equals(NewEvent))
                        {
                            // Removing by index is sound only because the loop breaks right after
                            // it: the later entries have shifted, and N no longer equals the
                            // count.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // The cookie saved by add_ tells the source which sink to drop; other
                            // helpers on the same connection point keep their subscriptions.
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // Example: with helpers for OnBegin and OnEnd, N is 2, so removing
                            // OnEnd leaves the connection open. Removing OnBegin next sees an N of
                            // 1 and tears the connection down.
                            if (N == 1)
                            {
                                // Releases this wrapper's reference to the COM connection point.
                                // The container kept from the constructor stays available for a
                                // later Init.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                // Clearing both fields returns the object to its state before any
                                // subscription, so the next add_ runs Init again.
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Stops after the first match, so a handler added twice needs a second
                            // remove_ call to drop its other helper.
                            break;
                        }
                    }
                }
            }
        }
        

        /// <summary>
        /// Only helpers with a set OnDeactivate delegate are candidates; removing the last one
        /// releases the connection exactly as in remove_OnActivate.
        /// </summary>
        public void remove_OnDeactivate(IUUDecodeXEvents_OnDeactivateEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // A handler registered for a different event never matches here, even if
                        // it wraps the same method.
                        if (tmpSinkHelper.m_OnDeactivateDelegate != null && tmpSinkHelper.m_OnDeactivateDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }




        /// <summary>
        /// Drops one OnBegin subscription. The connection is released only when no helpers of any
        /// event type remain.
        /// </summary>
        public void remove_OnBegin(IUUDecodeXEvents_OnBeginEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSinkHelper.m_OnBeginDelegate != null && tmpSinkHelper.m_OnBeginDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Without this break, the loop would keep indexing with the old N past
                            // the shortened list.
                            break;
                        }
                    }
                }
            }
        }




        /// <summary>
        /// Drops one OnEnd subscription by delegate equality, using the cookie stored by add_OnEnd.
        /// </summary>
        public void remove_OnEnd(IUUDecodeXEvents_OnEndEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSinkHelper.m_OnEndDelegate != null && tmpSinkHelper.m_OnEndDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }




        /// <summary>
        /// Drops one OnError subscription; after the last removal, a later add_OnError reconnects
        /// through Init.
        /// </summary>
        public void remove_OnError(IUUDecodeXEvents_OnErrorEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSinkHelper.m_OnErrorDelegate != null && tmpSinkHelper.m_OnErrorDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }




		/// <summary>
		/// Drops one OnProgress subscription, searching the helpers from the oldest added.
		/// </summary>
		public void remove_OnProgress(IUUDecodeXEvents_OnProgressEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSinkHelper.m_OnProgressDelegate != null && tmpSinkHelper.m_OnProgressDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Drops one OnFileExists subscription; calling it with an unregistered handler leaves all
        /// helpers in place.
        /// </summary>
        public void remove_OnFileExists(IUUDecodeXEvents_OnFileExistsEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSinkHelper.m_OnFileExistsDelegate != null && tmpSinkHelper.m_OnFileExistsDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

		/// <summary>
		/// Drops one OnNextVolume subscription and, if it was the only helper, releases the
		/// connection point.
		/// </summary>
		public void remove_OnNextVolume(IUUDecodeXEvents_OnNextVolumeEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSinkHelper.m_OnNextVolumeDelegate != null && tmpSinkHelper.m_OnNextVolumeDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

		/// <summary>
		/// Drops one OnElapsedTime subscription, following the same search, Unadvise and release
		/// steps as the other remove_ methods.
		/// </summary>
		public void remove_OnElapsedTime(IUUDecodeXEvents_OnElapsedTimeEventHandler
                                   NewEvent)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers != null)
                {
                    int N = m_aEventSinkHelpers.Count;
                    for (int i = 0;  i < N;  i++)
                    {
                        IUUDecodeXEvents_SinkHelper
                            tmpSinkHelper = (IUUDecodeXEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSinkHelper.m_OnElapsedTimeDelegate != null && tmpSinkHelper.m_OnElapsedTimeDelegate.Equals(NewEvent))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (N == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
#endregion


        /// <summary>
        /// Takes the event source object. The cast throws InvalidCastException if the object does
        /// not implement IConnectionPointContainer, and no connection is made until the first add_.
        /// </summary>
        public IUUDecodeXEvents_EventProvider(object
                    aContainer)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)
                                                            aContainer;
        }


        /// <summary>
        /// Delegates the cleanup to Finalize, then asks the garbage collector through
        /// SuppressFinalize to skip finalization of this instance.
        /// </summary>
        public void Dispose()
        {
            Finalize ();
            System.GC.SuppressFinalize (this);
        }
    }
}
