/*
 * Receives callbacks from the ZipX component through the IZipXEvents interface and turns each one
 * into a call on the owning AxZipX. Each method packs its arguments into an event-specific args
 * object, or a plain System.EventArgs when there are none. It passes that object, with the parent
 * as sender, to the matching RaiseOnOn method. For callbacks with ref parameters, the args object
 * is the only path back: after the raise returns, the field is copied into the ref parameter so
 * the caller sees any change. Only the parent reference is kept as state.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

using ZTVXSuite;
namespace AxZTVXSuite
{
	///<summary>
	///A ZipXEvent multicaster implements the ZipX sink interface and forwards each
	///callback to the owning AxZipX control, which raises the matching event.
	///</summary>
	[ClassInterface(ClassInterfaceType.None)]
		public class AxZipXEventMulticaster: ZTVXSuite.IZipXEvents 
        {
		/// <summary>
		/// Every callback forwards to this reference and also passes it as the sender; it is set
		/// once in the constructor and not checked for null, so it must be assigned before any
		/// callback.
		/// </summary>
		private AxZipX parent;

		public AxZipXEventMulticaster(AxZipX parent) 
        {
			this.parent = parent;
		}
 
		public virtual void OnTmpFileProgress(short progressByFile, short progressByArchive)
        {
			// Nothing flows back to the caller here, so the args object is discarded after the
			// raise.
			IZipXEvents_OnTmpFileProgressEvent e = new IZipXEvents_OnTmpFileProgressEvent(progressByFile, progressByArchive);
			parent.RaiseOnOnTmpFileProgress(parent, e);
		}
		
		public virtual void OnTmpFileMoveBegin(String archive, String tempFileName, ref bool cancel)
        {
			// The incoming cancel value seeds e.cancel, so handlers see the caller's default and
			// may overwrite it.
			IZipXEvents_OnTmpFileMoveBeginEvent e = new IZipXEvents_OnTmpFileMoveBeginEvent(archive, tempFileName, cancel);
			parent.RaiseOnOnTmpFileMoveBegin(parent, e);
			// The copy-back must come after the raise; if cancel arrives as false and a handler
			// sets e.cancel to true, the caller receives true. Without this line any handler
			// change would be lost.
			cancel = e.cancel;
		}
		
		public virtual void OnTmpFileMoveEnd()
        {
			// No data travels with this callback, so a plain System.EventArgs is used instead of
			// an event-specific args type.
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnTmpFileMoveEnd(parent, e);
		}

		public virtual void OnBegin(String fileName, int count, ref bool extract)
        {
			IZipXEvents_OnBeginEvent e = new IZipXEvents_OnBeginEvent(fileName, count, extract);
			parent.RaiseOnOnBegin(parent, e);
			// Same copy-back pattern: the caller gets whatever value is left in e.extract after
			// the raise.
			extract = e.extract;
		}

		public virtual void OnDeleteFile(String fileName, int count, int maxCount)
        {
			IZipXEvents_OnDeleteFileEvent e = new IZipXEvents_OnDeleteFileEvent(fileName, count, maxCount);
			parent.RaiseOnOnDeleteFile(parent, e);
		}
		
		public virtual void OnDiskWriteProtectErr(ref bool abort)
        {
			IZipXEvents_OnDiskWriteProtectErrEvent e = new IZipXEvents_OnDiskWriteProtectErrEvent(abort);
			parent.RaiseOnOnDiskWriteProtectErr(parent, e);
			// abort follows the same rule; if no handler changes e.abort, the original value goes
			// back unchanged.
			abort = e.abort;
		}
		
		public virtual void OnDiskInDrvErr(ref bool abort)
        {
			IZipXEvents_OnDiskInDrvErrEvent e = new IZipXEvents_OnDiskInDrvErrEvent(abort);
			parent.RaiseOnOnDiskInDrvErr(parent, e);
			abort = e.abort;
		}
		
		public virtual void OnDiskSpanFileExists(String fileName, DateTime fileDate, ref ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
			IZipXEvents_OnDiskSpanFileExistsEvent e = new IZipXEvents_OnDiskSpanFileExistsEvent(fileName, fileDate, overwriteMode);
			parent.RaiseOnOnDiskSpanFileExists(parent, e);
			// The enum value left in e.overwriteMode replaces the caller's value, in the same
			// order as the bool cases.
			overwriteMode = e.overwriteMode;
		}
		
		public virtual void OnEnd(String fileName, bool cRC_PASS)
        {
			IZipXEvents_OnEndEvent e = new IZipXEvents_OnEndEvent(fileName, cRC_PASS);
			parent.RaiseOnOnEnd(parent, e);
		}
		
		public virtual void OnError(String fileName, String extendedMsg, String volumeID, int eCode)
        {
			IZipXEvents_OnErrorEvent e = new IZipXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
			parent.RaiseOnOnError(parent, e);
		}
		
		public virtual void OnRecurseDir(String directory)
        {
			IZipXEvents_OnRecurseDirEvent e = new IZipXEvents_OnRecurseDirEvent(directory);
			parent.RaiseOnOnRecurseDir(parent, e);
		}
		
		public virtual void OnInsertDisk(String volumeName, ref bool cancel)
        {
			IZipXEvents_OnInsertDiskEvent e = new IZipXEvents_OnInsertDiskEvent(volumeName, cancel);
			parent.RaiseOnOnInsertDisk(parent, e);
			cancel = e.cancel;
		}
		
		public virtual void OnNonWriteableArchive(String archiveFile, ref bool writeToFile)
        {
			IZipXEvents_OnNonWriteableArchiveEvent e = new IZipXEvents_OnNonWriteableArchiveEvent(archiveFile, writeToFile);
			parent.RaiseOnOnNonWriteableArchive(parent, e);
			writeToFile = e.writeToFile;
		}
		
		public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
			IZipXEvents_OnProgressEvent e = new IZipXEvents_OnProgressEvent(progressByFile, progressByArchive);
			parent.RaiseOnOnProgress(parent, e);
		}
		
		public virtual void OnRead(int offset, int filenum)
        {
			IZipXEvents_OnReadEvent e = new IZipXEvents_OnReadEvent(offset, filenum);
			parent.RaiseOnOnRead(parent, e);
		}
		
		public virtual void OnRenameDupeFile(String fileName, ref String newFileName, ref bool rename)
        {
			IZipXEvents_OnRenameDupeFileEvent e = new IZipXEvents_OnRenameDupeFileEvent(fileName, newFileName, rename);
			parent.RaiseOnOnRenameDupeFile(parent, e);
			// Both ref values are written back, newFileName first and then rename. A handler that
			// changes only one of them leaves the other as it came in.
			newFileName = e.newFileName;
			rename = e.rename;
		}
		
		public virtual void OnActivate()
        {
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnActivate(parent, e);
		}

		public virtual void OnDeactivate()
        {
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnDeactivate(parent, e);
		}
		
		public virtual void OnElapsedTime(float elapsedTime)
        {
			IZipXEvents_OnElapsedTimeEvent e = new IZipXEvents_OnElapsedTimeEvent(elapsedTime);
			parent.RaiseOnOnElapsedTime(parent, e);
		}
		
		public virtual void OnReplaceFile(String fileName, String newFileName, DateTime oldDate, DateTime newDate, String fileSize, String newFileSize, int attr, int newAttr, ref bool replace)
        {
			IZipXEvents_OnReplaceFileEvent e = new IZipXEvents_OnReplaceFileEvent(fileName, newFileName, oldDate, newDate, fileSize, newFileSize, attr, newAttr, replace);
			parent.RaiseOnOnReplaceFile(parent, e);
			replace = e.replace;
		}
		
		public virtual void OnFileScanStatus(String fileName, int filesCount, String filesSize)
        {
			IZipXEvents_OnFileScanStatusEvent e = new IZipXEvents_OnFileScanStatusEvent(fileName, filesCount, filesSize);
			parent.RaiseOnOnFileScanStatus(parent, e);
		}
		
		public virtual void OnClearDisk(String drive, String requiredSpace, String freeSpace, String totalSpace, ref bool cancel)
        {
			IZipXEvents_OnClearDiskEvent e = new IZipXEvents_OnClearDiskEvent(drive, requiredSpace, freeSpace, totalSpace, cancel);
			parent.RaiseOnOnClearDisk(parent, e);
			// This copy-back works as it does elsewhere; the disk-space strings are inputs only,
			// with no return path.
			cancel = e.cancel;
		}
		
		public virtual void OnExcludeFile(String fileName)
        {
			IZipXEvents_OnExcludeFileEvent e = new IZipXEvents_OnExcludeFileEvent(fileName);
			parent.RaiseOnOnExcludeFile(parent, e);
		}
	}
}
