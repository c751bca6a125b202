/*
 * Forwards COM events from two archive components to .NET delegates. Each class implements one
 * event interface, and every interface method checks its matching delegate field and, if it is
 * set, calls it with the same arguments. The delegate fields and the cookie are public, and the
 * helper never assigns them after construction, so which events get handled depends only on what
 * other code stores there. Where an event passes a value by ref, the handler's write is what the
 * component sees; with no handler the value goes back exactly as it came in.
 */
namespace ZTVXSuite
{
	using System;
	using System.Runtime.InteropServices;

	/// <summary>
	/// ClassInterfaceType.None exposes only the implemented event interface to COM, with no
	/// generated class interface, and FHidden marks the type as hidden in a type library.
	/// </summary>
	[ ClassInterface(ClassInterfaceType.None)]
	[ TypeLibType( TypeLibTypeFlags.FHidden )]
	public sealed class IUnLhaXEvents_SinkHelper :  IUnLhaXEvents
	{
		// Helper class definition required to support Connection Points
		public int  m_dwCookie;
		/// <summary>
		/// One field per event, and a null field means that event is ignored. A multicast delegate
		/// runs each of its handlers in turn, and for ref parameters each later handler sees the
		/// value the earlier one wrote.
		/// </summary>
		public IUnLhaXEvents_OnActivateEventHandler    m_OnActivateDelegate;
		public IUnLhaXEvents_OnDeactivateEventHandler    m_OnDeactivateDelegate;
		public IUnLhaXEvents_OnProgressEventHandler    m_OnProgressDelegate;
		public IUnLhaXEvents_OnBeginEventHandler    m_OnBeginDelegate;
		public IUnLhaXEvents_OnEndEventHandler    m_OnEndDelegate;
		public IUnLhaXEvents_OnErrorEventHandler    m_OnErrorDelegate;
		public IUnLhaXEvents_OnFileExistsEventHandler    m_OnFileExistsDelegate;
		public IUnLhaXEvents_OnRenameFileEventHandler    m_OnRenameFileDelegate;
		public IUnLhaXEvents_OnElapsedTimeEventHandler    m_OnElapsedTimeDelegate;
		public IUnLhaXEvents_OnExcludeFileEventHandler    m_OnExcludeFileDelegate;

		/// <summary>
		/// Internal, so only this assembly can create a helper; it starts with cookie 0 and no
		/// handlers, the same values the fields would get by default.
		/// </summary>
		internal IUnLhaXEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnActivateDelegate = null;
			m_OnDeactivateDelegate = null;
			m_OnProgressDelegate = null;
			m_OnBeginDelegate = null;
			m_OnEndDelegate = null;
			m_OnErrorDelegate = null;
			m_OnFileExistsDelegate = null;
			m_OnRenameFileDelegate = null;
			m_OnElapsedTimeDelegate = null;
			m_OnExcludeFileDelegate = null;
		}

		public void OnActivate()
		{
			if ( m_OnActivateDelegate != null )
				m_OnActivateDelegate();
		}

		public void OnDeactivate()
		{
			if ( m_OnDeactivateDelegate != null )
				m_OnDeactivateDelegate();
		}

		public void OnProgress( short Count, short MaxCount )
		{
			if ( m_OnProgressDelegate != null )
				m_OnProgressDelegate(Count, MaxCount);
		}

		/// <summary>
		/// Cancel is passed by ref, so a handler that sets it to true returns true to the
		/// component, while with no handler Cancel keeps the caller's value.
		/// </summary>
		public void OnBegin( string Comment, int UncompressedSize, ref bool Cancel)
		{
			if ( m_OnBeginDelegate != null )
				m_OnBeginDelegate(Comment, UncompressedSize, ref Cancel);
		}

		public void OnEnd( string Comment, bool Succeeded)
		{
			if ( m_OnEndDelegate != null )
				m_OnEndDelegate(Comment, Succeeded);
		}

		public void OnError( string Operation, string FileName, string Comment, int ErrorNum)
		{
			if ( m_OnErrorDelegate != null )
				m_OnErrorDelegate(Operation, FileName, Comment, ErrorNum);
		}

