/*
 * Wraps an ActiveX control as a Windows Forms control so that .NET code can use its properties,
 * methods and events. AxHost creates the underlying control, and AttachInterfaces casts it to the
 * IFindFileX interface and stores it in the ocx field. Every property and method forwards to ocx
 * and throws InvalidActiveXStateException while that field is still null. For events, CreateSink
 * connects a multicaster object to the control's IFindFileXEvents connection point, and the
 * internal RaiseOn methods pass each call on to the handlers stored in the private delegate fields
 * behind the public events.
 */
namespace AxZTVXSuite
{
    using StdVCL;
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// DesignTimeVisible(true) lets the Forms designer show the control. The class id in
    /// ClsidAttribute is the same GUID the constructor passes to AxHost, so the two must be changed
    /// together or not at all.
    /// </summary>
    [ DesignTimeVisible(true) ]
    [ AxHost.ClsidAttribute("{37346ddf-25c3-42c3-99ac-7c3d67d5b3c4}")]
    public class AxFindFileX : AxHost
    {
        /// <summary>
        /// Typed reference to the hosted control. It is null until AttachInterfaces succeeds, and
        /// every forwarding member checks it first, so no property or method can be used before
        /// then.
        /// </summary>
        private ZTVXSuite.IFindFileX ocx;
        /// <summary>
        /// Sink object handed to the connection point in CreateSink. Holding it in a field keeps it
        /// referenced for as long as the wrapper lives.
        /// </summary>
        private AxFindFileXEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle returned when the sink is connected. DetachSink uses it to disconnect, and it
        /// stays null if the connection attempt in CreateSink threw.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Each of these delegate fields is the backing store for the public event of the same
        /// name. A field is null while the event has no handlers, which is why every RaiseOn method
        /// tests it before invoking.
        /// </summary>
        private EventHandler onActivate;
        private EventHandler onDeactivate;
        /// <summary>
        /// Events whose data carries values use typed handler delegates with a matching event-args
        /// class, while events with no data use plain EventHandler.
        /// </summary>
        private AxZTVXSuite.IFindFileXEvents_OnChangeDirEventHandler onChangeDir;
        private AxZTVXSuite.IFindFileXEvents_OnCurrentDirEventHandler onCurrentDir;
        private AxZTVXSuite.IFindFileXEvents_OnCurrentFileEventHandler onCurrentFile;
        private EventHandler onExtractActivate;
        private AxZTVXSuite.IFindFileXEvents_OnExtractBeginEventHandler onExtractBegin;
        private EventHandler onExtractDeactivate;
        private AxZTVXSuite.IFindFileXEvents_OnExtractEndEventHandler onExtractEnd;
        private AxZTVXSuite.IFindFileXEvents_OnErrorEventHandler onError;
        private EventHandler onFoundFile;
        private AxZTVXSuite.IFindFileXEvents_OnCurrentArchiveEventHandler onCurrentArchive;
        private AxZTVXSuite.IFindFileXEvents_OnGetPasswordEventHandler onGetPassword;
        private AxZTVXSuite.IFindFileXEvents_OnGetZipFirstDiskEventHandler onGetZipFirstDisk;
        private AxZTVXSuite.IFindFileXEvents_OnGetZipNextDiskEventHandler onGetZipNextDisk;
        private AxZTVXSuite.IFindFileXEvents_OnGetZipLastDiskEventHandler onGetZipLastDisk;
        private AxZTVXSuite.IFindFileXEvents_OnProgressEventHandler onProgress;
        private AxZTVXSuite.IFindFileXEvents_OnElapsedTimeEventHandler onElapsedTime;
    
