/*
 * Implements the self-extractor event interface by forwarding each of its three callbacks to the
 * owning AxUnSFXX control's Raise method. Each callback wraps its arguments in an event-args
 * object and passes the control as sender. OnFileExists also copies the handler's overwrite choice
 * back to its caller.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
namespace AxZTVXSuite
{
	[ClassInterface(ClassInterfaceType.None)]
	public class AxUnSFXXEventMulticaster : ZTVXSuite.IUnSFXXEvents
	{
		private AxUnSFXX parent;
		public AxUnSFXXEventMulticaster(AxUnSFXX parent)
		{
			this.parent = parent;
		}
		#region IUnSFXXEvents Members

		/// <summary>
		/// Only overwriteMode is ref; after RaiseOnOnFileExists its value in the args object is
		/// returned, and fileName and fileDate stay input only.
		/// </summary>
		public virtual void OnFileExists(string fileName, DateTime fileDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode)
		{
			IUnSFXXEvents_OnFileExistsEvent e = new IUnSFXXEvents_OnFileExistsEvent(fileName, fileDate, overwriteMode);
			parent.RaiseOnOnFileExists(parent, e);
			overwriteMode = e.overwriteMode;
		}

		public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
		{
			IUnSFXXEvents_OnErrorEvent e = new IUnSFXXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
			parent.RaiseOnOnError(parent, e);
		}

		public virtual void OnElapsedTime(float elapsedTime)
		{
			IUnSFXXEvents_OnElapsedTimeEvent e = new IUnSFXXEvents_OnElapsedTimeEvent(elapsedTime);
			parent.RaiseOnOnElapsedTime(parent, e);
		}

		#endregion
	}
}
