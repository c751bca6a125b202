/*
 * Relays callbacks from the search component's COM event interface to its wrapper control. Each
 * callback packs its arguments into an event object and passes it, with the wrapper as sender, to
 * the matching RaiseOn method on the parent. Callbacks with ref parameters build the event object
 * from the incoming values and, once that call returns, copy the fields back, so handlers can
 * answer the caller.
 */
namespace AxZTVXSuite
{
	using System;
	using System.Runtime.InteropServices;
	using ZTVXSuite;

	/// <summary>
	/// Argument holder for the change-search-file callback; the constructor sets the file name
	/// once.
	/// </summary>
	public class IZipSearchXEvents_OnChangeSearchFileEvent
	{
		public string fileName;

		public  IZipSearchXEvents_OnChangeSearchFileEvent (string fileName) : base() 
		{
			this.fileName = fileName;
		}
	}

	/// <summary>
	/// Argument holder for the exclude-file callback, carrying the file name it was given.
	/// </summary>
	public class IZipSearchXEvents_OnExcludeFileEvent
	{
		public string fileName;

		public  IZipSearchXEvents_OnExcludeFileEvent (string fileName) : base() 
		{
			this.fileName = fileName;
		}
	}

	/// <summary>
	/// ClassInterfaceType.None stops COM interop from generating a class interface, so COM reaches
	/// this object only through the event interface it implements.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)] 
	public class AxZipSearchXEventMulticaster : IZipSearchXEvents
	{
		/// <summary>
		/// Wrapper that receives every callback through its RaiseOn methods and is also passed as
		/// the sender; assigned only in the constructor.
		/// </summary>
		AxZipSearchX parent;

		public AxZipSearchXEventMulticaster(AxZipSearchX parent) 
		{
			this.parent = parent;
		}

		public virtual void OnActivate()
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnActivate(parent, e);
		}

		public virtual void OnChangeDir(string dir)
		{
			IZipSearchXEvents_OnChangeDirEvent e = new IZipSearchXEvents_OnChangeDirEvent(dir);
			parent.RaiseOnOnChangeDir(parent, e);
		}

		public virtual void OnChangeSearchFile(string fileName) 
		{
			IZipSearchXEvents_OnChangeSearchFileEvent e = new IZipSearchXEvents_OnChangeSearchFileEvent(fileName);
			parent.RaiseOnOnChangeSearchFile(parent, e);
		}
		
		public virtual void OnDeactivate()
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnDeactivate(parent, e);
		}

		public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) 
		{
			IZipSearchXEvents_OnErrorEvent e = new IZipSearchXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
			parent.RaiseOnOnError(parent, e);
		}
		
		public virtual void OnExcludeFile(string fileName) 
		{
			IZipSearchXEvents_OnExcludeFileEvent e = new IZipSearchXEvents_OnExcludeFileEvent(fileName);
			parent.RaiseOnOnExcludeFile(parent, e);
		}
		
		public virtual void OnGetZipFirstDisk(ref bool cancel) 
		{
			IZipSearchXEvents_OnGetZipFirstDiskEvent e = new IZipSearchXEvents_OnGetZipFirstDiskEvent(cancel);
			parent.RaiseOnOnGetZipFirstDisk(parent, e);

			// The copy-back must come after the raise call. If cancel arrives false and a handler
			// sets e.cancel to true, true reaches the caller through the ref parameter; with no
			// change, the original value goes back.
			cancel = e.cancel;
		}

		public virtual void OnGetZipNextDisk(string volumeName, ref bool cancel)
		{
			IZipSearchXEvents_OnGetZipNextDiskEvent e = new IZipSearchXEvents_OnGetZipNextDiskEvent(volumeName, cancel);
			parent.RaiseOnOnGetZipNextDisk(parent, e);

			// Same copy-back as for the first disk; volumeName is input only and is not returned.
			cancel = e.cancel;
		}

		public virtual void OnGetZipLastDisk(ref bool cancel)
		{
			IZipSearchXEvents_OnGetZipLastDiskEvent e = new IZipSearchXEvents_OnGetZipLastDiskEvent(cancel);
			parent.RaiseOnOnGetZipLastDisk(parent, e);

			cancel = e.cancel;
		}

		public virtual void OnMatch(string fileName, int offset) 
		{
			IZipSearchXEvents_OnMatchEvent e = new IZipSearchXEvents_OnMatchEvent(fileName, offset);
			parent.RaiseOnOnMatch(parent, e);
		}
		
		public virtual void OnMatchInFile(string searchFile) 
		{
			IZipSearchXEvents_OnMatchInFileEvent e = new IZipSearchXEvents_OnMatchInFileEvent(searchFile);
			parent.RaiseOnOnMatchInFile(parent, e);
		}
		
		public virtual void OnSearchBegin(string fileName, int count, ref bool searchThisFile) 
		{
			IZipSearchXEvents_OnSearchBeginEvent e = new IZipSearchXEvents_OnSearchBeginEvent(fileName, count, searchThisFile);
			parent.RaiseOnOnSearchBegin(parent, e);

			// If searchThisFile arrives true and a handler sets it false, false is written back
			// here.
			searchThisFile = e.searchThisFile;
		}
		
		public virtual void OnSearchEnd(int matches) 
		{
			IZipSearchXEvents_OnSearchEndEvent e = new IZipSearchXEvents_OnSearchEndEvent(matches);
			parent.RaiseOnOnSearchEnd(parent, e);
		}
		
		public virtual void OnFinish(int files, int matches, int bytes) 
		{
			IZipSearchXEvents_OnFinishEvent e = new IZipSearchXEvents_OnFinishEvent(files, matches, bytes);
			parent.RaiseOnOnFinish(parent, e);
		}
		
		public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain) 
		{
			IZipSearchXEvents_OnGetPasswordEvent e = new IZipSearchXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
			parent.RaiseOnOnGetPassword(parent, e);

			// The password a handler supplies and its tryAgain choice are both returned, even if
			// untouched.
			password	= e.password;
			tryAgain	= e.tryAgain;
		}
		
		public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel) 
		{
			IZipSearchXEvents_OnNextVolumeEvent e = new IZipSearchXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
			parent.RaiseOnOnNextVolume(parent, e);

			// volumeName is in and out, so a handler can substitute another volume name as well as
			// cancel.
			volumeName	= e.volumeName;
			cancel		= e.cancel;
		}
		
		public virtual void OnProgress(short progressByFile, short progressByArchive) 
		{
			IZipSearchXEvents_OnProgressEvent e = new IZipSearchXEvents_OnProgressEvent(progressByFile, progressByArchive);
			parent.RaiseOnOnProgress(parent, e);
		}

		public virtual void OnElapsedTime(float elapsedTime)
		{
			IZipSearchXEvents_OnElapsedTimeEvent e = new IZipSearchXEvents_OnElapsedTimeEvent(elapsedTime);
			parent.RaiseOnOnElapsedTime(parent, e);
		}
		
	}
}