        /// <summary>
        /// Passing the class id string tells AxHost which COM class to instantiate; the control
        /// itself is created later by AxHost, not here.
        /// </summary>
        public AxFindFileX() : 
                base("37346ddf-25c3-42c3-99ac-7c3d67d5b3c4")
        {
            // Registers AboutBox with AxHost so the host's About-box request reaches the control.
            // AboutBox still throws if the control has not been attached yet.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }
    
        /// <summary>
        /// DispId records the dispatch id of the matching control member (0xcb is 203).
        /// DesignerSerializationVisibility.Hidden stops the Forms designer from writing this value
        /// into generated initialization code, so it must be set at run time.
        /// </summary>
        [
        DispId(0xcb)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ParentArchive
        {
            // Each accessor follows one guard pattern: if ocx is null, it throws with the member
            // name and the access kind (PropertyGet, PropertySet or MethodInvoke) so the caller
            // sees which access failed. Otherwise it forwards directly to the control.
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ParentArchive", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ParentArchive;
            }
            // The value goes to the control unchanged; this wrapper adds no validation, so an
            // empty or null string reaches the control as given.
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ParentArchive", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ParentArchive = value;
            }
        }
    
        /// <summary>
        /// Read/write string forwarded to the control, with dispatch id 0xcc (204).
        /// </summary>
        [
        DispId(0xcc)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DirSpec
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DirSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DirSpec;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DirSpec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DirSpec = value;
            }
        }
    
