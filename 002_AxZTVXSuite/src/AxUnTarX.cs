/*
 * Wraps a COM control exposing the IUnTarX interface in a Windows Forms AxHost so it can sit on a
 * form and be driven from .NET code. AxHost creates the COM object from the CLSID given to the
 * base constructor, and AttachInterfaces then casts it into the ocx field. Every property and
 * method forwards to ocx and throws InvalidActiveXStateException while that field is null, so no
 * member works until the control has been created and attached. CreateSink advises an
 * AxUnTarXEventMulticaster on the IUnTarXEvents connection point, DetachSink disconnects it, and
 * the internal RaiseOn methods fire the matching public events. The small classes at the end carry
 * event data as public fields set by their constructors.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Drawing.Design;
using System.Windows.Forms;
using ZTVXSuite;

namespace AxZTVXSuite 
{
		///<summary>
		///An Activex control wrapping the UnTarX ActiveX class.
		///</summary>
		[AxHost.ClsidAttribute("{0c5f5c64-5f15-437c-96d3-97edc7b35225}")]
		[DesignTimeVisible(true)]
		public class AxUnTarX : AxHost 
		{
			/// <summary>
			/// Stays null until AttachInterfaces casts the hosted object successfully; every
			/// forwarding member checks it first and throws InvalidActiveXStateException instead of
			/// a NullReferenceException.
			/// </summary>
			private ZTVXSuite.IUnTarX ocx = null;
			/// <summary>
			/// Built in CreateSink with a reference back to this control and handed to the
			/// connection point as the event receiver.
			/// </summary>
			private AxUnTarXEventMulticaster eventMulticaster = null;
			/// <summary>
			/// Set only when CreateSink connects; if that attempt throws, it stays null and the
			/// later Disconnect call in DetachSink throws, which its catch swallows.
			/// </summary>
			private AxHost.ConnectionPointCookie cookie;
			
			/// <summary>
			/// The GUID string is the same CLSID as the class attribute; AxHost uses it to create
			/// the COM object when the control's handle is created.
			/// </summary>
			public AxUnTarX() : base("0c5f5c64-5f15-437c-96d3-97edc7b35225")
			{
				// Registers AboutBox so the designer's About command reaches the COM control's own
				// dialog through this wrapper.
				SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
			}
			
			/// <summary>
			/// Hidden serialization keeps the designer from writing this value into generated form
			/// code, so it must be set at run time after the control exists. The getter and setter
			/// report PropertyGet or PropertySet in the exception, and DispId 201 ties the member
			/// to the COM dispatch id.
			/// </summary>
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(201)]
			public virtual ZTVXSuite.ztvArcType ArcType
			{
				get
				{
					if (this.ocx == null) 
					{
						// Thrown when the control is not yet created or AttachInterfaces failed
						// its cast; the same guard repeats in every member below.
						throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.ArcType;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.ArcType = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(202)]
			public virtual bool ConfirmOverwrites
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.ConfirmOverwrites;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.ConfirmOverwrites = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(203)]
			public virtual bool CreateStoredDirs
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("CreateStoredDirs", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.CreateStoredDirs;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("CreateStoredDirs", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.CreateStoredDirs = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(204)]
			public virtual ZTVXSuite.ztvDateAttribute DateAttribute
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.DateAttribute;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.DateAttribute = value;
				}
			}


			/// <summary>
			/// The string passes to the COM control as given, with no check here for null, empty or
			/// missing directories.
			/// </summary>
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(205)]
			public virtual string ExtractDir
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ExtractDir", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.ExtractDir;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ExtractDir", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.ExtractDir = value;
				}
			}


			/// <summary>
			/// Browsable(false) also hides this string list from the property grid; it and
			/// ExcludeSpec are the only members marked that way. The getter returns the COM
			/// IStrings object itself.
			/// </summary>
			[Browsable(false)]
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(206)]
			public virtual StdVCL.IStrings FileSpec
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.FileSpec;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.FileSpec = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(207)]
			public virtual ZTVXSuite.ztvOverwriteMode OverwriteMode
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("OverwriteMode", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.OverwriteMode;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("OverwriteMode", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.OverwriteMode = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(208)]
			public virtual bool RestoreFileAttr
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("RestoreFileAttr", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.RestoreFileAttr;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("RestoreFileAttr", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.RestoreFileAttr = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(209)]
			public virtual bool UseStoredDirs
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("UseStoredDirs", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.UseStoredDirs;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("UseStoredDirs", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.UseStoredDirs = value;
				}
			}


			/// <summary>
			/// Read-only: there is no setter, and its DispId 263 falls outside the 201 to 209 run
			/// used by the neighbouring settings.
			/// </summary>
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(263)]
			public virtual string VolumeName
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("VolumeName", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.VolumeName;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(215)]
			public virtual string ArchiveFile
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.ArchiveFile;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.ArchiveFile = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(216)]
			public virtual ZTVXSuite.ztvCpuType CpuType
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.CpuType;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.CpuType = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(217)]
			public virtual bool RecurseDirs
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.RecurseDirs;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.RecurseDirs = value;
				}
			}


			/// <summary>
			/// No local flag is kept; each read or write goes straight to the COM control, so the
			/// value reflects whatever the control holds at that moment.
			/// </summary>
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(242)]
			public virtual bool Cancel
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.Cancel;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.Cancel = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(248)]
			public virtual string FileName
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.FileName;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.FileName = value;
				}
			}


			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(265)]
			public virtual bool TranslateOemChar
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.TranslateOemChar;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.TranslateOemChar = value;
				}
			}


			/// <summary>
			/// Read-only int returned unchanged from the COM control; any conversion to a date is
			/// left to the caller.
			/// </summary>
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(268)]
			public virtual int ArchiveDate
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.ArchiveDate;
				}
			}


			/// <summary>
			/// Same pattern as FileSpec: a COM string list hidden from both the property grid and
			/// designer serialization.
			/// </summary>
			[Browsable(false)]
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
			[DispId(211)]
			public virtual StdVCL.IStrings ExcludeSpec
			{
				get
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertyGet);
					}
					return this.ocx.ExcludeSpec;
				}
				set
				{
					if (this.ocx == null) 
					{
						throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertySet);
					}
					this.ocx.ExcludeSpec = value;
				}
			}

			
			/// <summary>
			/// Plain EventHandler events, unlike the rest, which use the IUnTarXEvents delegate
			/// types; each is fired only through its RaiseOn method below.
			/// </summary>
			public event EventHandler OnActivate;


			public event EventHandler OnDeactivate;


			public event IUnTarXEvents_OnProgressEventHandler OnProgress;


			public event IUnTarXEvents_OnBeginEventHandler OnBegin;


			public event IUnTarXEvents_OnEndEventHandler OnEnd;


			public event IUnTarXEvents_OnErrorEventHandler OnError;


			public event IUnTarXEvents_OnFileExistsEventHandler OnFileExists;


			public event IUnTarXEvents_OnRenameFileEventHandler OnRenameFile;


			public event IUnTarXEvents_OnElapsedTimeEventHandler OnElapsedTime;

			public event IUnTarXEvents_OnExcludeFileEventHandler OnExcludeFile;

			/// <summary>
			/// Returns the COM method's int result unchanged; this wrapper adds nothing but the
			/// null guard.
			/// </summary>
			public virtual int Extract()
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("Extract", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				return this.ocx.Extract();
			}


			public virtual string ArcTypeName()
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				return this.ocx.ArcTypeName();
			}


			/// <summary>
			/// The file name is passed to the COM control unchanged; no path or null check happens
			/// here.
			/// </summary>
			public virtual string GetFileType(string fileName)
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("GetFileType", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				return this.ocx.GetFileType(fileName);
			}


			/// <summary>
			/// Also reached through the delegate registered in the constructor, so the designer's
			/// About command throws the same exception while the control is not attached.
			/// </summary>
			public virtual void AboutBox()
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				this.ocx.AboutBox();
			}


			public virtual int Count()
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("Count", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				return this.ocx.Count();
			}


			/// <summary>
			/// The int code is forwarded as is and the COM control's string returned.
			/// </summary>
			public virtual string GetZtvStr(int code)
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				return this.ocx.GetZtvStr(code);
			}


			public virtual string ExtractToString()
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("ExtractToString", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				return this.ocx.ExtractToString();
			}


			/// <summary>
			/// Returns the COM result typed as object; callers must cast it to whatever the control
			/// actually returns.
			/// </summary>
			public virtual object ExtractToMem()
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("ExtractToMem", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				return this.ocx.ExtractToMem();
			}


			/// <summary>
			/// Both arguments go to the COM control unchanged; ptr is a 32-bit int.
			/// </summary>
			public virtual void ExtractToPointer(string fName, int ptr)
			{
				if (this.ocx == null) 
				{
					throw new AxHost.InvalidActiveXStateException("ExtractToPointer", AxHost.ActiveXInvokeKind.MethodInvoke);
				}
				this.ocx.ExtractToPointer(fName, ptr);
			}


			/// <summary>
			/// AxHost calls this once the COM control is running. Any failure is swallowed, which
			/// leaves cookie null and no event from the control reaching this wrapper, without any
			/// error surfacing.
			/// </summary>
			protected override void CreateSink()
			{
				try 
				{
					eventMulticaster = new AxUnTarXEventMulticaster(this);
					// The multicaster must exist before this line, since the cookie advises it on
					// the IUnTarXEvents connection point of ocx; if ocx is null or lacks that
					// point, the constructor throws and the catch hides it.
					cookie = new AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(ZTVXSuite.IUnTarXEvents));
				}
				catch (Exception) 
				{
				}
			}
			

			/// <summary>
			/// AxHost calls this before tearing the control down; Disconnect unadvises the sink,
			/// and any failure, including a null cookie after a failed CreateSink, is swallowed.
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


			/// <summary>
			/// If the hosted object does not implement IUnTarX, the cast throws and is swallowed,
			/// leaving ocx null so every later member call throws InvalidActiveXStateException.
			/// </summary>
			protected override void AttachInterfaces()
			{
				try 
				{
					this.ocx = (ZTVXSuite.IUnTarX) this.GetOcx();
				}
				catch (Exception) 
				{
				}
			}

			/// <summary>
			/// Each RaiseOn method checks for subscribers first, so raising an event with no
			/// handlers attached does nothing rather than throwing a NullReferenceException.
			/// </summary>
			internal void RaiseOnOnActivate(object sender, EventArgs e) 
			{
				if (OnActivate != null) 
				{
					OnActivate(sender, e);
				}
			}

			internal void RaiseOnOnDeactivate(object sender, EventArgs e) 
			{
				if (OnDeactivate != null) 
				{
					OnDeactivate(sender, e);
				}
			}

			/// <summary>
			/// Passes the sender and argument object through untouched; the handler sees the same
			/// instance the caller built.
			/// </summary>
			internal void RaiseOnOnProgress(object sender, IUnTarXEvents_OnProgressEvent e)
			{
				if (OnProgress != null) 
				{
					OnProgress(sender, e);
				}
			}
			
			internal void RaiseOnOnBegin(object sender, IUnTarXEvents_OnBeginEvent e)
			{
				if (OnBegin != null) 
				{
					OnBegin(sender, e);
				}
			}
			
			internal void RaiseOnOnEnd(object sender, IUnTarXEvents_OnEndEvent e)
			{
				if (OnEnd != null) 
				{
					OnEnd(sender, e);
				}
			}
			
			internal void RaiseOnOnError(object sender, IUnTarXEvents_OnErrorEvent e)
			{
				if (OnError != null) 
				{
					OnError(sender, e);
				}
			}
			
			/// <summary>
			/// Handlers receive the argument object itself, so any of its public fields they write
			/// are visible to the caller afterwards.
			/// </summary>
			internal void RaiseOnOnFileExists(object sender, IUnTarXEvents_OnFileExistsEvent e)
			{
				if (OnFileExists != null) 
				{
					OnFileExists(sender, e);
				}
			}
			
			internal void RaiseOnOnRenameFile(object sender, IUnTarXEvents_OnRenameFileEvent e)
			{
				if (OnRenameFile != null) 
				{
					OnRenameFile(sender, e);
				}
			}
			
			internal void RaiseOnOnElapsedTime(object sender, IUnTarXEvents_OnElapsedTimeEvent e)
			{
				if (OnElapsedTime != null) 
				{
					OnElapsedTime(sender, e);
				}
			}
			
			internal void RaiseOnOnExcludeFile(object sender, IUnTarXEvents_OnExcludeFileEvent e)
			{
				if (OnExcludeFile != null) 
				{
					OnExcludeFile(sender, e);
				}
			}

		}

	///
	/// Summary for IUnTarXEvents_OnProgressEvent
	///
	public class IUnTarXEvents_OnProgressEvent 
	{

		/// <summary>
		/// Both progress values are 16-bit shorts taken directly from the constructor arguments.
		/// </summary>
		public short progressByFile;
		public short progressByArchive;
		public IUnTarXEvents_OnProgressEvent(short progressByFile, short progressByArchive) {
			this.progressByFile = progressByFile;
			this.progressByArchive = progressByArchive;
		}
	}

	///
	/// Summary for IUnTarXEvents_OnBeginEvent
	///
	public class IUnTarXEvents_OnBeginEvent 
	{

		/// <summary>
		/// Holds the three values passed to the constructor; handlers read them as public fields
		/// rather than properties.
		/// </summary>
		public string fileName;
		public int count;
		public bool extract;
		public IUnTarXEvents_OnBeginEvent(string fileName, int count, bool extract) {
			this.fileName = fileName;
			this.count = count;
			this.extract = extract;
		}
	}

	///
	/// Summary for IUnTarXEvents_OnEndEvent
	///
	public class IUnTarXEvents_OnEndEvent 
	{

		public string fileName;
		/// <summary>
		/// The field name keeps the odd casing produced for the COM parameter, so code reading it
		/// must use cRC_PASS exactly.
		/// </summary>
		public bool cRC_PASS;
		public IUnTarXEvents_OnEndEvent(string fileName, bool cRC_PASS) {
			this.fileName = fileName;
			this.cRC_PASS = cRC_PASS;
		}
	}

	///
	/// Summary for IUnTarXEvents_OnErrorEvent
	///
	public class IUnTarXEvents_OnErrorEvent 
	{

		/// <summary>
		/// Four values copied from the constructor, with the int error code stored alongside the
		/// strings.
		/// </summary>
		public string fileName;
		public string extendedMsg;
		public string volumeID;
		public int eCode;
		public IUnTarXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode) {
			this.fileName = fileName;
			this.extendedMsg = extendedMsg;
			this.volumeID = volumeID;
			this.eCode = eCode;
		}
	}

	///
	/// Summary for IUnTarXEvents_OnFileExistsEvent
	///
	public class IUnTarXEvents_OnFileExistsEvent 
	{

		/// <summary>
		/// Besides the two names, this carries the file size as a 32-bit int, its date as a
		/// DateTime and the control's overwrite mode, all assignable by a handler.
		/// </summary>
		public string fileName;
		public string newFileName;
		public int fSize;
		public DateTime fDate;
		public ztvOverwriteMode overwriteMode;
		public IUnTarXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, DateTime fDate, ztvOverwriteMode overwriteMode) {
			this.fileName = fileName;
			this.newFileName = newFileName;
			this.fSize = fSize;
			this.fDate = fDate;
			this.overwriteMode = overwriteMode;
		}
	}

	///
	/// Summary for IUnTarXEvents_OnRenameFileEvent
	///
	public class IUnTarXEvents_OnRenameFileEvent 
	{

		/// <summary>
		/// The old and new names are both kept, so a handler can read the original and replace
		/// newFileName.
		/// </summary>
		public string fileName;
		public string newFileName;
		public IUnTarXEvents_OnRenameFileEvent(string fileName, string newFileName) {
			this.fileName = fileName;
			this.newFileName = newFileName;
		}
	}

	///
	/// Summary for IUnTarXEvents_OnElapsedTimeEvent
	///
	public class IUnTarXEvents_OnElapsedTimeEvent 
	{

		/// <summary>
		/// A single float copied unchanged from the constructor argument.
		/// </summary>
		public float elapsedTime;
		public IUnTarXEvents_OnElapsedTimeEvent(float elapsedTime) {
			this.elapsedTime = elapsedTime;
		}
	}
}
