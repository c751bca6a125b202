using System;
using System.Runtime.InteropServices;
namespace ZTVXSuite
{
	/// <summary>
	/// Receives events raised by the unrar COM component and forwards each one to the matching
	/// delegate field; an event with no delegate assigned is silently ignored.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class IUnRarXEvents_SinkHelper : IUnRarXEvents
	{
		public IUnRarXEvents_OnActivateEventHandler m_OnActivateDelegate;
		public IUnRarXEvents_OnBeginEventHandler m_OnBeginDelegate;
		public IUnRarXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
		public IUnRarXEvents_OnEndEventHandler m_OnEndDelegate;
		public IUnRarXEvents_OnErrorEventHandler m_OnErrorDelegate;
		public IUnRarXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
		public IUnRarXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
		public IUnRarXEvents_OnProgressEventHandler m_OnProgressDelegate;
		public IUnRarXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
		public IUnRarXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
		public IUnRarXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
		public IUnRarXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

		/// <summary>
		/// Connection cookie, zero until the sink is connected; it identifies this sink when it is
		/// later disconnected.
		/// </summary>
		public int	m_dwCookie;

		public void OnActivate()
		{
			// Each forwarder checks for null first, so unassigned events never throw.
			if (m_OnActivateDelegate != null)m_OnActivateDelegate();
		}
		public void OnBegin(string FileName, int Count, ref bool Extract)
		{
			if (m_OnBeginDelegate != null)m_OnBeginDelegate(FileName,Count, ref Extract);
		}
		public void OnDeactivate()
		{
			if (m_OnDeactivateDelegate != null)m_OnDeactivateDelegate();
		}
		public void OnEnd(string FileName, bool CRC_PASS)
		{
			if (m_OnEndDelegate != null)m_OnEndDelegate(FileName,CRC_PASS);
		}
		public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
		{
			if (m_OnErrorDelegate != null)m_OnErrorDelegate(FileName,ExtendedMsg,VolumeID,ECode);
		}
		/// <summary>
		/// The ref parameters NewFileName and OverwriteMode are passed through by reference, so a handler can change the
		/// target name and overwrite mode and the component sees the new values.
		/// </summary>
		public void OnFileExists(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode)
		{
			if (m_OnFileExistsDelegate != null)m_OnFileExistsDelegate(FileName,ref NewFileName,FSize,FDate, ref OverwriteMode);
		}
		/// <summary>
		/// The password in Password and the flag in TryAgain are returned to the component only if a handler
		/// assigns them.
		/// </summary>
		public void OnGetPassword(string FileName, ref string Password, ref bool TryAgain)
		{
			if (m_OnGetPasswordDelegate != null)m_OnGetPasswordDelegate(FileName, ref Password, ref TryAgain);
		}
		public void OnProgress(short ProgressByFile, short ProgressByArchive)
		{
			if (m_OnProgressDelegate != null)m_OnProgressDelegate(ProgressByFile,ProgressByArchive);
		}
		/// <summary>
		/// A handler can replace the volume name in VolumeName and set Cancel; both changes flow back to the
		/// caller.
		/// </summary>
		public void OnNextVolume(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel)
		{
			if (m_OnNextVolumeDelegate != null)m_OnNextVolumeDelegate(ref VolumeName,VolumeID,fExists, ref Cancel);
		}
		public void OnRenameFile(string FileName, ref string NewFileName)
		{
			if (m_OnRenameFileDelegate != null)m_OnRenameFileDelegate(FileName, ref NewFileName);
		}
		public void OnElapsedTime(float ElapsedTime)
		{
			if (m_OnElapsedTimeDelegate != null)m_OnElapsedTimeDelegate(ElapsedTime);
		}
		public void OnExcludeFile(string FileName)
		{
			if (m_OnExcludeFileDelegate != null)m_OnExcludeFileDelegate(FileName);
		}
		internal IUnRarXEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnActivateDelegate = null;
			m_OnBeginDelegate = null;
			m_OnDeactivateDelegate = null;
			m_OnEndDelegate = null;
			m_OnErrorDelegate= null;
			m_OnFileExistsDelegate = null;
			m_OnGetPasswordDelegate = null;
			m_OnProgressDelegate = null;
			m_OnNextVolumeDelegate = null;
			m_OnRenameFileDelegate = null;
			m_OnElapsedTimeDelegate = null;
			m_OnExcludeFileDelegate = null;
		}
	}
}
