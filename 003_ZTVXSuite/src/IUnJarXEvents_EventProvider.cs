/*
 * Connects .NET event subscriptions to a COM connection point for the IUnJarXEvents source
 * interface. The constructor keeps the COM object's connection point container, and the first add_
 * accessor calls Init to look up the connection point and create the helper list. Each add_
 * accessor creates a new sink helper, advises it on the connection point, stores the returned
 * cookie and the handler in it, and appends it to one list shared by all event kinds. Each remove_
 * accessor finds the first helper holding an equal delegate for its event and unadvises it by
 * cookie; if that helper was the last one in the list, it also releases the connection point so
 * the next add_ starts over with Init. All accessors lock on the instance, so subscription changes
 * from different threads run one at a time.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
using System.Threading;

namespace ZTVXSuite
{
	internal sealed partial class IUnJarXEvents_EventProvider : IUnJarXEvents_Event, IDisposable
	{
		/// <summary>
		/// The COM object passed to the constructor, cast once; Init queries it for the connection
		/// point again every time the helper list has been torn down.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// One sink helper per subscribed handler, across every event kind. It is null before the
		/// first add_ and again after the last remove_, and the remove_ accessors treat null as
		/// "nothing is subscribed".
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// The connection point that every sink is advised on. Init sets it, and the remove_ that
		/// takes out the last helper releases and clears it; add_ uses null here as the signal to
		/// run Init.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Looks up the connection point for the source interface whose IID is built below, then
		/// starts a fresh, empty helper list. It is called only from add_ accessors while the lock
		/// is held. If FindConnectionPoint throws, the exception leaves the calling add_ and
		/// m_ConnectionPoint stays null, so the next add_ tries again.
		/// </summary>
		private void Init()
		{
			IConnectionPoint result = null;
			// The Guid(byte[]) constructor requires exactly 16 bytes. This IID must be one the
			// container exposes as a connection point, or FindConnectionPoint fails.
			Guid gUID = new Guid(new byte[]
			{
				160,
				6,
				204,
				242,
				192,
				39,
				203,
				66,
				179,
				76,
				234,
				26,
				105,
				210,
				49,
				245
			});
			// The result goes to a local first and reaches the field only after the call returns,
			// so a throwing lookup leaves m_ConnectionPoint null.
			this.m_ConnectionPointContainer.FindConnectionPoint(ref gUID, out result);
			this.m_ConnectionPoint = result;
			// A new list is created on every Init. Init runs only while m_ConnectionPoint is null,
			// and in the shown paths no advised helper is held in the list at that point, so no
			// live helper is dropped.
			this.m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Subscribes one OnActivate handler. Adding the same delegate twice creates two helpers
		/// and two advises, so it must also be removed twice.
		/// </summary>
		public void add_OnActivate(IUnJarXEvents_OnActivateEventHandler handler)
		{
			// Every accessor here takes the same lock on this, so the lazy Init, the Advise call
			// and the list update cannot interleave with another subscription change.
			Monitor.Enter(this);
			try
			{
				// This is the lazy setup: it runs on the first subscription, and again after the
				// last subscription was removed and the connection point released.
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				// Each handler gets its own sink object and its own advise connection rather than
				// sharing one sink among handlers.
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				// Advise hands the sink to the COM source and returns the cookie that remove_
				// later passes to Unadvise. If Advise throws, the helper is never added to the
				// list.
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				// The sink is already advised when its cookie and delegate fields are filled in;
				// both are set before the lock is released.
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnActivateDelegate = handler;
				// The helper goes into the single shared list whatever event it serves. The
				// remove_ accessors depend on list order only to pick the earliest match.
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes at most one subscription: the first helper whose OnActivate delegate equals
		/// handler. Calling it with a handler that was never added, or when nothing is subscribed,
		/// changes nothing.
		/// </summary>
		public void remove_OnActivate(IUnJarXEvents_OnActivateEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				// Null here means no add_ has succeeded since construction or since the last
				// teardown, so the method returns without touching m_ConnectionPoint.
				if (this.m_aEventSinkHelpers != null)
				{
					// count is read before RemoveAt, so it includes the helper about to be
					// removed. The loop breaks right after a removal, so the outdated bound is
					// never used as an index.
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						// Helpers created by other add_ accessors leave this slot null and are
						// skipped. Delegate Equals compares target and method, so a newly built
						// delegate for the same method and instance still matches.
						if (iUnJarXEvents_SinkHelper.m_OnActivateDelegate != null && iUnJarXEvents_SinkHelper.m_OnActivateDelegate.Equals(handler))
						{
							// The helper leaves the list before Unadvise is called, so if Unadvise
							// throws, it is already gone from the list.
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							// count <= 1 means the list held only this helper, counting every
							// event kind. For example, with one OnActivate and one OnEnd handler,
							// removing OnActivate sees count 2 and keeps the connection point, and
							// removing OnEnd afterwards sees count 1 and tears it down.
							if (count <= 1)
							{
								// Releases this wrapper's reference to the connection point. Both
								// fields are then nulled together, which puts the object back in
								// its pre-Init state so the next add_ runs Init.
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Follows the same path as the other add_ accessors but fills only the helper's OnBegin
		/// slot; every helper created here has exactly one delegate slot set.
		/// </summary>
		public void add_OnBegin(IUnJarXEvents_OnBeginEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				// The cookie comes back through an out parameter and identifies this advise
				// connection alone.
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnBeginDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Matches only on the OnBegin slot, so it never removes a helper that another add_
		/// accessor created, even if the handler targets the same method.
		/// </summary>
		public void remove_OnBegin(IUnJarXEvents_OnBeginEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnBeginDelegate != null && iUnJarXEvents_SinkHelper.m_OnBeginDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							// The teardown test counts every helper in the list, not just OnBegin
							// ones, so the connection point stays up while any other event still
							// has a subscriber.
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Repeated calls are not merged. For example, three add_OnDeactivate calls with one
		/// handler produce three helpers and three advises, each with its own cookie.
		/// </summary>
		public void add_OnDeactivate(IUnJarXEvents_OnDeactivateEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnDeactivateDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// In the three-helper example, each call removes only the earliest matching helper still
		/// in the list, so three calls are needed before no OnDeactivate helper for that handler
		/// remains.
		/// </summary>
		public void remove_OnDeactivate(IUnJarXEvents_OnDeactivateEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnDeactivateDelegate != null && iUnJarXEvents_SinkHelper.m_OnDeactivateDelegate.Equals(handler))
						{
							// RemoveAt shifts the later helpers down by one; this does not affect
							// the scan because the loop ends at the break below.
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// If Init throws, the finally block still releases the lock and no helper is created.
		/// </summary>
		public void add_OnEnd(IUnJarXEvents_OnEndEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnEndDelegate = handler;
				// The helper is added only after Advise has returned, so every entry in the list
				// holds a cookie from a completed advise.
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Passing null as handler matches nothing, because a non-null delegate never equals null,
		/// so the call returns without changes.
		/// </summary>
		public void remove_OnEnd(IUnJarXEvents_OnEndEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnEndDelegate != null && iUnJarXEvents_SinkHelper.m_OnEndDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// A null handler still creates and advises a helper, but its slot stays null, and no
		/// remove_ accessor matches a null slot, so that helper stays in the list.
		/// </summary>
		public void add_OnError(IUnJarXEvents_OnErrorEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnErrorDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// The scan is linear over all helpers of every event kind, so removal time grows with the
		/// total number of subscriptions.
		/// </summary>
		public void remove_OnError(IUnJarXEvents_OnErrorEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnErrorDelegate != null && iUnJarXEvents_SinkHelper.m_OnErrorDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							// Because the removed helper is counted, an emptied list always
							// triggers the release here; no code path leaves an empty list with a
							// live connection point after a remove_.
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnGetPassword handler; registration works the same as for every other
		/// event kind, with the handler kept in its own slot.
		/// </summary>
		public void add_OnGetPassword(IUnJarXEvents_OnGetPasswordEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnGetPasswordDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// After the final removal m_aEventSinkHelpers is null, so an identical second call returns
		/// at the null check without using the released connection point.
		/// </summary>
		public void remove_OnGetPassword(IUnJarXEvents_OnGetPasswordEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnGetPasswordDelegate != null && iUnJarXEvents_SinkHelper.m_OnGetPasswordDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							// The cookie stored by the matching add_ is the only link between this
							// helper and its advise connection on the COM side.
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnNextVolume handler through a new helper and a new advise connection.
		/// </summary>
		public void add_OnNextVolume(IUnJarXEvents_OnNextVolumeEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnNextVolumeDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes the earliest helper holding an equal OnNextVolume delegate, and tears down the
		/// connection point only if that helper was the last one of any kind.
		/// </summary>
		public void remove_OnNextVolume(IUnJarXEvents_OnNextVolumeEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnNextVolumeDelegate != null && iUnJarXEvents_SinkHelper.m_OnNextVolumeDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnGetZipFirstDisk handler. Like every add_, it first runs Init if the
		/// connection point is currently null.
		/// </summary>
		public void add_OnGetZipFirstDisk(IUnJarXEvents_OnGetZipFirstDiskEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnGetZipFirstDiskDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Only the OnGetZipFirstDisk slot is compared, so helpers for the next-disk and last-disk
		/// events are left alone.
		/// </summary>
		public void remove_OnGetZipFirstDisk(IUnJarXEvents_OnGetZipFirstDiskEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnGetZipFirstDiskDelegate != null && iUnJarXEvents_SinkHelper.m_OnGetZipFirstDiskDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnGetZipNextDisk handler and keeps the returned cookie in its helper for a
		/// later Unadvise.
		/// </summary>
		public void add_OnGetZipNextDisk(IUnJarXEvents_OnGetZipNextDiskEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnGetZipNextDiskDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes the first matching OnGetZipNextDisk subscription; any further helpers holding an
		/// equal delegate stay advised.
		/// </summary>
		public void remove_OnGetZipNextDisk(IUnJarXEvents_OnGetZipNextDiskEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnGetZipNextDiskDelegate != null && iUnJarXEvents_SinkHelper.m_OnGetZipNextDiskDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnGetZipLastDisk handler under the shared instance lock.
		/// </summary>
		public void add_OnGetZipLastDisk(IUnJarXEvents_OnGetZipLastDiskEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnGetZipLastDiskDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnGetZipLastDisk subscription, releasing the connection point when the list
		/// held only that helper.
		/// </summary>
		public void remove_OnGetZipLastDisk(IUnJarXEvents_OnGetZipLastDiskEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnGetZipLastDiskDelegate != null && iUnJarXEvents_SinkHelper.m_OnGetZipLastDiskDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnFileExists handler; the helper counts toward the shared total that
		/// decides teardown.
		/// </summary>
		public void add_OnFileExists(IUnJarXEvents_OnFileExistsEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnFileExistsDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnFileExists subscription; when nothing matches, the loop runs to count and
		/// exits with no side effects.
		/// </summary>
		public void remove_OnFileExists(IUnJarXEvents_OnFileExistsEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnFileExistsDelegate != null && iUnJarXEvents_SinkHelper.m_OnFileExistsDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnProgress handler. Each subscription costs one Advise call on the COM
		/// side, even when the same handler is added repeatedly.
		/// </summary>
		public void add_OnProgress(IUnJarXEvents_OnProgressEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnProgressDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnProgress subscription, Unadvising exactly the cookie that its own add_
		/// stored.
		/// </summary>
		public void remove_OnProgress(IUnJarXEvents_OnProgressEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnProgressDelegate != null && iUnJarXEvents_SinkHelper.m_OnProgressDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnRenameFile handler through its own helper and advise connection.
		/// </summary>
		public void add_OnRenameFile(IUnJarXEvents_OnRenameFileEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnRenameFileDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnRenameFile subscription by delegate equality on its slot only.
		/// </summary>
		public void remove_OnRenameFile(IUnJarXEvents_OnRenameFileEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnRenameFileDelegate != null && iUnJarXEvents_SinkHelper.m_OnRenameFileDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnElapsedTime handler under the same lock that guards every other
		/// accessor.
		/// </summary>
		public void add_OnElapsedTime(IUnJarXEvents_OnElapsedTimeEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnElapsedTimeDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnElapsedTime subscription; when the list held only that helper, both fields
		/// return to null.
		/// </summary>
		public void remove_OnElapsedTime(IUnJarXEvents_OnElapsedTimeEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnElapsedTimeDelegate != null && iUnJarXEvents_SinkHelper.m_OnElapsedTimeDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnCorruptZipHeader handler; the helper sits in the list alongside helpers
		/// for all other events.
		/// </summary>
		public void add_OnCorruptZipHeader(IUnJarXEvents_OnCorruptZipHeaderEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnCorruptZipHeaderDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnCorruptZipHeader subscription and unadvises its cookie.
		/// </summary>
		public void remove_OnCorruptZipHeader(IUnJarXEvents_OnCorruptZipHeaderEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnCorruptZipHeaderDelegate != null && iUnJarXEvents_SinkHelper.m_OnCorruptZipHeaderDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnExcludeFile handler. The pattern is the same as every other add_: lazy
		/// Init, a new helper, Advise, store the cookie and delegate, then append.
		/// </summary>
		public void add_OnExcludeFile(IUnJarXEvents_OnExcludeFileEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_ConnectionPoint == null)
				{
					this.Init();
				}
				IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = new IUnJarXEvents_SinkHelper();
				int cookie;
				this.m_ConnectionPoint.Advise(iUnJarXEvents_SinkHelper, out cookie);
				iUnJarXEvents_SinkHelper.m_dwCookie = cookie;
				iUnJarXEvents_SinkHelper.m_OnExcludeFileDelegate = handler;
				this.m_aEventSinkHelpers.Add(iUnJarXEvents_SinkHelper);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnExcludeFile subscription; this accessor also applies the shared teardown
		/// rule for the last remaining helper.
		/// </summary>
		public void remove_OnExcludeFile(IUnJarXEvents_OnExcludeFileEventHandler handler)
		{
			Monitor.Enter(this);
			try
			{
				if (this.m_aEventSinkHelpers != null)
				{
					int count = this.m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						IUnJarXEvents_SinkHelper iUnJarXEvents_SinkHelper = (IUnJarXEvents_SinkHelper)this.m_aEventSinkHelpers[i];
						if (iUnJarXEvents_SinkHelper.m_OnExcludeFileDelegate != null && iUnJarXEvents_SinkHelper.m_OnExcludeFileDelegate.Equals(handler))
						{
							this.m_aEventSinkHelpers.RemoveAt(i);
							this.m_ConnectionPoint.Unadvise(iUnJarXEvents_SinkHelper.m_dwCookie);
							if (count <= 1)
							{
								Marshal.ReleaseComObject(this.m_ConnectionPoint);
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
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// The cast throws InvalidCastException if container does not implement
		/// IConnectionPointContainer. No connection point is looked up until the first add_.
		/// </summary>
		public IUnJarXEvents_EventProvider(object container)
		{
			this.m_ConnectionPointContainer = (IConnectionPointContainer)container;
		}

		/// <summary>
		/// Runs the finalization cleanup at once, then GC.SuppressFinalize stops the garbage
		/// collector from running the finalizer again for this instance.
		/// </summary>
		public void Dispose()
		{
			this.Finalize();
			GC.SuppressFinalize(this);
		}
	}
}
