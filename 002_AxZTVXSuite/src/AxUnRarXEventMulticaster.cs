/*
 * Implements the RarX extraction event interface and forwards each callback to the owning AxUnRarX
 * control through its matching Raise method, with that control as sender. Most callbacks pack
 * their arguments into an event-args object first. OnActivate and OnDeactivate pass a plain
 * EventArgs instead. For callbacks with ref parameters, the values left in the args object after
 * the handlers run are copied back. That lets the event subscribers answer the caller, for example
 * by choosing a new name, a password or whether to cancel.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
namespace AxZTVXSuite
{
	/// <summary>
	/// With ClassInterfaceType.None no class interface is generated, so COM sees this sink only
	/// through the event interface it implements.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxUnRarXEventMulticaster : ZTVXSuite.IUnRarXEvents
	{
		/// <summary>
		/// The control whose events are raised; set once in the constructor and used as both the
		/// target and the sender of every forwarded call.
		/// </summary>
		private AxUnRarX parent;
		public AxUnRarXEventMulticaster(AxUnRarX parent)
		{
			this.parent = parent;
		}
		#region IUnRarXEvents Members

		public virtual void OnActivate()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnActivate(parent, e);
		}

		/// <summary>
		/// Only extract is a ref parameter here; fileName and count go to handlers as input only.
		/// </summary>
		public virtual void OnBegin(string fileName, int count, ref bool extract)
		{
			IUnRarXEvents_OnBeginEvent e = new IUnRarXEvents_OnBeginEvent(fileName, count, extract);
			parent.RaiseOnOnBegin(parent, e);
			// Copying back after RaiseOnOnBegin is what lets a handler's decision about extracting
			// reach the caller.
			extract = e.extract;
		}

		public virtual void OnDeactivate()
		{
			EventArgs e = new EventArgs();
			parent.RaiseOnOnDeactivate(parent, e);
		}

		public virtual void OnEnd(string fileName, bool cRC_PASS)
		{
			IUnRarXEvents_OnEndEvent e = new IUnRarXEvents_OnEndEvent(fileName, cRC_PASS);
			parent.RaiseOnOnEnd(parent, e);
		}

		public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
		{
			IUnRarXEvents_OnErrorEvent e = new IUnRarXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
			parent.RaiseOnOnError(parent, e);
		}

		/// <summary>
		/// Of the five parameters, only newFileName and overwriteMode are written back; fSize and
		/// fDate are read-only for handlers.
		/// </summary>
		public virtual void OnFileExists(string fileName, ref string newFileName, int fSize, DateTime fDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode)
		{
			IUnRarXEvents_OnFileExistsEvent e = new IUnRarXEvents_OnFileExistsEvent(fileName, newFileName, fSize, fDate, overwriteMode);
			parent.RaiseOnOnFileExists(parent, e);
			newFileName = e.newFileName;
			overwriteMode = e.overwriteMode;
		}

		/// <summary>
		/// Both password and tryAgain return to the caller, so a handler can supply a password and
		/// ask for another attempt.
		/// </summary>
		public virtual void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
		{
			IUnRarXEvents_OnGetPasswordEvent e = new IUnRarXEvents_OnGetPasswordEvent(fileName, password, tryAgain);
			parent.RaiseOnOnGetPassword(parent, e);
			password = e.password;
			tryAgain = e.tryAgain;
		}

		public virtual void OnProgress(short progressByFile, short progressByArchive)
		{
			IUnRarXEvents_OnProgressEvent e = new IUnRarXEvents_OnProgressEvent(progressByFile, progressByArchive);
			parent.RaiseOnOnProgress(parent, e);
		}

		/// <summary>
		/// volumeName and cancel are written back, while volumeID and fExists only inform the
		/// handler.
		/// </summary>
		public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel)
		{
			IUnRarXEvents_OnNextVolumeEvent e = new IUnRarXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
			parent.RaiseOnOnNextVolume(parent, e);
			volumeName = e.volumeName;
			cancel = e.cancel;
		}

		/// <summary>
		/// Whatever newFileName holds in the args after the handlers run replaces the caller's
		/// value.
		/// </summary>
		public virtual void OnRenameFile(string fileName, ref string newFileName)
		{
			IUnRarXEvents_OnRenameFileEvent e = new IUnRarXEvents_OnRenameFileEvent(fileName, newFileName);
			parent.RaiseOnOnRenameFile(parent, e);
			newFileName = e.newFileName;
		}

		public virtual void OnElapsedTime(float elapsedTime)
		{
			IUnRarXEvents_OnElapsedTimeEvent e = new IUnRarXEvents_OnElapsedTimeEvent(elapsedTime);
			parent.RaiseOnOnElapsedTime(parent, e);
		}

		public virtual void OnExcludeFile(string fileName)
		{
			IUnRarXEvents_OnExcludeFileEvent e = new IUnRarXEvents_OnExcludeFileEvent(fileName);
			parent.RaiseOnOnExcludeFile(parent, e);
		}

		#endregion
	}
}