		/// <summary>
		/// Both NewName and Overwrite go back to the component, so a handler can choose a new
		/// target name or a ztvOverwriteMode value for the existing file.
		/// </summary>
		public void OnFileExists( string Name, ref string NewName, int Size, DateTime Date, ref ZTVXSuite.ztvOverwriteMode Overwrite)
		{
			if ( m_OnFileExistsDelegate != null )
				m_OnFileExistsDelegate(Name, ref NewName, Size, Date, ref Overwrite);
		}

		/// <summary>
		/// NewName is the only result of this event; leaving it untouched returns the name the
		/// component supplied.
		/// </summary>
		public void OnRenameFile( string Name, ref string NewName)
		{
			if ( m_OnRenameFileDelegate != null )
				m_OnRenameFileDelegate(Name, ref NewName);
		}

		public void OnElapsedTime( float Time)
		{
			if ( m_OnElapsedTimeDelegate != null )
				m_OnElapsedTimeDelegate(Time);
		}

		public void OnExcludeFile( string Name)
		{
			if ( m_OnExcludeFileDelegate != null )
				m_OnExcludeFileDelegate(Name);
		}

	};

	/// <summary>
	/// Same forwarding pattern and the same COM attributes for the second component's event
	/// interface, which has sixteen events instead of ten.
	/// </summary>
	[ ClassInterface(ClassInterfaceType.None)]
	[ TypeLibType( TypeLibTypeFlags.FHidden )]
	public sealed class IMakeCabXEvents_SinkHelper :  IMakeCabXEvents
	{
		// Helper class definition required to support Connection Points
		public int  m_dwCookie;
		public IMakeCabXEvents_OnActivateEventHandler    m_OnActivateDelegate;
		public IMakeCabXEvents_OnBeginEventHandler    m_OnBeginDelegate;
		public IMakeCabXEvents_OnDeactivateEventHandler    m_OnDeactivateDelegate;
		public IMakeCabXEvents_OnDeleteFileEventHandler    m_OnDeleteFileDelegate;
		public IMakeCabXEvents_OnRecurseDirEventHandler    m_OnRecurseDirDelegate;
		public IMakeCabXEvents_OnEndEventHandler    m_OnEndDelegate;
		public IMakeCabXEvents_OnErrorEventHandler    m_OnErrorDelegate;
		public IMakeCabXEvents_OnNonWriteableArchiveEventHandler    m_OnNonWriteableArchiveDelegate;
		public IMakeCabXEvents_OnProgressEventHandler    m_OnProgressDelegate;
		public IMakeCabXEvents_OnReadEventHandler    m_OnReadDelegate;
		public IMakeCabXEvents_OnRenameFileEventHandler    m_OnRenameFileDelegate;
		public IMakeCabXEvents_OnElapsedTimeEventHandler    m_OnElapsedTimeDelegate;
		public IMakeCabXEvents_OnReplaceFileEventHandler    m_OnReplaceFileDelegate;
		public IMakeCabXEvents_OnFileScanStatusEventHandler    m_OnFileScanStatusDelegate;
		public IMakeCabXEvents_OnGetNextCabinetEventHandler    m_OnGetNextCabinetDelegate;
		public IMakeCabXEvents_OnExcludeFileEventHandler    m_OnExcludeFileDelegate;

		/// <summary>
		/// Clears the cookie and all sixteen delegate fields, so until other code assigns them,
		/// every event returns without effect.
		/// </summary>
		internal IMakeCabXEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnActivateDelegate = null;
			m_OnBeginDelegate = null;
			m_OnDeactivateDelegate = null;
			m_OnDeleteFileDelegate = null;
			m_OnRecurseDirDelegate = null;
			m_OnEndDelegate = null;
			m_OnErrorDelegate = null;
			m_OnNonWriteableArchiveDelegate = null;
			m_OnProgressDelegate = null;
			m_OnReadDelegate = null;
			m_OnRenameFileDelegate = null;
			m_OnElapsedTimeDelegate = null;
			m_OnReplaceFileDelegate = null;
			m_OnFileScanStatusDelegate = null;
			m_OnGetNextCabinetDelegate = null;
			m_OnExcludeFileDelegate = null;
		}

		public void OnActivate()
		{
			if ( m_OnActivateDelegate != null )
				m_OnActivateDelegate();
		}

		public void OnBegin( string Comment, int UncompressedSize, ref bool Cancel)
		{
			if ( m_OnBeginDelegate != null )
				m_OnBeginDelegate(Comment, UncompressedSize, ref Cancel);
		}

		public void OnDeactivate()
		{
			if ( m_OnDeactivateDelegate != null )
				m_OnDeactivateDelegate();
		}

		public void OnDeleteFile( string Name, int TotalSourceSize, int FilesAdded)
		{
			if ( m_OnDeleteFileDelegate != null )
				m_OnDeleteFileDelegate(Name, TotalSourceSize, FilesAdded);
		}

		public void OnRecurseDir( string Name)
		{
			if ( m_OnRecurseDirDelegate != null )
				m_OnRecurseDirDelegate(Name);
		}

		public void OnEnd( string Comment, bool Succeeded)
		{
			if ( m_OnEndDelegate != null )
				m_OnEndDelegate(Comment, Succeeded);
		}

		public void OnError( string Operation, string FileName, string Comment, int ErrorNum)
		{
			if ( m_OnErrorDelegate != null )
				m_OnErrorDelegate(Operation, FileName, Comment, ErrorNum);
		}

		/// <summary>
		/// Cancel again travels by ref, so a handler can answer for the archive named ArcFileName;
		/// the code here gives true no meaning beyond passing it back.
		/// </summary>
		public void OnNonWriteableArchive( string ArcFileName, ref bool Cancel)
		{
			if ( m_OnNonWriteableArchiveDelegate != null )
				m_OnNonWriteableArchiveDelegate(ArcFileName, ref Cancel);
		}

		public void OnProgress( short Count, short MaxCount)
		{
			if ( m_OnProgressDelegate != null )
				m_OnProgressDelegate(Count, MaxCount);
		}

		/// <summary>
		/// Both positions are forwarded unchanged as ints; nothing here relates ProgressPos to
		/// UncompressedSize or checks their range.
		/// </summary>
		public void OnRead( int ProgressPos, int UncompressedSize)
		{
			if ( m_OnReadDelegate != null )
				m_OnReadDelegate(ProgressPos, UncompressedSize);
		}

		public void OnRenameFile( string Name, ref string NewName)
		{
			if ( m_OnRenameFileDelegate != null )
				m_OnRenameFileDelegate(Name, ref NewName);
		}

		public void OnElapsedTime( float Time)
		{
			if ( m_OnElapsedTimeDelegate != null )
				m_OnElapsedTimeDelegate(Time);
		}

		/// <summary>
		/// Carries the old and new name, date, comment and size side by side; only Replace is by
		/// ref, so it is the handler's single answer, and without a handler Replace stays as the
		/// component passed it.
		/// </summary>
		public void OnReplaceFile( string Name, string NewName, DateTime Date, DateTime NewDate, 
            string Comment, string NewComment, int Size, int NewSize, 
			ref bool Replace)
		{
			if ( m_OnReplaceFileDelegate != null )
				m_OnReplaceFileDelegate(Name, NewName, Date, NewDate, Comment, NewComment, Size, NewSize, ref Replace);
		}

		public void OnFileScanStatus( string FullName, int NewSize, string Status)
		{
			if ( m_OnFileScanStatusDelegate != null )
				m_OnFileScanStatusDelegate(FullName, NewSize, Status);
		}

		/// <summary>
		/// Sender is passed on as a plain object together with the cabinet name and its sequence
		/// number; setting Cancel by ref is the only way the handler answers.
		/// </summary>
		public void OnGetNextCabinet( object Sender, string CabFileName, int CabFileSequence, ref bool Cancel)
		{
			if ( m_OnGetNextCabinetDelegate != null )
				m_OnGetNextCabinetDelegate(Sender, CabFileName, CabFileSequence, ref Cancel);
		}

		public void OnExcludeFile( string Name)
		{
			if ( m_OnExcludeFileDelegate != null )
				m_OnExcludeFileDelegate(Name);
		}

	};
}
