/*
 * Forwards callbacks from the ZTVXSuite.ILhaXEvents event interface to an AxLhaX wrapper. Each
 * callback packs its arguments into an event-args object and passes it to the matching RaiseOn
 * method on the parent, with the parent as sender. Callbacks with ref parameters then copy the
 * handler's values back from the args object, so the event source sees what handlers decided.
 * Callbacks without arguments pass a plain System.EventArgs. It also defines the args class for
 * the exclude-file event.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
namespace AxZTVXSuite
{
	/// <summary>
	/// Holds the single argument of the OnExcludeFile callback. The field is public so handlers
	/// read it directly.
	/// </summary>
	public class ILhaXEvents_OnExcludeFileEvent
	{
		public string fileName;
	
		public ILhaXEvents_OnExcludeFileEvent(string fileName)
		{
			this.fileName = fileName;
		}
	}

	/// <summary>
	/// ClassInterfaceType.None means no class interface is generated, so callers reach this sink
	/// only through ILhaXEvents.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxLhaXEventMulticaster : ZTVXSuite.ILhaXEvents 
	{
		/// <summary>
		/// The wrapper that owns the RaiseOn methods. Every callback dereferences it, so it must be
		/// non-null before any event arrives.
		/// </summary>
		private AxLhaX parent;

		public AxLhaXEventMulticaster(AxLhaX parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Raises first, then copies back. Reversing these steps would return the incoming extract
		/// value and discard any handler's choice.
		/// </summary>
		virtual public void OnBegin(string fileName,int count,ref bool extract)
		{
			ILhaXEvents_OnBeginEvent e = new ILhaXEvents_OnBeginEvent(fileName,count,extract);
			parent.RaiseOnOnBegin(parent,e);
			// Whatever value handlers leave in e.extract becomes the ref result seen by the
			// caller.
			extract = e.extract;
		}

		virtual public void OnDeleteFile(string fileName,int count,int maxCount)
		{
			ILhaXEvents_OnDeleteFileEvent e = new ILhaXEvents_OnDeleteFileEvent(fileName,count,maxCount);
			parent.RaiseOnOnDeleteFile(parent,e);
		}

		virtual public void OnEnd(string fileName,bool cRC_PASS)
		{
			ILhaXEvents_OnEndEvent e = new ILhaXEvents_OnEndEvent(fileName,cRC_PASS);
			parent.RaiseOnOnEnd(parent,e);
		}

		virtual public void OnError(string fileName,string extendedMsg,string volumeID,int eCode)
		{
			ILhaXEvents_OnErrorEvent e = new ILhaXEvents_OnErrorEvent(fileName,extendedMsg,volumeID,eCode);
			parent.RaiseOnOnError(parent,e);
		}

		virtual public void OnNonWriteableArchive(string archiveFile,ref bool writeToFile)
		{
			ILhaXEvents_OnNonWriteableArchiveEvent e = new ILhaXEvents_OnNonWriteableArchiveEvent(archiveFile,writeToFile);
			parent.RaiseOnOnNonWriteableArchive(parent,e);
			// Copies back the handler's choice for writeToFile.
			writeToFile = e.writeToFile;
		}

		virtual public void OnRecurseDir(string directory)
		{
			ILhaXEvents_OnRecurseDirEvent e = new ILhaXEvents_OnRecurseDirEvent(directory);
			parent.RaiseOnOnRecurseDir(parent,e);
		}

		virtual public void OnProgress(short progressByFile,short progressByArchive)
		{
			ILhaXEvents_OnProgressEvent e = new ILhaXEvents_OnProgressEvent(progressByFile,progressByArchive);
			parent.RaiseOnOnProgress(parent,e);
		}

		virtual public void OnRead(int offset,int filenum)
		{
			ILhaXEvents_OnReadEvent e = new ILhaXEvents_OnReadEvent(offset,filenum);
			parent.RaiseOnOnRead(parent,e);
		}

		virtual public void OnRenameFile(string fileName,ref string newFileName)
		{
			ILhaXEvents_OnRenameFileEvent e = new ILhaXEvents_OnRenameFileEvent(fileName,newFileName);
			parent.RaiseOnOnRenameFile(parent,e);
			// A handler supplies the replacement name through e.newFileName, which is returned
			// through the ref parameter.
			newFileName = e.newFileName;
		}

		virtual public void OnRenameDupeFile(string fileName,ref string newFileName,ref bool rename)
		{
			ILhaXEvents_OnRenameDupeFileEvent e = new ILhaXEvents_OnRenameDupeFileEvent(fileName,newFileName,rename);
			parent.RaiseOnOnRenameDupeFile(parent,e);
			// Both ref values are copied back only after all handlers have run.
			newFileName = e.newFileName;
			rename = e.rename;
		}

		virtual public void OnTmpFileMoveBegin(string archive,string tempFileName,ref bool cancel)
		{
			ILhaXEvents_OnTmpFileMoveBeginEvent e = new ILhaXEvents_OnTmpFileMoveBeginEvent(archive,tempFileName,cancel);
			parent.RaiseOnOnTmpFileMoveBegin(parent,e);
			// Returning the handler's cancel value lets a handler decide whether the temporary
			// file move goes ahead.
			cancel = e.cancel;
		}

		virtual public void OnTmpFileMoveEnd()
		{
			// No data travels with this callback, so an empty EventArgs is enough to raise it.
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnTmpFileMoveEnd(parent,e);
		}

		virtual public void OnTmpFileProgress(short progressByFile,short progressByArchive)
		{
			ILhaXEvents_OnTmpFileProgressEvent e = new ILhaXEvents_OnTmpFileProgressEvent(progressByFile,progressByArchive);
			parent.RaiseOnOnTmpFileProgress(parent,e);
		}

		virtual public void OnActivate()
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnActivate(parent,e);
		}

		virtual public void OnDeactivate()
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnDeactivate(parent,e);
		}

		virtual public void OnElapsedTime(float elapsedTime)
		{
			ILhaXEvents_OnElapsedTimeEvent e = new ILhaXEvents_OnElapsedTimeEvent(elapsedTime);
			parent.RaiseOnOnElapsedTime(parent,e);
		}

		virtual public void OnReplaceFile(string fileName,string newFileName,System.DateTime oldDate,System.DateTime newDate,string fileSize,string newFileSize,int attr,int newAttr,ref bool replace)
		{
			ILhaXEvents_OnReplaceFileEvent e = new ILhaXEvents_OnReplaceFileEvent(fileName,newFileName,oldDate,newDate,fileSize,newFileSize,attr,newAttr,replace);
			parent.RaiseOnOnReplaceFile(parent,e);
			// Only replace is written back; the other eight arguments are inputs that handlers can
			// read but not change.
			replace = e.replace;
		}

		virtual public void OnFileScanStatus(string fileName,int filesCount,string filesSize)
		{
			ILhaXEvents_OnFileScanStatusEvent e = new ILhaXEvents_OnFileScanStatusEvent(fileName,filesCount,filesSize);
			parent.RaiseOnOnFileScanStatus(parent,e);
		}

		virtual public void OnExcludeFile(string fileName)
		{
			ILhaXEvents_OnExcludeFileEvent e = new ILhaXEvents_OnExcludeFileEvent(fileName);
			// Nothing is copied back here, because OnExcludeFile has no ref parameters.
			parent.RaiseOnOnExcludeFile(parent,e);
		}
	}
}
