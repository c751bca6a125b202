/*
 * Connects .NET event subscriptions to a COM connection point. Each add_ accessor advises a new
 * sink helper on the connection point and records the delegate and cookie in it. Each remove_
 * accessor finds the first helper holding an equal delegate, removes it from the list and
 * unadvises it by cookie. The connection point is looked up lazily from the container given to the
 * constructor, on the first add and again on any add after the last helper was removed. One helper
 * list is shared across every event kind, and all accessors lock on the instance. The connection
 * point is therefore released only when the list empties, whichever event its last helper served.
 */
using System;
using System.Collections;
namespace ZTVXSuite
{
	internal sealed partial class IZipCheckXEvents_EventProvider : ZTVXSuite.IZipCheckXEvents_Event, IDisposable
	{
		
		/// <summary>
		/// Set once by the constructor and never cleared, so Init can look up the connection point
		/// again after an earlier release.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer   m_ConnectionPointContainer;
		/// <summary>
		/// Holds sink helpers for all event kinds together; it is null before the first add and
		/// after the last remove.
		/// </summary>
		private ArrayList   m_aEventSinkHelpers;
		/// <summary>
		/// Null until Init runs and again after the last helper is removed; add_ accessors use null
		/// as the signal to call Init.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint   m_ConnectionPoint;
		
