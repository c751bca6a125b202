/*
 * Implements the IUUEncodeXEvents interface as a hidden COM-visible class that has no generated
 * class interface, and forwards each incoming event to a .NET delegate. Each of the twelve event
 * methods pairs with one public delegate field. Before invoking its field, each method checks it
 * for null, so an event with no handler is silently dropped. Callers in this assembly create the
 * helper, assign the fields they need, and store a value in m_dwCookie.
 */
namespace ZTVXSuite
{
	
	
	/// <summary>
	/// IUUEncodeXEvents_SinkHelper
	/// </summary>
	[global::System.Runtime.InteropServices.TypeLibType(global::System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	[global::System.Runtime.InteropServices.ClassInterface(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
	public sealed class IUUEncodeXEvents_SinkHelper : IUUEncodeXEvents
	{
		
		/// <summary>
		/// One handler field per event, public so the owning code can assign and clear it directly;
		/// null means the event is ignored.
		/// </summary>
		public IUUEncodeXEvents_OnBeginEventHandler m_OnBeginDelegate;
		
		public IUUEncodeXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
		
		public IUUEncodeXEvents_OnEndEventHandler m_OnEndDelegate;
		
		public IUUEncodeXEvents_OnErrorEventHandler m_OnErrorDelegate;
		
		public IUUEncodeXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
		
		public IUUEncodeXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
		

		public IUUEncodeXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
		
		public IUUEncodeXEvents_OnProgressEventHandler m_OnProgressDelegate;
		
		public IUUEncodeXEvents_OnActivateEventHandler m_OnActivateDelegate;
		
		public IUUEncodeXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
		
		public IUUEncodeXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
		
		public IUUEncodeXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
		
		/// <summary>
		/// Only zeroed here and never read by this class; its value is kept for whatever code
		/// registers or unregisters this sink.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// Internal, so only code in this assembly can create a sink; every handler starts null and
		/// every event is a no-op until assigned.
		/// </summary>
		internal IUUEncodeXEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_OnBeginDelegate = null;
			this.m_OnDeleteFileDelegate = null;
			this.m_OnEndDelegate = null;
			this.m_OnErrorDelegate = null;
			this.m_OnFileExistsDelegate = null;
			this.m_OnRecurseDirDelegate = null;
			this.m_OnNonWriteableArchiveDelegate = null;
			this.m_OnProgressDelegate = null;
			this.m_OnActivateDelegate = null;
			this.m_OnDeactivateDelegate = null;
			this.m_OnElapsedTimeDelegate = null;
			this.m_OnFileScanStatusDelegate = null;
		}

		/// <summary>
		/// OnBegin
		/// </summary>
		public void OnBegin(string Title, int NumFiles, ref bool Continue)
		{
			// Continue is passed by reference, so the handler's change reaches the caller; with no
			// handler it returns unchanged.
			if ((this.m_OnBeginDelegate != null))
			{
				this.m_OnBeginDelegate(Title, NumFiles, ref Continue);
			}
		}

		/// <summary>
		/// OnDeleteFile
		/// </summary>
		public void OnDeleteFile(string Filename, int Attr, int Size)
		{
			if ((this.m_OnDeleteFileDelegate != null))
			{
				this.m_OnDeleteFileDelegate(Filename, Attr, Size);
			}
		}

		/// <summary>
		/// OnEnd
		/// </summary>
		public void OnEnd(string Title, bool Success)
		{
			if ((this.m_OnEndDelegate != null))
			{
				this.m_OnEndDelegate(Title, Success);
			}
		}

		/// <summary>
		/// OnError
		/// </summary>
		public void OnError(string Message, string Filename, string Path, int ErrCode)
		{
			// All four error details are forwarded as received, with ErrCode left uninterpreted.
			if ((this.m_OnErrorDelegate != null))
			{
				this.m_OnErrorDelegate(Message, Filename, Path, ErrCode);
			}
		}

		/// <summary>
		/// OnFileExists
		/// </summary>
		public void OnFileExists(string Filename, System.DateTime LastWriteTime, ref ZTVXSuite.ztvOverwriteMode FileExistsMode)
		{
			// The handler may replace FileExistsMode to pick how the existing file is treated;
			// without one, the caller's mode stands.
			if ((this.m_OnFileExistsDelegate != null))
			{
				this.m_OnFileExistsDelegate(Filename, LastWriteTime, ref FileExistsMode);
			}
		}

		/// <summary>
		/// OnRecurseDir
		/// </summary>
		public void OnRecurseDir(string Dirname)
		{
			if ((this.m_OnRecurseDirDelegate != null))
			{
				this.m_OnRecurseDirDelegate(Dirname);
			}
		}


		/// <summary>
		/// OnNonWriteableArchive
		/// </summary>
		public void OnNonWriteableArchive(string Filename, ref bool RestoreAttribute)
		{
			// RestoreAttribute is handed back by reference too, unchanged when no handler is set.
			if ((this.m_OnNonWriteableArchiveDelegate != null))
			{
				this.m_OnNonWriteableArchiveDelegate(Filename, ref RestoreAttribute);
			}
		}
		
		/// <summary>
		/// OnProgress
		/// </summary>
		public void OnProgress(short ProgressByFile, short ProgressByArchive)
		{
			// Both progress values arrive as short and are passed through unscaled.
			if ((this.m_OnProgressDelegate != null))
			{
				this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
			}
		}

		/// <summary>
		/// OnActivate
		/// </summary>
		public void OnActivate()
		{
			// Parameterless events just signal; the null check is the only work done.
			if ((this.m_OnActivateDelegate != null))
			{
				this.m_OnActivateDelegate();
			}
		}

		/// <summary>
		/// OnDeactivate
		/// </summary>
		public void OnDeactivate()
		{
			if ((this.m_OnDeactivateDelegate != null))
			{
				this.m_OnDeactivateDelegate();
			}
		}

		/// <summary>
		/// OnElapsedTime
		/// </summary>
		public void OnElapsedTime(float seconds)
		{
			if ((this.m_OnElapsedTimeDelegate != null))
			{
				this.m_OnElapsedTimeDelegate(seconds);
			}
		}

		/// <summary>
		/// OnFileScanStatus
		/// </summary>
		public void OnFileScanStatus(string Filename, int Status, string Message)
		{
			// Status is forwarded as a raw integer, with no mapping applied here.
			if ((this.m_OnFileScanStatusDelegate != null))
			{
				this.m_OnFileScanStatusDelegate(Filename, Status, Message);
			}
		}
	}
}