        /// <summary>
        /// The dispatch id is written in decimal here: 210 equals 0xd2, while most neighbouring
        /// members use hex, for example RootDir at 0xd1 (209).
        /// </summary>
        [
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [
        DispId(210)]
        public virtual bool IncludeHiddenDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeHiddenDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeHiddenDirs = value;
            }
        }
    
        /// <summary>
        /// Browsable(false) hides this property from the property grid as well as from designer
        /// serialization. Its type is the StdVCL IStrings COM interface, so the getter returns
        /// whatever object the control hands back, and the setter passes a reference rather than a
        /// list of strings.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0xd6)]
        [Browsable(false)]
        public virtual StdVCL.IStrings Passwords
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Passwords", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Passwords;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Passwords", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Passwords = value;
            }
        }
    
        /// <summary>
        /// Read/write bool forwarded to the control, with dispatch id 0xce (206).
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0xce)]
        public virtual bool RecurseNestedArchives
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseNestedArchives", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseNestedArchives;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseNestedArchives", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseNestedArchives = value;
            }
        }
    
        /// <summary>
        /// Read/write bool with dispatch id 0xcf (207), adjacent to RecurseNestedArchives at 0xce.
        /// </summary>
        [
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [
        DispId(0xcf)]
        public virtual bool RecurseNestedProtectedArchives
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseNestedProtectedArchives", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseNestedProtectedArchives;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseNestedProtectedArchives", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseNestedProtectedArchives = value;
            }
        }
    
        /// <summary>
        /// Decimal dispatch id again: 208 equals 0xd0, which falls between 0xcf above and RootDir's
        /// 0xd1 below.
        /// </summary>
        [
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [
        DispId(208)]
        public virtual bool RecurseDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseDirs = value;
            }
        }
    
        /// <summary>
        /// Read/write string with dispatch id 0xd1 (209).
        /// </summary>
        [
        DispId(0xd1)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string RootDir
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RootDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RootDir;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RootDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RootDir = value;
            }
        }
    
        /// <summary>
        /// The int is passed as is with no range check in the wrapper, so zero, negative or very
        /// large values reach the control untouched, and any limit lies with the control.
        /// </summary>
        [DispId(0xd5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ZipCmntBufSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZipCmntBufSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZipCmntBufSize;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ZipCmntBufSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZipCmntBufSize = value;
            }
        }
    
        /// <summary>
        /// Read/write bool. Unlike most members it can be both read and written through the
        /// wrapper, at dispatch id 0xeb (235).
        /// </summary>
        [
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [
        DispId(0xeb)]
        public virtual bool Cancel
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cancel;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Cancel = value;
            }
        }
    
        /// <summary>
        /// Get-only: there is no setter, so an assignment to this property will not compile.
        /// Reading it still throws if the control is not attached.
        /// </summary>
        [
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [
        DispId(0xed)]
        public virtual int CRC
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CRC", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CRC;
            }
        }
    
        /// <summary>
        /// The interop interface already exposes this value as System.DateTime, so no conversion
        /// happens in the wrapper. Compare ArchiveDate, which comes through as a plain int.
        /// </summary>
        [
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [
        DispId(0xee)]
        public virtual System.DateTime Date
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Date", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Date;
            }
        }
    
        /// <summary>
        /// Get-only bool with decimal dispatch id 240, which is 0xf0.
        /// </summary>
        [
        DispId(240)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Encrypted
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Encrypted", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Encrypted;
            }
        }
    
        /// <summary>
        /// Get-only int, while InternalAttr below is a ushort. Widening or narrowing between them
        /// is up to the caller, because the wrapper returns each in the interface's own type.
        /// </summary>
        [
        DispId(0xf3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ExternalAttr
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExternalAttr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExternalAttr;
            }
        }
    
        [
        DispId(0xf4)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FileName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileName;
            }
        }
    
        /// <summary>
        /// The ushort type comes from the interop interface; the value range is 0 to 65535, with no
        /// sign.
        /// </summary>
        [
        DispId(0xf5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ushort InternalAttr
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("InternalAttr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InternalAttr;
            }
        }
    
        /// <summary>
        /// Ratio is a short, the same type CalcRatio returns, so results of the two can be compared
        /// without a cast.
        /// </summary>
        [
        DispId(0xfb)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Ratio
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Ratio", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Ratio;
            }
        }
    
        /// <summary>
        /// String form of the value that wCompressionMethod returns as a short at dispatch id
        /// 0x104. The two are read independently through the control.
        /// </summary>
        [
        DispId(0xfc)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string sCompressionMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("sCompressionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.sCompressionMethod;
            }
        }
    
        /// <summary>
        /// Get-only string at dispatch id 0x103 (259).
        /// </summary>
        [
        DispId(0x103)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VolumeName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VolumeName;
            }
        }
    
        /// <summary>
        /// Numeric counterpart to sCompressionMethod; the wrapper does not map between the string
        /// and the short.
        /// </summary>
        [DispId(0x104)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wCompressionMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("wCompressionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.wCompressionMethod;
            }
        }
    
        /// <summary>
        /// Read/write bool at dispatch id 0x105 (261).
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x105)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TranslateOemChar;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TranslateOemChar = value;
            }
        }
    
        /// <summary>
        /// Returned as a raw int, unlike Date, which arrives as DateTime. Any decoding of this int
        /// into a date is left to the caller.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x108)]
        public virtual int ArchiveDate
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveDate;
            }
        }
    
        /// <summary>
        /// Read/write string at dispatch id 0x109 (265).
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x109)]
        public virtual string ArchiveFile
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveFile;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArchiveFile = value;
            }
        }
    
        /// <summary>
        /// Typed with the ztvArcType enum from the interop assembly. An out-of-range integer cast
        /// to the enum would be passed through unchecked, because the wrapper only forwards it.
        /// </summary>
        [
        DispId(0x10a)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArcType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArcType = value;
            }
        }
    
        /// <summary>
        /// Sizes come back as strings rather than numbers. This matches CalcRatio, which takes its
        /// two arguments as strings.
        /// </summary>
        [
        DispId(0xf8)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string PackedSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PackedSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PackedSize;
            }
        }
    
        /// <summary>
        /// Get-only string at dispatch id 0x102 (258); see PackedSize for why it is not numeric.
        /// </summary>
        [
        DispId(0x102)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string UnpackedSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UnpackedSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnpackedSize;
            }
        }
    
        /// <summary>
        /// Another IStrings property hidden from the property grid by Browsable(false). As with
        /// Passwords, the setter replaces the whole interface reference held by the control.
        /// </summary>
        [
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x11a)]
        [Browsable(false)]
        public virtual StdVCL.IStrings FileSpec
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileSpec;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileSpec = value;
            }
        }
    
        /// <summary>
        /// Get-only string at dispatch id 0x11d (285), the highest id in this class.
        /// </summary>
        [
        DispId(0x11d)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FileComment
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileComment", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileComment;
            }
        }
    
        /// <summary>
        /// Whole-mask view of attribute state as an int. GetAttributeState and SetAttributeState
        /// below work on single ztvFileAttr values instead.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x10d)]
        public virtual int Attributes
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Attributes", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Attributes;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Attributes", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Attributes = value;
            }
        }
    
        /// <summary>
        /// Companion mask to Attributes at dispatch id 0xc9 (201), matched by the
        /// GetAttributeExState and SetAttributeExState methods.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0xc9)]
        public virtual int AttributesEx
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AttributesEx", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AttributesEx;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AttributesEx", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AttributesEx = value;
            }
        }
    
        /// <summary>
        /// Get-only string at dispatch id 0xd8 (216).
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0xd8)]
        public virtual string CurArchive
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CurArchive", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurArchive;
            }
        }
    
        /// <summary>
        /// Third IStrings property. It is read/write and hidden from both the property grid and
        /// designer serialization.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0xcd)]
        [Browsable(false)]
        public virtual StdVCL.IStrings ArchiveExt
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveExt", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveExt;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveExt", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArchiveExt = value;
            }
        }
    
        /// <summary>
        /// Events use explicit add and remove accessors over the private delegate fields, so the
        /// RaiseOn methods can invoke those fields directly.
        /// </summary>
        public event EventHandler OnActivate
        {
            // Synchronized locks on this instance for the call. Two threads adding handlers at
            // once therefore cannot both read the old delegate and lose one of the combined
            // results.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine treats a null field as empty. Example: with the field null,
                // adding handler A stores A; adding B afterwards stores the list [A, B], which
                // runs A then B.
                this.onActivate = (EventHandler)Delegate.Combine(this.onActivate, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove removes the last matching occurrence and returns null once the
                // list is empty. Example: from [A, B], removing B leaves A, and removing A then
                // sets the field back to null.
                this.onActivate = (EventHandler)Delegate.Remove(this.onActivate, value);
            }
        }
    
        /// <summary>
        /// Same accessor pattern as OnActivate, storing handlers in onDeactivate.
        /// </summary>
        public event EventHandler OnDeactivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onDeactivate = (EventHandler)Delegate.Combine(this.onDeactivate, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onDeactivate = (EventHandler)Delegate.Remove(this.onDeactivate, value);
            }
        }
    
        /// <summary>
        /// Handlers receive an IFindFileXEvents_OnChangeDirEvent object rather than EventArgs, so
        /// subscribers must match the typed delegate signature.
        /// </summary>
        public event AxZTVXSuite.IFindFileXEvents_OnChangeDirEventHandler OnChangeDir
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onChangeDir = (AxZTVXSuite.IFindFileXEvents_OnChangeDirEventHandler)Delegate.Combine(this.onChangeDir, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onChangeDir = (AxZTVXSuite.IFindFileXEvents_OnChangeDirEventHandler)Delegate.Remove(this.onChangeDir, value);
            }
        }
    
        public event AxZTVXSuite.IFindFileXEvents_OnCurrentDirEventHandler OnCurrentDir
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onCurrentDir = (AxZTVXSuite.IFindFileXEvents_OnCurrentDirEventHandler)Delegate.Combine(this.onCurrentDir, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onCurrentDir = (AxZTVXSuite.IFindFileXEvents_OnCurrentDirEventHandler)Delegate.Remove(this.onCurrentDir, value);
            }
        }
    
        public event AxZTVXSuite.IFindFileXEvents_OnCurrentFileEventHandler OnCurrentFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onCurrentFile = (AxZTVXSuite.IFindFileXEvents_OnCurrentFileEventHandler)Delegate.Combine(this.onCurrentFile, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onCurrentFile = (AxZTVXSuite.IFindFileXEvents_OnCurrentFileEventHandler)Delegate.Remove(this.onCurrentFile, value);
            }
        }
    
        /// <summary>
        /// Plain EventHandler event; subscribers receive EventArgs with no extra data.
        /// </summary>
        public event EventHandler OnExtractActivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onExtractActivate = (EventHandler)Delegate.Combine(this.onExtractActivate, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onExtractActivate = (EventHandler)Delegate.Remove(this.onExtractActivate, value);
            }
        }
    
        /// <summary>
        /// Typed event whose arguments arrive in an IFindFileXEvents_OnExtractBeginEvent object.
        /// </summary>
        public event AxZTVXSuite.IFindFileXEvents_OnExtractBeginEventHandler OnExtractBegin
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onExtractBegin = (AxZTVXSuite.IFindFileXEvents_OnExtractBeginEventHandler)Delegate.Combine(this.onExtractBegin, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onExtractBegin = (AxZTVXSuite.IFindFileXEvents_OnExtractBeginEventHandler)Delegate.Remove(this.onExtractBegin, value);
            }
        }
    
        public event EventHandler OnExtractDeactivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onExtractDeactivate = (EventHandler)Delegate.Combine(this.onExtractDeactivate, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onExtractDeactivate = (EventHandler)Delegate.Remove(this.onExtractDeactivate, value);
            }
        }
    
        public event AxZTVXSuite.IFindFileXEvents_OnExtractEndEventHandler OnExtractEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onExtractEnd = (AxZTVXSuite.IFindFileXEvents_OnExtractEndEventHandler)Delegate.Combine(this.onExtractEnd, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onExtractEnd = (AxZTVXSuite.IFindFileXEvents_OnExtractEndEventHandler)Delegate.Remove(this.onExtractEnd, value);
            }
        }
    
        public event AxZTVXSuite.IFindFileXEvents_OnErrorEventHandler OnError
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onError = (AxZTVXSuite.IFindFileXEvents_OnErrorEventHandler)Delegate.Combine(this.onError, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onError = (AxZTVXSuite.IFindFileXEvents_OnErrorEventHandler)Delegate.Remove(this.onError, value);
            }
        }
    
        /// <summary>
        /// Plain EventHandler event, stored in onFoundFile and raised through RaiseOnOnFoundFile.
        /// </summary>
        public event EventHandler OnFoundFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onFoundFile = (EventHandler)Delegate.Combine(this.onFoundFile, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onFoundFile = (EventHandler)Delegate.Remove(this.onFoundFile, value);
            }
        }
    
        public event AxZTVXSuite.IFindFileXEvents_OnCurrentArchiveEventHandler OnCurrentArchive
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onCurrentArchive = (AxZTVXSuite.IFindFileXEvents_OnCurrentArchiveEventHandler)Delegate.Combine(this.onCurrentArchive, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onCurrentArchive = (AxZTVXSuite.IFindFileXEvents_OnCurrentArchiveEventHandler)Delegate.Remove(this.onCurrentArchive, value);
            }
        }
    
        /// <summary>
        /// Typed event; any value a handler sets on its event-args object stays on that object,
        /// since the raise method only invokes the handlers and returns nothing.
        /// </summary>
        public event AxZTVXSuite.IFindFileXEvents_OnGetPasswordEventHandler OnGetPassword
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onGetPassword = (AxZTVXSuite.IFindFileXEvents_OnGetPasswordEventHandler)Delegate.Combine(this.onGetPassword, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onGetPassword = (AxZTVXSuite.IFindFileXEvents_OnGetPasswordEventHandler)Delegate.Remove(this.onGetPassword, value);
            }
        }
    
        /// <summary>
        /// The three disk events (first, next and last) each have their own delegate type and
        /// field, so a handler for one does not receive the others.
        /// </summary>
        public event AxZTVXSuite.IFindFileXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onGetZipFirstDisk = (AxZTVXSuite.IFindFileXEvents_OnGetZipFirstDiskEventHandler)Delegate.Combine(this.onGetZipFirstDisk, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onGetZipFirstDisk = (AxZTVXSuite.IFindFileXEvents_OnGetZipFirstDiskEventHandler)Delegate.Remove(this.onGetZipFirstDisk, value);
            }
        }
    
        public event AxZTVXSuite.IFindFileXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onGetZipNextDisk = (AxZTVXSuite.IFindFileXEvents_OnGetZipNextDiskEventHandler)Delegate.Combine(this.onGetZipNextDisk, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onGetZipNextDisk = (AxZTVXSuite.IFindFileXEvents_OnGetZipNextDiskEventHandler)Delegate.Remove(this.onGetZipNextDisk, value);
            }
        }
    
        public event AxZTVXSuite.IFindFileXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onGetZipLastDisk = (AxZTVXSuite.IFindFileXEvents_OnGetZipLastDiskEventHandler)Delegate.Combine(this.onGetZipLastDisk, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onGetZipLastDisk = (AxZTVXSuite.IFindFileXEvents_OnGetZipLastDiskEventHandler)Delegate.Remove(this.onGetZipLastDisk, value);
            }
        }
    
        /// <summary>
        /// Typed event stored in onProgress and invoked by RaiseOnOnProgress.
        /// </summary>
        public event AxZTVXSuite.IFindFileXEvents_OnProgressEventHandler OnProgress
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onProgress = (AxZTVXSuite.IFindFileXEvents_OnProgressEventHandler)Delegate.Combine(this.onProgress, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onProgress = (AxZTVXSuite.IFindFileXEvents_OnProgressEventHandler)Delegate.Remove(this.onProgress, value);
            }
        }
    
        /// <summary>
        /// Last event in the class, with the same synchronized accessor pattern as the rest.
        /// </summary>
        public event AxZTVXSuite.IFindFileXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onElapsedTime = (AxZTVXSuite.IFindFileXEvents_OnElapsedTimeEventHandler)Delegate.Combine(this.onElapsedTime, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onElapsedTime = (AxZTVXSuite.IFindFileXEvents_OnElapsedTimeEventHandler)Delegate.Remove(this.onElapsedTime, value);
            }
        }
    
        /// <summary>
        /// Takes no arguments and returns nothing, so any outcome reaches the caller only through
        /// the control's state, its events, or an exception. Like every member, it throws if the
        /// control is not attached.
        /// </summary>
        public virtual void Find()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Find", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Find();
        }
    
        /// <summary>
        /// Returns the string the control produces; compare the ArcType property, which exposes the
        /// enum value.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ArcTypeName();
        }
    
        /// <summary>
        /// padChar is a short rather than a char, so the caller passes a character code. For a
        /// space that means (short)' ', which is 32.
        /// </summary>
        public virtual string FileAttrToString(ZTVXSuite.ztvFileAttr attr, short padChar)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("FileAttrToString", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FileAttrToString(attr, padChar);
        }
    
        /// <summary>
        /// The file name string goes to the control unchanged, including null or empty values.
        /// </summary>
        public virtual string GetFileType(string fileName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetFileType", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileType(fileName);
        }
    
        /// <summary>
        /// Changes one flag selected by attr. The Ex variant below takes the same enum type but
        /// calls a different control method.
        /// </summary>
        public virtual void SetAttributeState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeState(attr, value);
        }
    
        /// <summary>
        /// Same signature as SetAttributeState; the two are kept apart only by the control method
        /// they call.
        /// </summary>
        public virtual void SetAttributeExState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeExState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeExState(attr, value);
        }
    
        /// <summary>
        /// Also reached through the delegate registered in the constructor. Calling it before the
        /// control is attached throws InvalidActiveXStateException rather than showing nothing.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
    
        /// <summary>
        /// Reads one flag chosen by attr; pairs with SetAttributeState.
        /// </summary>
        public virtual bool GetAttributeState(ZTVXSuite.ztvFileAttr attr)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAttributeState(attr);
        }
    
        /// <summary>
        /// Reads one flag through the Ex method set; pairs with SetAttributeExState.
        /// </summary>
        public virtual bool GetAttributeExState(ZTVXSuite.ztvFileAttr attr)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAttributeExState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAttributeExState(attr);
        }
    
        /// <summary>
        /// The int code goes straight to the control, and the wrapper does not check its range.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetZtvStr(code);
        }
    
        /// <summary>
        /// Both sizes are passed as strings, the same form PackedSize and UnpackedSize return, and
        /// the result is a short like the Ratio property.
        /// </summary>
        public virtual short CalcRatio(string pkd, string unPkd)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CalcRatio", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcRatio(pkd, unPkd);
        }
    
        /// <summary>
        /// AxHost calls this to hook up events. It needs ocx to be set already; if building the
        /// cookie throws for any reason, the exception is swallowed, cookie stays null and no
        /// control events reach the RaiseOn methods.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster receives this wrapper instance, giving it a path back to the
                // internal RaiseOn methods.
                this.eventMulticaster = new AxFindFileXEventMulticaster(this);
                // typeof(IFindFileXEvents) chooses which connection point of the control the sink
                // is attached to; the cookie stores the result for later disconnection.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IFindFileXEvents));
            }
            catch (Exception)
            {
            }
        }
    
        /// <summary>
        /// AxHost calls this when it tears down event delivery. Any exception from the disconnect
        /// is caught and dropped, so teardown carries on.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // If CreateSink failed and cookie is null, this line throws a
                // NullReferenceException, which the catch below absorbs.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }
    
        /// <summary>
        /// Runs once AxHost has the control object. It is the only place ocx is assigned.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // The cast throws if the object does not implement IFindFileX; the catch swallows
                // that, ocx stays null, and every later member access throws
                // InvalidActiveXStateException.
                this.ocx = ((ZTVXSuite.IFindFileX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }
    
        /// <summary>
        /// Each RaiseOn method invokes its event's delegate field with the given sender and
        /// arguments. The null check matters because the field is null whenever no handler is
        /// attached, as Delegate.Remove leaves it after the last one goes.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, EventArgs e)
        {
            if ((this.onActivate != null))
            {
                this.onActivate(sender, e);
            }
        }
    
        /// <summary>
        /// Same pattern for onDeactivate; nothing happens when no handler is attached.
        /// </summary>
        internal void RaiseOnOnDeactivate(object sender, EventArgs e)
        {
            if ((this.onDeactivate != null))
            {
                this.onDeactivate(sender, e);
            }
        }
    
        /// <summary>
        /// Passes the typed OnChangeDir event object to every handler in the list, in the order
        /// they were added.
        /// </summary>
        internal void RaiseOnOnChangeDir(object sender, AxZTVXSuite.IFindFileXEvents_OnChangeDirEvent e)
        {
            if ((this.onChangeDir != null))
            {
                this.onChangeDir(sender, e);
            }
        }
    
        internal void RaiseOnOnCurrentDir(object sender, AxZTVXSuite.IFindFileXEvents_OnCurrentDirEvent e)
        {
            if ((this.onCurrentDir != null))
            {
                this.onCurrentDir(sender, e);
            }
        }
    
        /// <summary>
        /// Forwards the event object unchanged; handlers share one instance, so a value set by one
        /// handler is visible to the next.
        /// </summary>
        internal void RaiseOnOnCurrentFile(object sender, AxZTVXSuite.IFindFileXEvents_OnCurrentFileEvent e)
        {
            if ((this.onCurrentFile != null))
            {
                this.onCurrentFile(sender, e);
            }
        }
    
        internal void RaiseOnOnExtractActivate(object sender, EventArgs e)
        {
            if ((this.onExtractActivate != null))
            {
                this.onExtractActivate(sender, e);
            }
        }
    
        internal void RaiseOnOnExtractBegin(object sender, AxZTVXSuite.IFindFileXEvents_OnExtractBeginEvent e)
        {
            if ((this.onExtractBegin != null))
            {
                this.onExtractBegin(sender, e);
            }
        }
    
        internal void RaiseOnOnExtractDeactivate(object sender, EventArgs e)
        {
            if ((this.onExtractDeactivate != null))
            {
                this.onExtractDeactivate(sender, e);
            }
        }
    
        internal void RaiseOnOnExtractEnd(object sender, AxZTVXSuite.IFindFileXEvents_OnExtractEndEvent e)
        {
            if ((this.onExtractEnd != null))
            {
                this.onExtractEnd(sender, e);
            }
        }
    
        /// <summary>
        /// An exception thrown by a handler stops the remaining handlers in the list and propagates
        /// to the caller of this method.
        /// </summary>
        internal void RaiseOnOnError(object sender, AxZTVXSuite.IFindFileXEvents_OnErrorEvent e)
        {
            if ((this.onError != null))
            {
                this.onError(sender, e);
            }
        }
    
        internal void RaiseOnOnFoundFile(object sender, EventArgs e)
        {
            if ((this.onFoundFile != null))
            {
                this.onFoundFile(sender, e);
            }
        }
    
        internal void RaiseOnOnCurrentArchive(object sender, AxZTVXSuite.IFindFileXEvents_OnCurrentArchiveEvent e)
        {
            if ((this.onCurrentArchive != null))
            {
                this.onCurrentArchive(sender, e);
            }
        }
    
        /// <summary>
        /// Handlers run in subscription order on the same arguments object, so the last handler to
        /// write a value on it decides what remains there.
        /// </summary>
        internal void RaiseOnOnGetPassword(object sender, AxZTVXSuite.IFindFileXEvents_OnGetPasswordEvent e)
        {
            if ((this.onGetPassword != null))
            {
                this.onGetPassword(sender, e);
            }
        }
    
        internal void RaiseOnOnGetZipFirstDisk(object sender, AxZTVXSuite.IFindFileXEvents_OnGetZipFirstDiskEvent e)
        {
            if ((this.onGetZipFirstDisk != null))
            {
                this.onGetZipFirstDisk(sender, e);
            }
        }
    
        internal void RaiseOnOnGetZipNextDisk(object sender, AxZTVXSuite.IFindFileXEvents_OnGetZipNextDiskEvent e)
        {
            if ((this.onGetZipNextDisk != null))
            {
                this.onGetZipNextDisk(sender, e);
            }
        }
    
        internal void RaiseOnOnGetZipLastDisk(object sender, AxZTVXSuite.IFindFileXEvents_OnGetZipLastDiskEvent e)
        {
            if ((this.onGetZipLastDisk != null))
            {
                this.onGetZipLastDisk(sender, e);
            }
        }
    
        /// <summary>
        /// Invokes onProgress handlers; when none are attached the call returns at once.
        /// </summary>
        internal void RaiseOnOnProgress(object sender, AxZTVXSuite.IFindFileXEvents_OnProgressEvent e)
        {
            if ((this.onProgress != null))
            {
                this.onProgress(sender, e);
            }
        }
    
        /// <summary>
        /// Last raise method, following the same null-checked invocation as the rest.
        /// </summary>
        internal void RaiseOnOnElapsedTime(object sender, AxZTVXSuite.IFindFileXEvents_OnElapsedTimeEvent e)
        {
            if ((this.onElapsedTime != null))
            {
                this.onElapsedTime(sender, e);
            }
        }
    }
}
