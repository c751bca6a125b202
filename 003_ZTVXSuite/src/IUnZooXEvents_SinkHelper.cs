/*
 * A COM event sink for IUnZooXEvents: each callback checks its own public delegate field and, when
 * one is set, forwards its arguments to it unchanged, otherwise it returns doing nothing. No state
 * is shared between callbacks, so handlers can be set or cleared one by one in any order. The ref
 * parameters pass through to the handler, so its changes flow back to whoever raised the event.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ZTVXSuite {
	
	
	/// <summary>
	/// FHidden hides this type in a type library, and ClassInterfaceType.None stops a class
	/// interface being generated, so COM sees the object only through IUnZooXEvents.
	/// </summary>
	[System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	[System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public sealed class IUnZooXEvents_SinkHelper : IUnZooXEvents {
		
		/// <summary>
		/// Each delegate field starts null; a null field makes its callback a no-op, so only the
		/// events a caller wires up have any effect.
		/// </summary>
		public IUnZooXEvents_OnActivateEventHandler m_OnActivateDelegate;
		
		public IUnZooXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
		
		public IUnZooXEvents_OnProgressEventHandler m_OnProgressDelegate;
		
		public IUnZooXEvents_OnBeginEventHandler m_OnBeginDelegate;
		
		public IUnZooXEvents_OnEndEventHandler m_OnEndDelegate;
		
		public IUnZooXEvents_OnErrorEventHandler m_OnErrorDelegate;
		
		public IUnZooXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
		
		public IUnZooXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
		
		public IUnZooXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
		
		public IUnZooXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
		
		/// <summary>
		/// Set to 0 by the constructor; nothing else in this class reads or changes it.
		/// </summary>
		public int m_dwCookie;
		
		
		public void OnActivate() {
			if ((this.m_OnActivateDelegate != null)) {
				this.m_OnActivateDelegate();
				return;
			}
		}
		
		
		public void OnDeactivate() {
			if ((this.m_OnDeactivateDelegate != null)) {
				this.m_OnDeactivateDelegate();
				return;
			}
		}
		
		
		public void OnProgress(short fileProgress, short totalProgress) {
			if ((this.m_OnProgressDelegate != null)) {
				this.m_OnProgressDelegate(fileProgress, totalProgress);
				return;
			}
		}
		
		
		/// <summary>
		/// If a handler sets skip, the new value is returned through the ref argument; with no
		/// handler, skip comes back as the caller passed it.
		/// </summary>
		public void OnBegin(string fileName, int fileIndex, ref bool skip) {
			if ((this.m_OnBeginDelegate != null)) {
				this.m_OnBeginDelegate(fileName, fileIndex, ref skip);
				return;
			}
		}
		
		
		public void OnEnd(string fileName, bool succeeded) {
			if ((this.m_OnEndDelegate != null)) {
				this.m_OnEndDelegate(fileName, succeeded);
				return;
			}
		}
		
		
		public void OnError(string fileName, string extendedMessage, string volumeId, int errorCode) {
			if ((this.m_OnErrorDelegate != null)) {
				this.m_OnErrorDelegate(fileName, extendedMessage, volumeId, errorCode);
				return;
			}
		}
		
		
		/// <summary>
		/// The handler may replace newFileName and overwriteMode, and both changes are returned by
		/// ref; without a handler both stay as passed in.
		/// </summary>
		public void OnFileExists(string fileName, ref string newFileName, int fileSize, System.DateTime fileDate, ref ztvOverwriteMode overwriteMode) {
			if ((this.m_OnFileExistsDelegate != null)) {
				this.m_OnFileExistsDelegate(fileName, ref newFileName, fileSize, fileDate, ref overwriteMode);
				return;
			}
		}
		
		
		public void OnRenameFile(string fileName, ref string newFileName) {
			if ((this.m_OnRenameFileDelegate != null)) {
				this.m_OnRenameFileDelegate(fileName, ref newFileName);
				return;
			}
		}
		
		
		public void OnElapsedTime(float elapsedTime) {
			if ((this.m_OnElapsedTimeDelegate != null)) {
				this.m_OnElapsedTimeDelegate(elapsedTime);
				return;
			}
		}
		
		
		public void OnExcludeFile(string fileName) {
			if ((this.m_OnExcludeFileDelegate != null)) {
				this.m_OnExcludeFileDelegate(fileName);
				return;
			}
		}
		
		/// <summary>
		/// Internal, so only code in this assembly can create a sink.
		/// </summary>
		internal IUnZooXEvents_SinkHelper() {
			this.m_dwCookie = 0;
			this.m_OnActivateDelegate = null;
			this.m_OnDeactivateDelegate = null;
			this.m_OnProgressDelegate = null;
			this.m_OnBeginDelegate = null;
			this.m_OnEndDelegate = null;
			this.m_OnErrorDelegate = null;
			this.m_OnFileExistsDelegate = null;
			this.m_OnRenameFileDelegate = null;
			this.m_OnElapsedTimeDelegate = null;
			this.m_OnExcludeFileDelegate = null;
		}
	}
}
