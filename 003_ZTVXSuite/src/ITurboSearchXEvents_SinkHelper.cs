/*
 * Relays the search component's event callbacks, received through the ITurboSearchXEvents
 * interface, to delegate fields that other code assigns. Code in the same assembly creates the
 * helper through its internal constructor and sets any of the public delegate fields. Each
 * callback then passes its arguments straight to the matching delegate, including ref flags such
 * as cancel and extract and ref strings such as password and volumeName. A callback whose delegate
 * is null does nothing. The m_dwCookie field is kept alongside the delegates, and this class only
 * ever sets it to zero.
 */
namespace ZTVXSuite
{
	using System.Runtime.InteropServices;

	#pragma warning disable 108

	/// <summary>
	/// FHidden marks the type as hidden in a type library. ClassInterfaceType.None generates no
	/// class interface, so COM clients reach the object only through ITurboSearchXEvents.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class ITurboSearchXEvents_SinkHelper: ITurboSearchXEvents
        {


		/// <summary>
		/// Each delegate field is public and starts null. A null field means that event goes
		/// unhandled, and the callback returns without doing anything.
		/// </summary>
		public ITurboSearchXEvents_OnNestedTarFileEventHandler m_OnNestedTarFileDelegate;
		public ITurboSearchXEvents_OnErrorEventHandler m_OnErrorDelegate;
		public ITurboSearchXEvents_OnActivateEventHandler m_OnActivateDelegate;
		public ITurboSearchXEvents_OnChangeDirEventHandler m_OnChangeDirDelegate;
		public ITurboSearchXEvents_OnChangeSearchFileEventHandler m_OnChangeSearchFileDelegate;
		public ITurboSearchXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
		public ITurboSearchXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
		public ITurboSearchXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate;
		public ITurboSearchXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate;
		public ITurboSearchXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate;
		public ITurboSearchXEvents_OnMatchEventHandler m_OnMatchDelegate;
		public ITurboSearchXEvents_OnMatchInFileEventHandler m_OnMatchInFileDelegate;
		public ITurboSearchXEvents_OnSearchBeginEventHandler m_OnSearchBeginDelegate;
		public ITurboSearchXEvents_OnSearchEndEventHandler m_OnSearchEndDelegate;
		public ITurboSearchXEvents_OnFinishEventHandler m_OnFinishDelegate;
		public ITurboSearchXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
		public ITurboSearchXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
		public ITurboSearchXEvents_OnProgressEventHandler m_OnProgressDelegate;
		public ITurboSearchXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
		/// <summary>
		/// Set to zero by the constructor, and otherwise neither read nor written inside this
		/// class.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// The extract flag is passed by reference, so a handler's assignment to it reaches the
		/// caller of this callback. With no handler, the caller gets back whatever value it passed
		/// in.
		/// </summary>
		public void OnNestedTarFile (string fileName, ref bool extract)
		{
			if (m_OnNestedTarFileDelegate != null) {
				 // If several handlers are combined into this delegate, Invoke runs them in order.
				 // Each handler sees the extract value left by the previous one, and the last
				 // value written wins.
				 m_OnNestedTarFileDelegate.Invoke(fileName, ref extract);
				 return ;
			}
		}
		

		public void OnError (string fileName, string message, string volumeName, int errorCode)
		{
			if (m_OnErrorDelegate != null) {
				 m_OnErrorDelegate.Invoke(fileName, message, volumeName, errorCode);
				 return ;
			}
		}
		

		public void OnActivate ()
		{
			if (m_OnActivateDelegate != null) {
				 m_OnActivateDelegate.Invoke();
				 return ;
			}
		}
		

		public void OnChangeDir (string directory)
		{
			if (m_OnChangeDirDelegate != null) {
				 m_OnChangeDirDelegate.Invoke(directory);
				 return ;
			}
		}
		

		public void OnChangeSearchFile (string fileName)
		{
			if (m_OnChangeSearchFileDelegate != null) {
				 m_OnChangeSearchFileDelegate.Invoke(fileName);
				 return ;
			}
		}
		

		public void OnDeactivate ()
		{
			if (m_OnDeactivateDelegate != null) {
				 m_OnDeactivateDelegate.Invoke();
				 return ;
			}
		}
		

		public void OnExcludeFile (string fileName)
		{
			if (m_OnExcludeFileDelegate != null) {
				 m_OnExcludeFileDelegate.Invoke(fileName);
				 return ;
			}
		}
		

		/// <summary>
		/// The cancel flag is returned to the caller by reference. Without a handler it stays as
		/// the caller set it.
		/// </summary>
		public void OnGetZipFirstDisk (ref bool cancel)
		{
			if (m_OnGetZipFirstDiskDelegate != null) {
				 m_OnGetZipFirstDiskDelegate.Invoke(ref cancel);
				 return ;
			}
		}
		

		public void OnGetZipNextDisk (string volumeName, ref bool cancel)
		{
			if (m_OnGetZipNextDiskDelegate != null) {
				 m_OnGetZipNextDiskDelegate.Invoke(volumeName, ref cancel);
				 return ;
			}
		}
		

		public void OnGetZipLastDisk (ref bool cancel)
		{
			if (m_OnGetZipLastDiskDelegate != null) {
				 m_OnGetZipLastDiskDelegate.Invoke(ref cancel);
				 return ;
			}
		}
		

		public void OnMatch (string fileName, int offset)
		{
			if (m_OnMatchDelegate != null) {
				 m_OnMatchDelegate.Invoke(fileName, offset);
				 return ;
			}
		}
		

		public void OnMatchInFile (string fileName)
		{
			if (m_OnMatchInFileDelegate != null) {
				 m_OnMatchInFileDelegate.Invoke(fileName);
				 return ;
			}
		}
		

		/// <summary>
		/// The size argument is passed through unchanged as an int. Setting cancel in a handler is
		/// the only way this method hands a decision back to the caller.
		/// </summary>
		public void OnSearchBegin (string fileName, int size, ref bool cancel)
		{
			if (m_OnSearchBeginDelegate != null) {
				 m_OnSearchBeginDelegate.Invoke(fileName, size, ref cancel);
				 return ;
			}
		}
		

		public void OnSearchEnd (int matchCount)
		{
			if (m_OnSearchEndDelegate != null) {
				 m_OnSearchEndDelegate.Invoke(matchCount);
				 return ;
			}
		}
		

		public void OnFinish (int filesSearched, int matchCount, int errorCount)
		{
			if (m_OnFinishDelegate != null) {
				 m_OnFinishDelegate.Invoke(filesSearched, matchCount, errorCount);
				 return ;
			}
		}
		

		/// <summary>
		/// Password and cancel both travel back by reference. For example, if no delegate is set
		/// and the caller passes password "" and cancel false, it receives "" and false back.
		/// </summary>
		public void OnGetPassword (string fileName, ref string password, ref bool cancel)
		{
			if (m_OnGetPasswordDelegate != null) {
				 m_OnGetPasswordDelegate.Invoke(fileName, ref password, ref cancel);
				 return ;
			}
		}
		

		/// <summary>
		/// The handler may replace volumeName as well as set cancel. volumeNumber and fileExists
		/// are inputs only, and the handler cannot change them for the caller.
		/// </summary>
		public void OnNextVolume (ref string volumeName, int volumeNumber, bool fileExists, ref bool cancel)
		{
			if (m_OnNextVolumeDelegate != null) {
				 m_OnNextVolumeDelegate.Invoke(ref volumeName, volumeNumber, fileExists, ref cancel);
				 return ;
			}
		}
		

		/// <summary>
		/// Both progress values are shorts and are forwarded without any scaling or range check.
		/// </summary>
		public void OnProgress (short fileProgress, short totalProgress)
		{
			if (m_OnProgressDelegate != null) {
				 m_OnProgressDelegate.Invoke(fileProgress, totalProgress);
				 return ;
			}
		}
		

		public void OnElapsedTime (float elapsedTime)
		{
			if (m_OnElapsedTimeDelegate != null) {
				 m_OnElapsedTimeDelegate.Invoke(elapsedTime);
				 return ;
			}
		}
		

		/// <summary>
		/// Internal, so only code in this assembly can create a sink. The explicit assignments
		/// repeat the default values, leaving every event unhandled and the cookie at zero until
		/// someone assigns them.
		/// </summary>
		internal ITurboSearchXEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnNestedTarFileDelegate = null;
			m_OnErrorDelegate = null;
			m_OnActivateDelegate = null;
			m_OnChangeDirDelegate = null;
			m_OnChangeSearchFileDelegate = null;
			m_OnDeactivateDelegate = null;
			m_OnExcludeFileDelegate = null;
			m_OnGetZipFirstDiskDelegate = null;
			m_OnGetZipNextDiskDelegate = null;
			m_OnGetZipLastDiskDelegate = null;
			m_OnMatchDelegate = null;
			m_OnMatchInFileDelegate = null;
			m_OnSearchBeginDelegate = null;
			m_OnSearchEndDelegate = null;
			m_OnFinishDelegate = null;
			m_OnGetPasswordDelegate = null;
			m_OnNextVolumeDelegate = null;
			m_OnProgressDelegate = null;
			m_OnElapsedTimeDelegate = null;
		}
	}
}
