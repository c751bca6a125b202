/*
 * Connects a native COM event source to managed .NET events: each event's add and remove accessors
 * subscribe or unsubscribe one handler at a time through the source's connection point. The
 * constructor keeps the wrapped object as a connection point container. The first add calls Init
 * to look up the connection point and create the shared helper list. Every add then creates a sink
 * helper, advises it and stores its cookie, and each remove unadvises the matching helper. When
 * the last helper of any event is removed, the connection point is released and both shared fields
 * return to null, so a later add starts again with Init.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.InteropServices;

namespace ZTVXSuite{

	// Helper class that hooks native connection point events to managed delegates.
	internal sealed partial class IArc2ArcXEvents_EventProvider : IArc2ArcXEvents_Event, IDisposable
	{

		// Private Member Variables
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one sink helper per completed add, for all events together in one list. It is null
		/// until the first add and null again after the last remove, and remove uses that to return
		/// early.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Set by Init and cleared together with the helper list when the last helper is removed;
		/// every add tests it to decide whether Init must run first.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;


		// initializes member vars on first subscription
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
			// Identifies the outgoing event interface to look up, built from a fixed 16-byte
			// array.
			Guid eventsGuid = new Guid(new byte[] { 0x5b, 0xef, 0x8a, 0x1e, 0xf2, 0x40, 0x76, 0x48, 0xbf, 0x24, 0x5d, 0x4f, 0xa3, 0xda, 0xa8, 0xb5 });
			// Looks up the connection point for the event interface identified by eventsGuid. The
			// result is kept for all later Advise and Unadvise calls until the last handler is
			// removed.
			m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out tempConnectionPoint);
			// The field is assigned only after FindConnectionPoint returns; if that call throws,
			// m_ConnectionPoint stays null and the next add tries Init again.
			m_ConnectionPoint = tempConnectionPoint;
			// A new list is made on each Init, because the last remove discards the old list along
			// with the connection point.
			m_aEventSinkHelpers = new ArrayList();
		}


		/// <summary>
		/// OnError shows the pattern every event below repeats, differing only in which delegate
		/// field of the helper is set and compared.
		/// </summary>
		public event IArc2ArcXEvents_OnErrorEventHandler OnError 
		{
			add 
			{ 
				// Locking on the provider instance gives one lock shared by every event's add and
				// remove, so Init, Advise, Unadvise and list changes for different events cannot
				// overlap.
				lock (this)
				{
					// Lazy setup: no connection point is looked up until a handler is added, and
					// again after all handlers have been removed.
					if (m_ConnectionPoint == null)
						Init();

					// A separate sink object is made for every handler, even when the same
					// delegate is added twice, so each subscription gets its own native connection
					// and cookie.
					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					// Advise hands the sink to the native source and returns the cookie that names
					// this connection; Unadvise needs exactly that cookie later. If Advise throws,
					// the helper is never added to the list.
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					// Only this one delegate field is set by this code, and that field is what
					// ties the helper to OnError.
					helper.m_OnErrorDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					// Removing a handler while nothing is subscribed does nothing.
					if (m_aEventSinkHelpers == null) 
						return;

					// count is read once before the loop; it stays correct because the loop stops
					// right after the single RemoveAt.
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						// The null check skips helpers that belong to other events in the shared
						// list. Delegate.Equals matches on target and method, so an equal delegate
						// built separately from the same method and object still finds the helper.
						if (null != helper.m_OnErrorDelegate && 
							helper.m_OnErrorDelegate.Equals(value))
						{
							// Only the first matching helper is removed; if the same handler was
							// added twice, one remove leaves the other connection open.
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

							// count is the size before removal, so 1 means the list is now empty.
							// With one OnError and one OnProgress helper, count is 2 and the
							// connection point is kept.
							if (count == 1)
							{
								// Drops the runtime's reference to the connection point; the next
								// add gets a fresh one through Init.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}

							// Stops after the first match; a delegate that is not found leaves the
							// list and all connections unchanged.
							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Same add and remove steps as OnError, keyed on m_OnExtractActivateDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnExtractActivateEventHandler OnExtractActivate 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					// Setting this field is what lets the remove loop tell this event's helpers
					// apart from those of other events.
					helper.m_OnExtractActivateDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnExtractActivateDelegate && 
							helper.m_OnExtractActivateDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

							// Because the list is shared, this removal releases the connection
							// point only if no handler of any other event remains.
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
		/// Adding the same handler twice advises two sinks, so two removes are needed to drop both.
		/// </summary>
		public event IArc2ArcXEvents_OnExtractDeactivateEventHandler OnExtractDeactivate 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					// The cookie is stored in the helper before the helper is listed, so remove
					// always has it for Unadvise.
					helper.m_dwCookie = cookie;
					helper.m_OnExtractDeactivateDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnExtractDeactivateDelegate && 
							helper.m_OnExtractDeactivateDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// A first add here may trigger Init even if other events were subscribed earlier and have
		/// all since been removed.
		/// </summary>
		public event IArc2ArcXEvents_OnExtractBeginEventHandler OnExtractBegin 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnExtractBeginDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					// A null list means Init never ran or the last helper was removed, so no
					// Unadvise is attempted.
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnExtractBeginDelegate && 
							helper.m_OnExtractBeginDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Each add opens one native connection; remove closes that connection by its cookie.
		/// </summary>
		public event IArc2ArcXEvents_OnExtractEndEventHandler OnExtractEnd 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnExtractEndDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnExtractEndDelegate && 
							helper.m_OnExtractEndDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							// Unadvise runs after the helper has left the list.
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnCompressActivateDelegate; handlers of other events in the
		/// list are never touched by this remove.
		/// </summary>
		public event IArc2ArcXEvents_OnCompressActivateEventHandler OnCompressActivate 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnCompressActivateDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnCompressActivateDelegate && 
							helper.m_OnCompressActivateDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

							// Example: if this helper was the only one in the list, count is 1 and
							// the connection point is released here.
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
		/// Same pattern, keyed on m_OnCompressDeactivateDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnCompressDeactivateEventHandler OnCompressDeactivate 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnCompressDeactivateDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					// Read before RemoveAt; the value is not used again after the break.
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnCompressDeactivateDelegate && 
							helper.m_OnCompressDeactivateDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnCompressBeginDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnCompressBeginEventHandler OnCompressBegin 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					// Runs under the shared lock, so Init has finished and m_ConnectionPoint is
					// set before this call.
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnCompressBeginDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnCompressBeginDelegate && 
							helper.m_OnCompressBeginDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnCompressEndDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnCompressEndEventHandler OnCompressEnd 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnCompressEndDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnCompressEndDelegate && 
							helper.m_OnCompressEndDelegate.Equals(value))
						{
							// The index i is valid here because the list has not changed since
							// count was read.
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnIntegrityActivateDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnIntegrityActivateEventHandler OnIntegrityActivate 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnIntegrityActivateDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnIntegrityActivateDelegate && 
							helper.m_OnIntegrityActivateDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnIntegrityDeactivateDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnIntegrityDeactivateEventHandler OnIntegrityDeactivate 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnIntegrityDeactivateDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnIntegrityDeactivateDelegate && 
							helper.m_OnIntegrityDeactivateDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

							// With more helpers left in the list, the connection point and list
							// stay in place for the remaining subscribers.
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
		/// Same pattern, keyed on m_OnIntegrityBeginDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnIntegrityBeginEventHandler OnIntegrityBegin 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnIntegrityBeginDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnIntegrityBeginDelegate && 
							helper.m_OnIntegrityBeginDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnIntegrityEndDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnIntegrityEndEventHandler OnIntegrityEnd 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnIntegrityEndDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnIntegrityEndDelegate && 
							helper.m_OnIntegrityEndDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnIntegrityStatusDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnIntegrityStatusEventHandler OnIntegrityStatus 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnIntegrityStatusDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnIntegrityStatusDelegate && 
							helper.m_OnIntegrityStatusDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnNestedTarFileDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnNestedTarFileEventHandler OnNestedTarFile 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnNestedTarFileDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnNestedTarFileDelegate && 
							helper.m_OnNestedTarFileDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnFileExistsDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnFileExistsEventHandler OnFileExists 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnFileExistsDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnFileExistsDelegate && 
							helper.m_OnFileExistsDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnProgressDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnProgressEventHandler OnProgress 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnProgressDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnProgressDelegate && 
							helper.m_OnProgressDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnGetPasswordDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnGetPasswordEventHandler OnGetPassword 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnGetPasswordDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnGetPasswordDelegate && 
							helper.m_OnGetPasswordDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnNextVolumeDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnNextVolumeEventHandler OnNextVolume 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnNextVolumeDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnNextVolumeDelegate && 
							helper.m_OnNextVolumeDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnRemoveTempfileDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnRemoveTempfileEventHandler OnRemoveTempfile 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnRemoveTempfileDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnRemoveTempfileDelegate && 
							helper.m_OnRemoveTempfileDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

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
		/// Same pattern, keyed on m_OnElapsedTimeDelegate.
		/// </summary>
		public event IArc2ArcXEvents_OnElapsedTimeEventHandler OnElapsedTime 
		{
			add 
			{ 
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					IArc2ArcXEvents_SinkHelper helper = new IArc2ArcXEvents_SinkHelper();
					
					int cookie;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_OnElapsedTimeDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove			
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null) 
						return;

					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i ++)
					{
						IArc2ArcXEvents_SinkHelper helper = (IArc2ArcXEvents_SinkHelper)m_aEventSinkHelpers[i];

						if (null != helper.m_OnElapsedTimeDelegate && 
							helper.m_OnElapsedTimeDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(helper.m_dwCookie);

							if (count == 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								// Clearing the list as well as the connection point makes a later
								// remove return early and a later add run Init again.
								m_aEventSinkHelpers = null;
							}

							break;
						}
					}
				}
			}
		}
		/// <summary>
		/// Performs no COM calls itself; the connection point is looked up only when the first
		/// handler is added.
		/// </summary>
		public IArc2ArcXEvents_EventProvider(Object TypedObjectToWrap)
		{
			// The cast requires the wrapped object to implement IConnectionPointContainer; for a
			// COM object this queries for the interface and throws InvalidCastException if it is
			// not supported. A null argument is stored as null and fails only when the first add
			// calls Init.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)
				TypedObjectToWrap;
		}

		// Explicit Dispose
		public void Dispose()
		{
			// Looks up a non-public instance method named Finalize by reflection and invokes it on
			// this object, so finalization code runs now instead of when the garbage collector
			// gets to it.
			GetType().GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
			// Finalization has just run directly, so the collector is told not to run it again for
			// this object.
			System.GC.SuppressFinalize(this);
		}
	}
}
