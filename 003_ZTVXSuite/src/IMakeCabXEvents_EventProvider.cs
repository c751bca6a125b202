/*
 * Bridges .NET delegate subscriptions to a COM object's connection-point event source. Each add_
 * method advises one new sink helper that carries the handler, and each remove_ method finds and
 * unadvises the first helper holding an equal handler. The constructor only stores the COM object;
 * Init finds the connection point and creates the helper list lazily on the first add. Once the
 * last helper is removed, both are dropped, so a later add runs Init again. All add and remove
 * methods share the connection point and helper list and serialize on a monitor held on this
 * instance.
 */
namespace ZTVXSuite {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Reflection;
    
    
    internal sealed partial class IMakeCabXEvents_EventProvider : IMakeCabXEvents_Event, IDisposable {
	
	/// <summary>
	/// Set once by the constructor and read by Init each time the connection point has to be looked
	/// up again.
	/// </summary>
	private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
	/// <summary>
	/// One sink helper per successful add, across all event kinds, in subscription order. It is
	/// null before the first add and again after the last helper is removed, which is why the
	/// remove methods test it before looping.
	/// </summary>
	private System.Collections.ArrayList m_aEventSinkHelpers;
	/// <summary>
	/// Null until the first add and after the last remove. The add methods use null here as the cue
	/// to call Init, so this field and the helper list are set and cleared together.
	/// </summary>
	private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
	/// <summary>
	/// Looks up the connection point for one fixed interface ID on the stored container and starts
	/// a fresh, empty helper list. Callers hold the monitor on this instance, so two first
	/// subscriptions cannot both run it at once.
	/// </summary>
	private void Init()
	{
		System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
		// The sixteen bytes form the interface ID that is passed to FindConnectionPoint.
		Guid iid = new Guid(new byte[] { 
                            0xab,
                            0x42,
                            0xeb,
                            0xd2,
                            0x1f,
                            0x94,
                            0xe0,
                            0x48,
                            0x81,
                            0xe0,
                            0x33,
                            0x54,
                            0xfb,
                            0x17,
                            99,
                            0xc5 });
		// The container returns the matching connection point through the out parameter; the Guid
		// is passed by ref because the interop signature declares it that way.
		this.m_ConnectionPointContainer.FindConnectionPoint( ref iid, out tempConnectionPoint );
		// The temporary is needed because an out argument cannot be a field reached through this
		// in the call above.
		this.m_ConnectionPoint = tempConnectionPoint;
		// Replaces any earlier list, which after a final remove is already null.
		this.m_aEventSinkHelpers = new System.Collections.ArrayList();

	}

