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
		public void OnBegin(string a, int b, ref bool c)
		{
			if (m_OnBeginDelegate != null)m_OnBeginDelegate(a,b, ref c);
		}
		public void OnDeactivate()
		{
			if (m_OnDeactivateDelegate != null)m_OnDeactivateDelegate();
		}
		public void OnEnd(string a, bool b)
		{
			if (m_OnEndDelegate != null)m_OnEndDelegate(a,b);
		}
		public void OnError(string a, string b, string c, int d)
		{
			if (m_OnErrorDelegate != null)m_OnErrorDelegate(a,b,c,d);
		}
		/// <summary>
		/// The ref parameters b and e are passed through by reference, so a handler can change the
		/// target name and overwrite mode and the component sees the new values.
		/// </summary>
		public void OnFileExists(string a, ref string b, int c, System.DateTime d, ref ztvOverwriteMode e)
		{
			if (m_OnFileExistsDelegate != null)m_OnFileExistsDelegate(a,ref b,c,d, ref e);
		}
		/// <summary>
		/// The password in b and the flag in c are returned to the component only if a handler
		/// assigns them.
		/// </summary>
		public void OnGetPassword(string a, ref string b, ref bool c)
		{
			if (m_OnGetPasswordDelegate != null)m_OnGetPasswordDelegate(a, ref b, ref c);
		}
		public void OnProgress(short a, short b)
		{
			if (m_OnProgressDelegate != null)m_OnProgressDelegate(a,b);
		}
		/// <summary>
		/// A handler can replace the volume name in a and set d; both changes flow back to the
		/// caller.
		/// </summary>
		public void OnNextVolume(ref string a, int b, bool c, ref bool d)
		{
			if (m_OnNextVolumeDelegate != null)m_OnNextVolumeDelegate(ref a,b,c, ref d);
		}
		public void OnRenameFile(string a, ref string b)
		{
			if (m_OnRenameFileDelegate != null)m_OnRenameFileDelegate(a, ref b);
		}
		public void OnElapsedTime(float a)
		{
			if (m_OnElapsedTimeDelegate != null)m_OnElapsedTimeDelegate(a);
		}
		public void OnExcludeFile(string a)
		{
			if (m_OnExcludeFileDelegate != null)m_OnExcludeFileDelegate(a);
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
