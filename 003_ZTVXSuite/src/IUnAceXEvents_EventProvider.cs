/*
 * Connects COM connection-point events to .NET delegates. On the first subscription, the wrapped
 * container is asked once for a single connection point. Each added handler then gets its own sink
 * helper, which is advised on that point and kept in a list along with its cookie. Removing a
 * handler finds the first helper that holds an equal delegate, unadvises its cookie and drops it.
 * If that was the last helper, the connection point is released and both fields are cleared, so
 * the next add starts over through Init. Every add and remove method locks on the instance, so the
 * list and the connection point only change under that one lock.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;
using System.Runtime.InteropServices.ComTypes;

namespace ZTVXSuite
{
	#pragma warning disable 108
	internal sealed partial class IUnAceXEvents_EventProvider : IUnAceXEvents_Event, IDisposable
	{
		/// <summary>
		/// Set once by the constructor and read only by Init, which asks it for the connection
		/// point. It is never cleared, so later re-initialisation can reuse it.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one sink helper per successful add call, in subscription order. It is null before
		/// the first add and after the last removal, and the remove methods treat null as having
		/// nothing to remove.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		
		/// <summary>
		/// A null value also serves as the "not initialised" flag that every add method tests
		/// before advising.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;


		/// <summary>
		/// Looks up the connection point for the event interface, stores it, and starts a fresh,
		/// empty helper list. It runs only from an add method, under the lock, when the connection
		/// point is null.
		/// </summary>
		private void Init()
		{
			IConnectionPoint tmp;
			// The sixteen bytes go to the Guid(byte[]) constructor unchanged, producing the
			// interface id that is passed by reference to FindConnectionPoint.
			Guid g = new Guid(new byte[] { 0xe1, 0x38, 0x35, 0x8d, 0xf9, 0x39, 0x1f, 0x47, 0xba, 0x53, 0x89, 0x68, 0x3d, 0x19, 0xbd, 0xbd });
			m_ConnectionPointContainer.FindConnectionPoint(
				ref g, out tmp);
			m_ConnectionPoint = tmp;
			// The list is created here rather than in the constructor, so it exists exactly while
			// a connection point is held.
			m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Every call advises a new helper, even for a handler that is already registered. Adding
		/// the same delegate twice therefore creates two subscriptions, and each needs its own
		/// remove.
		/// </summary>
		public void add_OnActivate(IUnAceXEvents_OnActivateEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				// The cookie returned here is the only key that Unadvise accepts later, so it is
				// stored on the helper straight away.
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				// Only this delegate field is set on the helper. Its other event fields stay null,
				// which is how the other remove methods skip it.
				sinkHelper.m_OnActivateDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Does nothing if no handler is subscribed or if no helper holds an equal delegate. When
		/// several helpers match, only the earliest one is removed.
		/// </summary>
		public void remove_OnActivate(IUnAceXEvents_OnActivateEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					// The count is taken before removal, so a count of 1 means the list becomes
					// empty. For example, with one handler, index 0 matches, it is removed and
					// unadvised, and the connection point is then released.
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						// Delegate equality compares the target and the method, so a newly built
						// delegate for the same method on the same object still matches. A null
						// handler never matches, because null fields are skipped.
						if (sinkHelper.m_OnActivateDelegate != null && sinkHelper.m_OnActivateDelegate.Equals(handler))
						{
							// Breaking right after RemoveAt means the shifted indices of later
							// items are never read.
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								// With two helpers the count is 2 and the connection point is
								// kept. Only removing the sole remaining helper reaches this
								// release, which lets the next add call Init again.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							// Stops after the first match, so duplicate registrations stay advised
							// until they are removed separately.
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// Follows the same add pattern as OnActivate, storing the delegate in the deactivate field
		/// so that only remove_OnDeactivate can match it.
		/// </summary>
		public void add_OnDeactivate(IUnAceXEvents_OnDeactivateEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnDeactivateDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Searches only the deactivate field. A helper created by another add method is skipped
		/// even if it holds the same delegate object.
		/// </summary>
		public void remove_OnDeactivate(IUnAceXEvents_OnDeactivateEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnDeactivateDelegate != null && sinkHelper.m_OnDeactivateDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Advises a separate helper for progress notifications, so progress handlers are counted
		/// in the same shared list as every other event.
		/// </summary>
		public void add_OnProgress(IUnAceXEvents_OnProgressEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnProgressDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Removing the last progress handler releases the connection point only if no handler for
		/// any other event remains, because the count covers all events.
		/// </summary>
		public void remove_OnProgress(IUnAceXEvents_OnProgressEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnProgressDelegate != null && sinkHelper.m_OnProgressDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Initialises lazily like the others. If this is the first subscription of any kind, Init
		/// runs here.
		/// </summary>
		public void add_OnGetPassword(IUnAceXEvents_OnGetPasswordEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnGetPasswordDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Matches on the password field alone. An unregistered handler leaves the list and the
		/// connection point untouched.
		/// </summary>
		public void remove_OnGetPassword(IUnAceXEvents_OnGetPasswordEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnGetPasswordDelegate != null && sinkHelper.m_OnGetPasswordDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Every begin handler gets its own cookie, so removing one does not disturb the others.
		/// </summary>
		public void add_OnBegin(IUnAceXEvents_OnBeginEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBeginDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Unadvise uses the cookie recorded when this helper was added.
		/// </summary>
		public void remove_OnBegin(IUnAceXEvents_OnBeginEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnBeginDelegate != null && sinkHelper.m_OnBeginDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// The end handler is stored on a fresh helper and appended to the end of the list.
		/// </summary>
		public void add_OnEnd(IUnAceXEvents_OnEndEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnEndDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Matches the first helper whose end field equals the handler, then unadvises and drops
		/// it.
		/// </summary>
		public void remove_OnEnd(IUnAceXEvents_OnEndEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnEndDelegate != null && sinkHelper.m_OnEndDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Error handlers are subscribed through the same single connection point as all other
		/// events.
		/// </summary>
		public void add_OnError(IUnAceXEvents_OnErrorEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnErrorDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Clearing both fields together keeps them consistent: a null connection point always
		/// means there is no list either.
		/// </summary>
		public void remove_OnError(IUnAceXEvents_OnErrorEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnErrorDelegate != null && sinkHelper.m_OnErrorDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// The helper is added to the list only after Advise returns, so the list holds only
		/// advised helpers.
		/// </summary>
		public void add_OnFileExists(IUnAceXEvents_OnFileExistsEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnFileExistsDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// The loop bound is fixed before removal and the loop breaks at once, so the shrinking
		/// list is never indexed past its end.
		/// </summary>
		public void remove_OnFileExists(IUnAceXEvents_OnFileExistsEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnFileExistsDelegate != null && sinkHelper.m_OnFileExistsDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Subscribes a next-volume handler through its own helper and cookie.
		/// </summary>
		public void add_OnNextVolume(IUnAceXEvents_OnNextVolumeEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnNextVolumeDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Removal is limited to helpers whose next-volume field is set.
		/// </summary>
		public void remove_OnNextVolume(IUnAceXEvents_OnNextVolumeEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnNextVolumeDelegate != null && sinkHelper.m_OnNextVolumeDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Like the other add methods, this one advises before recording the delegate.
		/// </summary>
		public void add_OnRenameFile(IUnAceXEvents_OnRenameFileEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnRenameFileDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Only the first equal rename handler is unsubscribed on each call.
		/// </summary>
		public void remove_OnRenameFile(IUnAceXEvents_OnRenameFileEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnRenameFileDelegate != null && sinkHelper.m_OnRenameFileDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Elapsed-time handlers share the lazily created connection point and the list.
		/// </summary>
		public void add_OnElapsedTime(IUnAceXEvents_OnElapsedTimeEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnElapsedTimeDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// When this removes the final helper, the connection point is released through
		/// Marshal.ReleaseComObject and then forgotten.
		/// </summary>
		public void remove_OnElapsedTime(IUnAceXEvents_OnElapsedTimeEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnElapsedTimeDelegate != null && sinkHelper.m_OnElapsedTimeDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// Exclude-file handlers follow the same one-helper-per-call rule.
		/// </summary>
		public void add_OnExcludeFile(IUnAceXEvents_OnExcludeFileEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
					Init();
				IUnAceXEvents_SinkHelper sinkHelper = new IUnAceXEvents_SinkHelper();
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnExcludeFileDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Skips helpers that were created for other events or that hold a different delegate.
		/// </summary>
		public void remove_OnExcludeFile(IUnAceXEvents_OnExcludeFileEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					
					for (int index = 0; index < count; ++index)
					{
						IUnAceXEvents_SinkHelper sinkHelper = (IUnAceXEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_OnExcludeFileDelegate != null && sinkHelper.m_OnExcludeFileDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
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
		/// The cast fails with an InvalidCastException if the object does not implement
		/// IConnectionPointContainer. No connection point is looked up until the first add.
		/// </summary>
		public IUnAceXEvents_EventProvider(Object container)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer)container;
		}

		
		/// <summary>
		/// Runs the finalisation logic directly, then tells the garbage collector not to run it
		/// again for this instance.
		/// </summary>
		public void Dispose()
		{
			Finalize();
			System.GC.SuppressFinalize(this);
		}
	}
	#pragma warning restore 108
}