		/// <summary>
		/// Called only from add_ accessors while m_ConnectionPoint is null, inside their lock. It
		/// asks the container for the connection point and starts an empty helper list. Init also
		/// sets both fields together, and the last remove clears both together.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
			// The 16 bytes form the interface identifier passed to FindConnectionPoint; the same
			// value is used for every event kind.
			System.Guid tmpGuid = new System.Guid(new byte[] {215, 79, 134, 216, 9, 175, 224, 64, 169, 105, 63, 222, 97, 154, 70, 32});
			m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out tmp);
			m_ConnectionPoint = tmp;
			// Replacing the list here loses nothing, because Init is reached only when the
			// connection point is null, and remove_ nulls the list at that same moment.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		
		/// <summary>
		/// Each call advises a separate helper, even for a delegate already added, so adding the
		/// same handler twice yields two helpers with two cookies, and one remove detaches only one
		/// of them.
		/// </summary>
		public void add_OnActivate(ZTVXSuite.IZipCheckXEvents_OnActivateEventHandler eventSink)
		{
			// Locks on the instance, so every add_ and remove_ accessor for every event is
			// serialized against the others, and against any outside code that locks this object.
			lock (this)
			{
				// True on the first subscription and again after a remove_ accessor released the
				// connection point and reset it to null.
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				// If Advise throws, the exception leaves before the helper is added to the list,
				// so no entry exists without a cookie. The cookie returned here is the only handle
				// Unadvise accepts later.
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				// Only this delegate field is set on the helper. The remove_ accessors tell a
				// helper's event kind by checking that field for non-null.
				eventSinkHelper.m_OnActivateDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Scans the shared list in insertion order and detaches at most one helper, the first
		/// whose OnActivate delegate equals the argument. A delegate that was never added, or a
		/// list that is null, leaves everything unchanged.
		/// </summary>
		public void remove_OnActivate(ZTVXSuite.IZipCheckXEvents_OnActivateEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					// Count is read once before any removal. The 0 < count guard keeps the
					// do-while from indexing an empty list.
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							// The null test skips helpers that serve other events. Delegate Equals
							// compares target and method, so a fresh delegate built from the same
							// method and object still matches.
							if ((eventSinkHelper.m_OnActivateDelegate != null) && (eventSinkHelper.m_OnActivateDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								// Uses the cookie stored at add time; the helper has already left
								// the list by this point.
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								// Count is the size before RemoveAt. For example, with one
								// OnActivate helper and one OnBegin helper, count is 2, so
								// removing OnActivate keeps the connection point. A later removal
								// of OnBegin sees count 1 and releases it.
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								// Leaving here also avoids using the stale count and shifted
								// indexes that RemoveAt just produced.
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Same subscription steps as add_OnActivate, but the delegate goes into the OnBegin field
		/// of the new helper.
		/// </summary>
		public void add_OnBegin(ZTVXSuite.IZipCheckXEvents_OnBeginEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnBeginDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}

		/// <summary>
		/// Matches only helpers whose OnBegin field is set. A helper added for another event never
		/// matches, even if it wraps the same method.
		/// </summary>
		public void remove_OnBegin(ZTVXSuite.IZipCheckXEvents_OnBeginEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnBeginDelegate != null) && (eventSinkHelper.m_OnBeginDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnChangeArchive handler; the first call on a fresh or fully emptied
		/// provider triggers Init.
		/// </summary>
		public void add_OnChangeArchive(ZTVXSuite.IZipCheckXEvents_OnChangeArchiveEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnChangeArchiveDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes the first helper whose OnChangeArchive delegate equals the argument. Duplicates
		/// added earlier stay until removed one call at a time.
		/// </summary>
		public void remove_OnChangeArchive(ZTVXSuite.IZipCheckXEvents_OnChangeArchiveEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnChangeArchiveDelegate != null) && (eventSinkHelper.m_OnChangeArchiveDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnDeactivate handler with its own Advise call and cookie.
		/// </summary>
		public void add_OnDeactivate(ZTVXSuite.IZipCheckXEvents_OnDeactivateEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnDeactivateDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}

		
		/// <summary>
		/// Mirrors remove_OnActivate for the OnDeactivate field. Releasing the connection point
		/// here depends on the total helper count across all events, not on OnDeactivate alone.
		/// </summary>
		public void remove_OnDeactivate(ZTVXSuite.IZipCheckXEvents_OnDeactivateEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnDeactivateDelegate != null) && (eventSinkHelper.m_OnDeactivateDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnEnd handler; the helper joins the shared list after the other kinds
		/// already there.
		/// </summary>
		public void add_OnEnd(ZTVXSuite.IZipCheckXEvents_OnEndEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnEndDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Unadvises the first matching OnEnd helper. If that helper was the only entry left, the
		/// connection point is released and the next add calls Init again.
		/// </summary>
		public void remove_OnEnd(ZTVXSuite.IZipCheckXEvents_OnEndEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnEndDelegate != null) && (eventSinkHelper.m_OnEndDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnError handler through a new helper and cookie.
		/// </summary>
		public void add_OnError(ZTVXSuite.IZipCheckXEvents_OnErrorEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnErrorDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}

		/// <summary>
		/// Removes one OnError subscription. When no helper matches, the loop runs to the snapshot
		/// count and exits without change.
		/// </summary>
		public void remove_OnError(ZTVXSuite.IZipCheckXEvents_OnErrorEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnErrorDelegate != null) && (eventSinkHelper.m_OnErrorDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnGetPassword handler. As with the others, a failing Advise leaves the
		/// list unchanged.
		/// </summary>
		public void add_OnGetPassword(ZTVXSuite.IZipCheckXEvents_OnGetPasswordEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnGetPasswordDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}

		/// <summary>
		/// Detaches the first helper carrying an equal OnGetPassword delegate.
		/// </summary>
		public void remove_OnGetPassword(ZTVXSuite.IZipCheckXEvents_OnGetPasswordEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnGetPasswordDelegate != null) && (eventSinkHelper.m_OnGetPasswordDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnGetZipFirstDisk handler.
		/// </summary>
		public void add_OnGetZipFirstDisk(ZTVXSuite.IZipCheckXEvents_OnGetZipFirstDiskEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnGetZipFirstDiskDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnGetZipFirstDisk subscription, searching from the oldest entry.
		/// </summary>
		public void remove_OnGetZipFirstDisk(ZTVXSuite.IZipCheckXEvents_OnGetZipFirstDiskEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnGetZipFirstDiskDelegate != null) && (eventSinkHelper.m_OnGetZipFirstDiskDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnGetZipNextDisk handler.
		/// </summary>
		public void add_OnGetZipNextDisk(ZTVXSuite.IZipCheckXEvents_OnGetZipNextDiskEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnGetZipNextDiskDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnGetZipNextDisk subscription using the cookie saved when it was added.
		/// </summary>
		public void remove_OnGetZipNextDisk(ZTVXSuite.IZipCheckXEvents_OnGetZipNextDiskEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnGetZipNextDiskDelegate != null) && (eventSinkHelper.m_OnGetZipNextDiskDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnGetZipLastDisk handler.
		/// </summary>
		public void add_OnGetZipLastDisk(ZTVXSuite.IZipCheckXEvents_OnGetZipLastDiskEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnGetZipLastDiskDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnGetZipLastDisk subscription. If the list held only that helper (count 1),
		/// the connection point and list are both reset to null.
		/// </summary>
		public void remove_OnGetZipLastDisk(ZTVXSuite.IZipCheckXEvents_OnGetZipLastDiskEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnGetZipLastDiskDelegate != null) && (eventSinkHelper.m_OnGetZipLastDiskDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnNestedTarFile handler.
		/// </summary>
		public void add_OnNestedTarFile(ZTVXSuite.IZipCheckXEvents_OnNestedTarFileEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnNestedTarFileDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnNestedTarFile subscription; helpers for other events are stepped over by
		/// the null test.
		/// </summary>
		public void remove_OnNestedTarFile(ZTVXSuite.IZipCheckXEvents_OnNestedTarFileEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnNestedTarFileDelegate != null) && (eventSinkHelper.m_OnNestedTarFileDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnNextVolume handler.
		/// </summary>
		public void add_OnNextVolume(ZTVXSuite.IZipCheckXEvents_OnNextVolumeEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnNextVolumeDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnNextVolume subscription.
		/// </summary>
		public void remove_OnNextVolume(ZTVXSuite.IZipCheckXEvents_OnNextVolumeEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnNextVolumeDelegate != null) && (eventSinkHelper.m_OnNextVolumeDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnProgress handler; each added handler costs one Advise call on the
		/// connection point.
		/// </summary>
		public void add_OnProgress(ZTVXSuite.IZipCheckXEvents_OnProgressEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnProgressDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnProgress subscription. If the same handler was added three times, three
		/// removes are needed to detach it fully.
		/// </summary>
		public void remove_OnProgress(ZTVXSuite.IZipCheckXEvents_OnProgressEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnProgressDelegate != null) && (eventSinkHelper.m_OnProgressDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnStatus handler.
		/// </summary>
		public void add_OnStatus(ZTVXSuite.IZipCheckXEvents_OnStatusEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnStatusDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnStatus subscription.
		/// </summary>
		public void remove_OnStatus(ZTVXSuite.IZipCheckXEvents_OnStatusEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnStatusDelegate != null) && (eventSinkHelper.m_OnStatusDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnElapsedTime handler.
		/// </summary>
		public void add_OnElapsedTime(ZTVXSuite.IZipCheckXEvents_OnElapsedTimeEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnElapsedTimeDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnElapsedTime subscription.
		/// </summary>
		public void remove_OnElapsedTime(ZTVXSuite.IZipCheckXEvents_OnElapsedTimeEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnElapsedTimeDelegate != null) && (eventSinkHelper.m_OnElapsedTimeDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Subscribes an OnCorruptZipHeader handler.
		/// </summary>
		public void add_OnCorruptZipHeader(ZTVXSuite.IZipCheckXEvents_OnCorruptZipHeaderEventHandler eventSink)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IZipCheckXEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_OnCorruptZipHeaderDelegate = eventSink;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
		}
		
		/// <summary>
		/// Removes one OnCorruptZipHeader subscription, releasing the connection point when it was
		/// the last helper of any kind.
		/// </summary>
		public void remove_OnCorruptZipHeader(ZTVXSuite.IZipCheckXEvents_OnCorruptZipHeaderEventHandler eventSink)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					if (0 < count)
					{
						do 
						{
							ZTVXSuite.IZipCheckXEvents_SinkHelper eventSinkHelper = (ZTVXSuite.IZipCheckXEvents_SinkHelper) m_aEventSinkHelpers[index];
							if ((eventSinkHelper.m_OnCorruptZipHeaderDelegate != null) && (eventSinkHelper.m_OnCorruptZipHeaderDelegate.Equals(eventSink)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
								if (count == 1)
								{
									System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}
								break;
							}
							index++;
						}
						while (index < count);
					}
				}
			}
		}
		
		/// <summary>
		/// Only stores the container. No connection point is requested until the first add_ call,
		/// so building a provider with no subscribers makes no Advise calls.
		/// </summary>
		public IZipCheckXEvents_EventProvider(object container)
		{
			// The cast throws InvalidCastException at construction if the object does not
			// implement IConnectionPointContainer.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
		}
		public void Dispose()
		{
			// Runs the finalization logic directly. SuppressFinalize then stops the runtime from
			// running it a second time for this object.
			Finalize();
			System.GC.SuppressFinalize(this);
		}
	}
}
