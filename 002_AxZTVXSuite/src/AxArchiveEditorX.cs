/*
 * Wraps an ActiveX archive editor control so a Windows Forms application can host it through
 * AxHost. Every property and method of AxArchiveEditorX first checks that the COM interface in ocx
 * is attached, throws InvalidActiveXStateException if it is not, and otherwise forwards the call
 * unchanged. AxHost calls AttachInterfaces to fill ocx, CreateSink to connect an event multicaster
 * through a connection point cookie, and DetachSink to disconnect it. Events reach subscribers
 * through the internal Raise methods, and plain classes with public fields carry the event
 * arguments.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxZTVXSuite
{
	// optional parameters event argument classes

	public class IArc2ArcXEvents_OnIntegrityStatusEvent
	{ 
		/// <summary>
		/// Public fields set once by the constructor and writable afterwards; the class has no
		/// other logic and does no validation, so null or empty names pass through as given.
		/// </summary>
		public string fileName;
		public bool passFail;
		public IArc2ArcXEvents_OnIntegrityStatusEvent(string fileName, bool passFail)
		{
			this.fileName = fileName;
			this.passFail = passFail;
		}
	}

	/// <summary>
	/// Carries a file name and the doUnTar flag as public fields, so a handler that receives this
	/// object can overwrite doUnTar in place.
	/// </summary>
	public class IArc2ArcXEvents_OnNestedTarFileEvent
	{ 
		public string fileName;
		public bool doUnTar;
		public IArc2ArcXEvents_OnNestedTarFileEvent(string fileName, bool doUnTar)
		{
			this.fileName = fileName;
			this.doUnTar = doUnTar;
		}
	}

	public class IArc2ArcXEvents_OnFileExistsEvent
	{ 
		public string fileName;
		/// <summary>
		/// Typed with the ztvOverwriteMode enum from the ZTVXSuite interop library, so only that
		/// enum's values (or casts to it) can be stored.
		/// </summary>
		public ZTVXSuite.ztvOverwriteMode overwriteMode;
		public IArc2ArcXEvents_OnFileExistsEvent(string fileName, ZTVXSuite.ztvOverwriteMode overwriteMode)
		{
			this.fileName = fileName;
			this.overwriteMode = overwriteMode;
		}
	}

	public class IArc2ArcXEvents_OnProgressEvent
	{ 
		/// <summary>
		/// Both progress values are 16-bit, so the constructor only accepts values that fit in
		/// Int16, from -32768 to 32767.
		/// </summary>
		public Int16 progressByFile;
		public Int16 progressByArchive;
		public IArc2ArcXEvents_OnProgressEvent(Int16 progressByFile, Int16 progressByArchive)
		{
			this.progressByFile = progressByFile;
			this.progressByArchive = progressByArchive;
		}
	}

	public class IArc2ArcXEvents_OnGetPasswordEvent
	{ 
		public string fileName;
		/// <summary>
		/// password and tryAgain are public and mutable like the file name, so the same object can
		/// carry values back to whoever raised the event.
		/// </summary>
		public string password;
		public bool tryAgain;
		public IArc2ArcXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
		{
			this.fileName = fileName;
			this.password = password;
			this.tryAgain = tryAgain;
		}
	}

	public class IArc2ArcXEvents_OnNextVolumeEvent
	{ 
		public string volumeName;
		/// <summary>
		/// volumeID is an Int32 here, while the editor's error arguments further down hold their
		/// volumeID as a string.
		/// </summary>
		public Int32 volumeID;
		public bool fExists;
		public bool cancel;
		public IArc2ArcXEvents_OnNextVolumeEvent(string volumeName, Int32 volumeID, bool fExists, bool cancel)
		{
			this.volumeName = volumeName;
			this.volumeID = volumeID;
			this.fExists = fExists;
			this.cancel = cancel;
		}
	}

	public class IArc2ArcXEvents_OnElapsedTimeEvent
	{ 
		/// <summary>
		/// Single-precision float; the constructor copies it without rounding or checking.
		/// </summary>
		public float elapsedTime;
		public IArc2ArcXEvents_OnElapsedTimeEvent(float elapsedTime)
		{
			this.elapsedTime = elapsedTime;
		}
	}

	/// <summary>
	/// Summary description for ArchiveEditorX.
	/// </summary>
	[AxHost.Clsid("{87b58f71-22a7-43dc-afc2-52f086164567}"),
	DesignTimeVisible(true)]
	public class AxArchiveEditorX : AxHost
	{     
		/// <summary>
		/// The CLSID string must match the Clsid attribute on the class, because AxHost uses it to
		/// create the underlying control. The about-box delegate routes AxHost's about-box request
		/// to the AboutBox method below, which throws if ocx is not yet attached.
		/// </summary>
		public AxArchiveEditorX() : base("87b58f71-22a7-43dc-afc2-52f086164567")
		{
			SetAboutBoxDelegate( new AboutBoxDelegate(AboutBox) );
		}

		#region property ArchiveFile

		/// <summary>
		/// DispId ties the property to the control's dispatch member, and Hidden stops the designer
		/// from writing the value into generated code, so the value lives only in the running
		/// control.
		/// </summary>
		[DispId(207),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual String ArchiveFile
		{
			// Both accessors throw when ocx is null, for example before the control handle exists
			// or after a failed cast in AttachInterfaces; otherwise the value goes to or comes
			// from the control directly, with no caching.
			get { if( ocx == null ) throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet); return ocx.ArchiveFile; }
			set {    if( ocx == null ) throw new AxHost.InvalidActiveXStateException("ArchiveFile",AxHost.ActiveXInvokeKind.PropertySet);    ocx.ArchiveFile = value; }
		}

		#endregion //ArchiveFile


		#region property ArcType

		[DispId(209),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual  ZTVXSuite.ztvArcType ArcType
		{
			// Uses the ztvArcType enum from the interop library, passed through unchanged in both
			// directions.
			get { if( ocx == null ) throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet); return ocx.ArcType; }
			set {    if( ocx == null ) throw new AxHost.InvalidActiveXStateException("ArcType",AxHost.ActiveXInvokeKind.PropertySet);    ocx.ArcType = value; }
		}

		#endregion //ArcType


		#region property RecurseDirs

		[DispId(210),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual  bool RecurseDirs
		{
			// Same check-then-forward pattern; the wrapper keeps no copy, so a read always asks
			// the control.
			get { if( ocx == null ) throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet); return ocx.RecurseDirs; }
			set {    if( ocx == null ) throw new AxHost.InvalidActiveXStateException("RecurseDirs",AxHost.ActiveXInvokeKind.PropertySet);    ocx.RecurseDirs = value; }
		}

		#endregion //RecurseDirs


		#region property TranslateOemChar

		[DispId(261),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual  bool TranslateOemChar
		{
			// Forwards reads and writes to the control; nothing in this wrapper uses the flag
			// itself.
			get { if( ocx == null ) throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet); return ocx.TranslateOemChar; }
			set {    if( ocx == null ) throw new AxHost.InvalidActiveXStateException("TranslateOemChar",AxHost.ActiveXInvokeKind.PropertySet);    ocx.TranslateOemChar = value; }
		}

		#endregion //TranslateOemChar


		#region property ArchiveDate

		[DispId(265),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual Int32 ArchiveDate
		{
			// Read-only: there is no setter, so assigning ArchiveDate does not compile. The Int32
			// is returned exactly as the control gives it.
			get { if( ocx == null ) throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet); return ocx.ArchiveDate; }
		}

		#endregion //ArchiveDate


		#region property Attributes

		[DispId(286),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual  Int32 Attributes
		{
			// Raw Int32 attribute value; GetAttributeState and SetAttributeState below take the
			// typed ztvFileAttr enum instead, and both reach the control.
			get { if( ocx == null ) throw new AxHost.InvalidActiveXStateException("Attributes", AxHost.ActiveXInvokeKind.PropertyGet); return ocx.Attributes; }
			set {    if( ocx == null ) throw new AxHost.InvalidActiveXStateException("Attributes",AxHost.ActiveXInvokeKind.PropertySet);    ocx.Attributes = value; }
		}

		#endregion //Attributes


		#region property Cancel

		[DispId(235),
		DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual  bool Cancel
		{
			// Readable and writable; the wrapper only forwards the value and does not stop any
			// work in progress itself.
			get { if( ocx == null ) throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet); return ocx.Cancel; }
			set {    if( ocx == null ) throw new AxHost.InvalidActiveXStateException("Cancel",AxHost.ActiveXInvokeKind.PropertySet);    ocx.Cancel = value; }
		}

		#endregion //Cancel


		#region event OnError

		/// <summary>
		/// Private backing delegate for OnError; it is null until the first handler subscribes and
		/// returns to null when the last one is removed.
		/// </summary>
		IArchiveEditorXEvents_OnErrorEventHandler OnErrorEvent;

		public event IArchiveEditorXEvents_OnErrorEventHandler OnError
		{
			// Synchronized makes the add and remove accessors lock on this instance, so concurrent
			// subscriptions cannot lose a handler while the delegate is combined.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add    { OnErrorEvent += value;}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { OnErrorEvent -= value; }
		}
		#endregion //event OnError

		#region event OnGetCompressedFileName

		/// <summary>
		/// Backing delegate for OnGetCompressedFileName, guarded by the same locked accessors as
		/// OnError.
		/// </summary>
		IArchiveEditorXEvents_OnGetCompressedFileNameEventHandler OnGetCompressedFileNameEvent;

		public event IArchiveEditorXEvents_OnGetCompressedFileNameEventHandler OnGetCompressedFileName
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add    { OnGetCompressedFileNameEvent += value;}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { OnGetCompressedFileNameEvent -= value; }
		}
		#endregion //event OnGetCompressedFileName

		#region event OnBatchSkipFile

		/// <summary>
		/// Backing delegate for OnBatchSkipFile; its arguments carry a skipChange flag a handler
		/// can set.
		/// </summary>
		IArchiveEditorXEvents_OnBatchSkipFileEventHandler OnBatchSkipFileEvent;

		public event IArchiveEditorXEvents_OnBatchSkipFileEventHandler OnBatchSkipFile
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add    { OnBatchSkipFileEvent += value;}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { OnBatchSkipFileEvent -= value; }
		}
		#endregion //event OnBatchSkipFile

		#region event OnElapsedTime

		/// <summary>
		/// Backing delegate for the editor's elapsed-time event, distinct from the IArc2ArcX
		/// elapsed-time argument type above.
		/// </summary>
		IArchiveEditorXEvents_OnElapsedTimeEventHandler OnElapsedTimeEvent;

		public event IArchiveEditorXEvents_OnElapsedTimeEventHandler OnElapsedTime
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add    { OnElapsedTimeEvent += value;}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove { OnElapsedTimeEvent -= value; }
		}
		#endregion //event OnElapsedTime

		#region method ArchiveChanged

		/// <summary>
		/// Returns the control's answer directly; the wrapper keeps no change tracking of its own.
		/// </summary>
		public virtual bool ArchiveChanged()
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("ArchiveChanged", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.ArchiveChanged();
		}
		#endregion //method ArchiveChanged

		#region method BatchRenameFiles

		/// <summary>
		/// The three strings go to the control as given, and its Int32 result comes back unchanged.
		/// </summary>
		public virtual Int32 BatchRenameFiles(String oldSpec, String newSpec, String path)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("BatchRenameFiles", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.BatchRenameFiles(oldSpec, newSpec, path);
		}
		#endregion //method BatchRenameFiles

		#region method GetFileCount

		public virtual Int32 GetFileCount()
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("GetFileCount", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.GetFileCount();
		}
		#endregion //method GetFileCount

		#region method RestoreRecord

		/// <summary>
		/// The index goes to the control unchecked, so its valid range is whatever the control
		/// accepts.
		/// </summary>
		public virtual bool RestoreRecord(Int32 index)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("RestoreRecord", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.RestoreRecord(index);
		}
		#endregion //method RestoreRecord

		#region method CommitUpdates

		/// <summary>
		/// Forwards with no ordering check, so any required sequence of StartEdit, edits, then
		/// CommitUpdates or RollBack is enforced, if at all, by the control.
		/// </summary>
		public virtual void CommitUpdates()
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("CommitUpdates", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.CommitUpdates();
		}
		#endregion //method CommitUpdates

		#region method RollBack

		/// <summary>
		/// Like CommitUpdates, returns nothing; failures can only show up as exceptions from the
		/// COM call or through events.
		/// </summary>
		public virtual void RollBack()
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("RollBack", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.RollBack();
		}
		#endregion //method RollBack

		#region method AboutBox

		/// <summary>
		/// Also the target of the about-box delegate registered in the constructor.
		/// </summary>
		public virtual void AboutBox()
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.AboutBox();
		}
		#endregion //method AboutBox

		#region method IsInitialized

		/// <summary>
		/// Throws rather than returning false when ocx is null, so callers cannot use it to probe
		/// whether the wrapper is attached.
		/// </summary>
		public virtual bool IsInitialized()
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("IsInitialized", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.IsInitialized();
		}
		#endregion //method IsInitialized

		#region method GetAttributeState

		public virtual bool GetAttributeState(ZTVXSuite.ztvFileAttr attr)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("GetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.GetAttributeState(attr);
		}
		#endregion //method GetAttributeState

		#region method GetZtvStr

		/// <summary>
		/// Turns an Int32 code into the control's string for it, for example the eCode delivered
		/// with OnError.
		/// </summary>
		public virtual string GetZtvStr(Int32 code)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.GetZtvStr(code);
		}
		#endregion //method GetZtvStr

		#region method get_FileAttr

		/// <summary>
		/// Indexed properties of the COM interface appear as get_ and set_ method pairs, because C#
		/// cannot declare named properties with parameters.
		/// </summary>
		public virtual Int32 get_FileAttr(Int32 index)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("get_FileAttr", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_FileAttr(index);
		}
		#endregion //method get_FileAttr

		#region method set_FileAttr

		public virtual void set_FileAttr(Int32 index, Int32 value)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("set_FileAttr", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_FileAttr(index, value);
		}
		#endregion //method set_FileAttr

		#region method get_FileName

		/// <summary>
		/// Returns the name the control holds for the given index, including any edit made through
		/// set_FileName and not yet committed.
		/// </summary>
		public virtual string get_FileName(Int32 index)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("get_FileName", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_FileName(index);
		}
		#endregion //method get_FileName

		#region method set_FileName

		public virtual void set_FileName(Int32 index, String value)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("set_FileName", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_FileName(index, value);
		}
		#endregion //method set_FileName

		#region method get_FileDateTime

		/// <summary>
		/// The COM date comes back as a .NET DateTime through the interop signature.
		/// </summary>
		public virtual DateTime get_FileDateTime(Int32 index)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("get_FileDateTime", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.get_FileDateTime(index);
		}
		#endregion //method get_FileDateTime

		#region method set_FileDateTime

		public virtual void set_FileDateTime(Int32 index, DateTime value)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("set_FileDateTime", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.set_FileDateTime(index, value);
		}
		#endregion //method set_FileDateTime

		#region method RecordChanged

		/// <summary>
		/// Per-record counterpart of ArchiveChanged, forwarded with the index unchecked.
		/// </summary>
		public virtual bool RecordChanged(Int32 index)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("RecordChanged", AxHost.ActiveXInvokeKind.MethodInvoke);
			return ocx.RecordChanged(index);
		}
		#endregion //method RecordChanged

		#region method SetAttributeState

		/// <summary>
		/// Typed counterpart of writing the Attributes property, one attribute flag at a time.
		/// </summary>
		public virtual void SetAttributeState(ZTVXSuite.ztvFileAttr attr, bool value)
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("SetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.SetAttributeState(attr, value);
		}
		#endregion //method SetAttributeState

		#region method StartEdit

		/// <summary>
		/// Forwarded with no local state, so calling it twice is handled however the control
		/// handles it.
		/// </summary>
		public virtual void StartEdit()
		{
			if( ocx == null ) throw new AxHost.InvalidActiveXStateException("StartEdit", AxHost.ActiveXInvokeKind.MethodInvoke);
			ocx.StartEdit();
		}
		#endregion //method StartEdit

		#region "CreateSink() implementation"

		/// <summary>
		/// Both fields are set only in CreateSink; cookie is the handle DetachSink later uses to
		/// disconnect.
		/// </summary>
		AxArchiveEditorXEventMulticaster eventMulticaster;
		AxHost.ConnectionPointCookie cookie;
		/// <summary>
		/// AxHost calls this once the control exists. The multicaster receives this wrapper so it
		/// can reach the Raise methods, and the cookie subscribes it to the IArchiveEditorXEvents
		/// connection point. If either step throws, the exception is discarded and no events reach
		/// subscribers.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxArchiveEditorXEventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(ZTVXSuite.IArchiveEditorXEvents));
			}
			catch (Exception) 
			{
			}
		}

		#endregion

		#region "DetachSink() implementation"

		/// <summary>
		/// If cookie is still null because CreateSink failed, the NullReferenceException is caught
		/// here along with any COM error from Disconnect.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch (Exception) 
			{
			}
		}

		#endregion

		#region "AttachInterfaces() implementation"
		// attach interface objects to your properties here.
		protected override void AttachInterfaces()
		{
			// GetOcx returns the hosted COM object; if the cast to IArchiveEditorX fails, ocx
			// stays null and every member above then throws InvalidActiveXStateException.
			try
			{
				ocx = (ZTVXSuite.IArchiveEditorX)GetOcx();
			}
			catch (Exception)
			{
			}
		}

		#endregion

		/// <summary>
		/// The one link to the control; it stays null until AttachInterfaces succeeds.
		/// </summary>
		private ZTVXSuite.IArchiveEditorX ocx = null;

		#region "Raise events implementation"

		/// <summary>
		/// Internal, so only code in this assembly can raise the event. With no subscribers it does
		/// nothing; otherwise handlers run in subscription order with sender and e passed on
		/// unchanged.
		/// </summary>
		internal void RaiseOnOnError(object sender, IArchiveEditorXEvents_OnErrorEvent e)
		{
			if (OnErrorEvent!= null) 
				OnErrorEvent(sender, e);
		}
		/// <summary>
		/// Same null-check-then-invoke pattern for OnGetCompressedFileName.
		/// </summary>
		internal void RaiseOnOnGetCompressedFileName(object sender, IArchiveEditorXEvents_OnGetCompressedFileNameEvent e)
		{
			if (OnGetCompressedFileNameEvent!= null) 
				OnGetCompressedFileNameEvent(sender, e);
		}
		/// <summary>
		/// Handlers receive the same argument object, so a skipChange set by one handler is visible
		/// to later handlers and to the caller.
		/// </summary>
		internal void RaiseOnOnBatchSkipFile(object sender, IArchiveEditorXEvents_OnBatchSkipFileEvent e)
		{
			if (OnBatchSkipFileEvent!= null) 
				OnBatchSkipFileEvent(sender, e);
		}
		/// <summary>
		/// Raises OnElapsedTime with the editor's own argument type.
		/// </summary>
		internal void RaiseOnOnElapsedTime(object sender, IArchiveEditorXEvents_OnElapsedTimeEvent e)
		{
			if (OnElapsedTimeEvent!= null) 
				OnElapsedTimeEvent(sender, e);
		}
		#endregion //"Raise events implementation"

	}

	// optional parameters event argument classes

	public class IArchiveEditorXEvents_OnErrorEvent
	{ 
		/// <summary>
		/// eCode is an Int32 that GetZtvStr accepts; volumeID is stored here as a string.
		/// </summary>
		public string fileName;
		public string extendedMsg;
		public string volumeID;
		public Int32 eCode;
		public IArchiveEditorXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, Int32 eCode)
		{
			this.fileName = fileName;
			this.extendedMsg = extendedMsg;
			this.volumeID = volumeID;
			this.eCode = eCode;
		}
	}

	public class IArchiveEditorXEvents_OnBatchSkipFileEvent
	{ 
		/// <summary>
		/// Holds the old and new names, the record index and a mutable skipChange flag for one file
		/// in a batch rename.
		/// </summary>
		public string oldFileName;
		public string newFileName;
		public Int32 index;
		public bool skipChange;
		public IArchiveEditorXEvents_OnBatchSkipFileEvent(string oldFileName, string newFileName, Int32 index, bool skipChange)
		{
			this.oldFileName = oldFileName;
			this.newFileName = newFileName;
			this.index = index;
			this.skipChange = skipChange;
		}
	}

	public class IArchiveEditorXEvents_OnElapsedTimeEvent
	{ 
		/// <summary>
		/// Same shape as the IArc2ArcX elapsed-time class, but a separate type, so instances of one
		/// cannot be passed where the other is expected.
		/// </summary>
		public float elapsedTime;
		public IArchiveEditorXEvents_OnElapsedTimeEvent(float elapsedTime)
		{
			this.elapsedTime = elapsedTime;
		}
	}

} //end of root namespace