	/// <summary>
	/// Subscribes a handler by advising a brand-new sink helper, so adding the same delegate twice
	/// yields two helpers and two cookies, and the COM source calls back to each of them.
	/// </summary>
	public void add_OnActivate( IMakeCabXEvents_OnActivateEventHandler handler )
	{
		// Every add and remove method locks the same object, so changes to the list and the
		// connection point never interleave.
		System.Threading.Monitor.Enter( this );
		try
		{
			// Covers both the first subscription ever and the first one after the last handler was
			// removed, since both states leave the connection point null.
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			// Each subscription gets its own helper with only one delegate field set; the other
			// event fields on it stay null, and the remove methods rely on that when they skip
			// helpers.
			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			// If Advise throws, the helper is never added to the list, and the finally block still
			// releases the lock.
			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			// Stored only after Advise succeeds, so the helper in the list always has both a
			// cookie and a handler.
			sinkHelper.m_OnActivateDelegate = handler;
			// The list keeps the helper reachable and lets remove find its cookie later for
			// Unadvise.
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Removes at most one subscription, the first one whose OnActivate delegate equals the
	/// argument; a handler that was never added leaves everything unchanged.
	/// </summary>
	public void remove_OnActivate( IMakeCabXEvents_OnActivateEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			// Null means nothing is subscribed, either before any add or after the last remove, so
			// the call does nothing.
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				// Count is read once before the loop. The loop breaks right after RemoveAt, so the
				// shrinking list is never indexed with a stale bound.
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					// Delegate.Equals compares target and method, so an equivalent delegate
					// instance created separately still matches. Helpers made for other events
					// have null here and are skipped.
					if (sinkHelper.m_OnActivateDelegate != null && sinkHelper.m_OnActivateDelegate.Equals( handler ))
					{
						// The helper is removed by position, which is why the index found in this
						// pass is used at once.
						this.m_aEventSinkHelpers.RemoveAt( index );
						// The cookie saved at Advise time tells the connection point which sink to
						// stop calling.
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						// Uses the count taken before removal. For example, with three helpers for
						// mixed events, removing one leaves the connection point in place; with
						// exactly one, the list is now empty, the COM reference is released and
						// both fields become null, so the next add calls Init.
						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
							this.m_ConnectionPoint = null;
							this.m_aEventSinkHelpers = null;
						}

						// Stops after the first match, so one remove undoes exactly one add even
						// if the same delegate was added several times.
						break;
					}
				}
			}
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Same path as the other add methods, with the delegate stored in the helper's OnBegin slot,
	/// so only OnBegin callbacks reach it.
	/// </summary>
	public void add_OnBegin( IMakeCabXEvents_OnBeginEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnBeginDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Scans every helper but matches only those whose OnBegin slot is set. A handler registered
	/// for another event is not removed here, even if it is the same method.
	/// </summary>
	public void remove_OnBegin( IMakeCabXEvents_OnBeginEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnBeginDelegate != null && sinkHelper.m_OnBeginDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						// True only when this was the single helper left, of any event kind; the
						// release then happens before the fields are cleared.
						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// A new advise per call, with the handler placed in the OnDeactivate slot; the shared list
	/// holds it next to helpers for every other event.
	/// </summary>
	public void add_OnDeactivate( IMakeCabXEvents_OnDeactivateEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnDeactivateDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Unsubscribes the first OnDeactivate helper whose delegate is equal, unadvising its own
	/// cookie.
	/// </summary>
	public void remove_OnDeactivate( IMakeCabXEvents_OnDeactivateEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnDeactivateDelegate != null && sinkHelper.m_OnDeactivateDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Registers an OnDeleteFile handler. If the connection point was released earlier, Init first
	/// fetches it again from the stored container.
	/// </summary>
	public void add_OnDeleteFile( IMakeCabXEvents_OnDeleteFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnDeleteFileDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Uses the same find, remove, unadvise and release steps as every remove method, keyed on the
	/// OnDeleteFile slot.
	/// </summary>
	public void remove_OnDeleteFile( IMakeCabXEvents_OnDeleteFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnDeleteFileDelegate != null && sinkHelper.m_OnDeleteFileDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Adds an OnRecurseDir subscriber; the cookie from Advise is kept on the helper for the
	/// matching remove.
	/// </summary>
	public void add_OnRecurseDir( IMakeCabXEvents_OnRecurseDirEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnRecurseDirDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Matches on the OnRecurseDir slot only; if no helper matches, the loop ends without changes.
	/// </summary>
	public void remove_OnRecurseDir( IMakeCabXEvents_OnRecurseDirEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnRecurseDirDelegate != null && sinkHelper.m_OnRecurseDirDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Subscribes to OnEnd through its own helper and cookie, independent of any other
	/// subscriptions.
	/// </summary>
	public void add_OnEnd( IMakeCabXEvents_OnEndEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnEndDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Drops one OnEnd subscription. If it was the last helper of any kind, the connection point is
	/// released.
	/// </summary>
	public void remove_OnEnd( IMakeCabXEvents_OnEndEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnEndDelegate != null && sinkHelper.m_OnEndDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Advises a helper that carries only an OnError handler.
	/// </summary>
	public void add_OnError( IMakeCabXEvents_OnErrorEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnErrorDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Removes the first helper whose OnError delegate is equal to the argument.
	/// </summary>
	public void remove_OnError( IMakeCabXEvents_OnErrorEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnErrorDelegate != null && sinkHelper.m_OnErrorDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Adds an OnNonWriteableArchive subscriber under the same lock and lazy setup as every add.
	/// </summary>
	public void add_OnNonWriteableArchive( IMakeCabXEvents_OnNonWriteableArchiveEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnNonWriteableArchiveDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Unadvises the first matching OnNonWriteableArchive helper; other helpers keep their cookies
	/// and positions in order.
	/// </summary>
	public void remove_OnNonWriteableArchive( IMakeCabXEvents_OnNonWriteableArchiveEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnNonWriteableArchiveDelegate != null && sinkHelper.m_OnNonWriteableArchiveDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Adds an OnProgress subscriber. Each call adds another sink to the connection point, so N
	/// adds mean N separate callbacks per event.
	/// </summary>
	public void add_OnProgress( IMakeCabXEvents_OnProgressEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnProgressDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Removes one OnProgress subscription; calling it N times undoes N adds of the same delegate.
	/// </summary>
	public void remove_OnProgress( IMakeCabXEvents_OnProgressEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnProgressDelegate != null && sinkHelper.m_OnProgressDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Registers an OnRead handler through a dedicated helper.
	/// </summary>
	public void add_OnRead( IMakeCabXEvents_OnReadEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnReadDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Finds the OnRead helper by delegate equality and unadvises its cookie.
	/// </summary>
	public void remove_OnRead( IMakeCabXEvents_OnReadEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnReadDelegate != null && sinkHelper.m_OnReadDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Registers an OnRenameFile handler, calling Init when no connection point is held.
	/// </summary>
	public void add_OnRenameFile( IMakeCabXEvents_OnRenameFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnRenameFileDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Removes the first helper with an equal OnRenameFile delegate.
	/// </summary>
	public void remove_OnRenameFile( IMakeCabXEvents_OnRenameFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnRenameFileDelegate != null && sinkHelper.m_OnRenameFileDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Subscribes to OnElapsedTime with a fresh helper and cookie.
	/// </summary>
	public void add_OnElapsedTime( IMakeCabXEvents_OnElapsedTimeEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnElapsedTimeDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Removes one OnElapsedTime subscription and releases the connection point if it was the only
	/// helper left.
	/// </summary>
	public void remove_OnElapsedTime( IMakeCabXEvents_OnElapsedTimeEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnElapsedTimeDelegate != null && sinkHelper.m_OnElapsedTimeDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Subscribes an OnReplaceFile handler.
	/// </summary>
	public void add_OnReplaceFile( IMakeCabXEvents_OnReplaceFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnReplaceFileDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Matches on the OnReplaceFile slot; helpers for other events are passed over.
	/// </summary>
	public void remove_OnReplaceFile( IMakeCabXEvents_OnReplaceFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnReplaceFileDelegate != null && sinkHelper.m_OnReplaceFileDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Adds an OnFileScanStatus subscriber.
	/// </summary>
	public void add_OnFileScanStatus( IMakeCabXEvents_OnFileScanStatusEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnFileScanStatusDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Removes the first OnFileScanStatus helper with an equal delegate.
	/// </summary>
	public void remove_OnFileScanStatus( IMakeCabXEvents_OnFileScanStatusEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnFileScanStatusDelegate != null && sinkHelper.m_OnFileScanStatusDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Subscribes an OnGetNextCabinet handler through its own advise.
	/// </summary>
	public void add_OnGetNextCabinet( IMakeCabXEvents_OnGetNextCabinetEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnGetNextCabinetDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Unsubscribes one OnGetNextCabinet handler.
	/// </summary>
	public void remove_OnGetNextCabinet( IMakeCabXEvents_OnGetNextCabinetEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnGetNextCabinetDelegate != null && sinkHelper.m_OnGetNextCabinetDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Subscribes an OnExcludeFile handler; like every add, it leaves the handler in the shared
	/// list until a matching remove.
	/// </summary>
	public void add_OnExcludeFile( IMakeCabXEvents_OnExcludeFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_ConnectionPoint == null) 
			{
				Init();
			}

			IMakeCabXEvents_SinkHelper sinkHelper = new IMakeCabXEvents_SinkHelper();
			int cookie = 0;

			this.m_ConnectionPoint.Advise( sinkHelper, out cookie );
			sinkHelper.m_dwCookie = cookie;
			sinkHelper.m_OnExcludeFileDelegate = handler;
			this.m_aEventSinkHelpers.Add( sinkHelper );
		}
		finally
		{
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Removes one OnExcludeFile helper, and with it the connection point if the list held only
	/// this one.
	/// </summary>
	public void remove_OnExcludeFile( IMakeCabXEvents_OnExcludeFileEventHandler handler )
	{
		System.Threading.Monitor.Enter( this );
		try
		{
			if (this.m_aEventSinkHelpers != null) 
			{
				int index = 0;
				int count = this.m_aEventSinkHelpers.Count;
				for( ;index < count; index++ ) 
				{
					IMakeCabXEvents_SinkHelper sinkHelper = (IMakeCabXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
					if (sinkHelper.m_OnExcludeFileDelegate != null && sinkHelper.m_OnExcludeFileDelegate.Equals( handler ))
					{
						this.m_aEventSinkHelpers.RemoveAt( index );
						this.m_ConnectionPoint.Unadvise( sinkHelper.m_dwCookie );

						if (count == 1) 
						{
							System.Runtime.InteropServices.Marshal.ReleaseComObject( this.m_ConnectionPoint ) ;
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
			System.Threading.Monitor.Exit( this );
		}
	}

	/// <summary>
	/// Only casts and stores the object; no connection point is looked up until the first add. The
	/// cast throws InvalidCastException if the object does not expose IConnectionPointContainer.
	/// </summary>
	public IMakeCabXEvents_EventProvider( System.Object RCWIn)
	{
		this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) RCWIn;
	}

	/// <summary>
	/// Runs finalization at once instead of waiting for the collector.
	/// </summary>
	public void Dispose() {
		// Gets Object.Finalize through reflection because C# code cannot call it directly;
		// MethodInfo.Invoke on that virtual method dispatches to an override on this instance if
		// one exists.
		typeof(object).GetMethod( "Finalize", BindingFlags.NonPublic | BindingFlags.Instance ).Invoke( this, null );
		// Keeps the collector from calling the finalizer a second time after Dispose has already
		// run it.
		System.GC.SuppressFinalize( this );
	}
}

}
