/*
 * Relays callbacks from the split/glue component's COM event interface to its wrapper. Each
 * callback wraps its arguments in an event object and calls the parent's matching RaiseOn method,
 * with the parent as sender. After that call, ref arguments are copied back from the event object.
 */
namespace AxZTVXSuite
{
	using System;
	using System.Runtime.InteropServices;
	using ZTVXSuite;

	[ClassInterface(ClassInterfaceType.None)] 
	public class AxZipSplitGlueXEventMulticaster : IZipSplitGlueXEvents
	{
		AxZipSplitGlueX parent;

		public AxZipSplitGlueXEventMulticaster(AxZipSplitGlueX parent) 
		{
			this.parent = parent;
		}
		public virtual void OnFileExists(string fileName, System.DateTime fileDate, ref ztvOverwriteMode overwriteMode) 
		{
			IZipSplitGlueXEvents_OnFileExistsEvent e = new IZipSplitGlueXEvents_OnFileExistsEvent(fileName, fileDate, overwriteMode);
			parent.RaiseOnOnFileExists(parent, e);

			// A handler's choice of overwrite mode reaches the caller only through this copy, made
			// after the raise call.
			overwriteMode = e.overwriteMode;
		}
		
		public virtual void OnNextVolume(ref string volumeName, int volumeID, bool fExists, ref bool cancel) 
		{
			IZipSplitGlueXEvents_OnNextVolumeEvent e = new IZipSplitGlueXEvents_OnNextVolumeEvent(volumeName, volumeID, fExists, cancel);
			parent.RaiseOnOnNextVolume(parent, e);

			// Both the possibly replaced volume name and the cancel flag go back to the caller.
			volumeName	= e.volumeName;
			cancel		= e.cancel;
		}
		
		public virtual void OnGetFileCount(int totalFileCnt) 
		{
			IZipSplitGlueXEvents_OnGetFileCountEvent e = new IZipSplitGlueXEvents_OnGetFileCountEvent(totalFileCnt);
			parent.RaiseOnOnGetFileCount(parent, e);
		}
		
		public virtual void OnActivate() 
		{
			// Activate carries no data, so a plain EventArgs is passed.
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnActivate(parent, e);
		}
		
		public virtual void OnDeactivate() 
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnDeactivate(parent, e);
		}
		
		public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode) 
		{
			IZipSplitGlueXEvents_OnErrorEvent e = new IZipSplitGlueXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
			parent.RaiseOnOnError(parent, e);
		}
		
		public virtual void OnElapsedTime(float elapsedTime) 
		{
			IZipSplitGlueXEvents_OnElapsedTimeEvent e = new IZipSplitGlueXEvents_OnElapsedTimeEvent(elapsedTime);
			parent.RaiseOnOnElapsedTime(parent, e);
		}
		
	}
}
