/*
 * Hosts an ActiveX control inside Windows Forms by deriving from AxHost and forwarding each
 * property and method to the control's IZipSplitterX interface, which is held in the ocx field.
 * AxHost drives the lifecycle: AttachInterfaces fills ocx from GetOcx, CreateSink connects a sink
 * object to the control's IZipSplitterXEvents connection point, and DetachSink disconnects it.
 * Until ocx is set, every forwarded property and method throws
 * AxHost.InvalidActiveXStateException, naming itself and saying whether a get, a set or a method
 * call was attempted. Subscribed events are kept as delegate fields through synchronized add and
 * remove accessors, and internal RaiseOn methods fire them, doing nothing when no handler is
 * attached.
 */
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using System.Security.Permissions;

    /// <summary>
    /// Windows Forms host for the ZipSplitterX control.
    /// </summary>
    [AxHost.ClsidAttribute("{e5f6fe1c-26b9-4898-b5e2-89f3a4c0ca46}")]
    [DesignTimeVisible(true)]
    public class AxZipSplitterX : AxHost
    {
        /// <summary>
        /// The control's interface, assigned in AttachInterfaces. It stays null if creation or the
        /// cast fails. Every property accessor and method tests it first and throws
        /// InvalidActiveXStateException instead of dereferencing null, so this field decides
        /// whether the wrapper is usable.
        /// </summary>
        private ZTVXSuite.IZipSplitterX ocx;
        /// <summary>
        /// Sink object passed to the connection point in CreateSink. It is constructed with a
        /// reference to this host, and the field keeps a reference to it for as long as the host
        /// lives.
        /// </summary>
        private AxZipSplitterXEventMulticaster eventMulticaster;

        // Stores the connection point container cookie.
        private ConnectionPointCookie cookie;

        // Event handlers
        private IZipSplitterXEvents_OnProgressEventHandler	onProgressHandler; 
        /// <summary>
        /// Like onProgressHandler above, this field and each one after it holds the combined
        /// delegate list for one public event. The field is null while nothing is subscribed, which
        /// is why every RaiseOn method tests it before invoking.
        /// </summary>
        private IZipSplitterXEvents_OnNextVolumeEventHandler	onNextVolumeHandler; 
        private IZipSplitterXEvents_OnSplitNewVolumeEventHandler	onSplitNewVolumeHandler; 
        private IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler	onSplitDeleteVolumeHandler; 
        private IZipSplitterXEvents_OnSplitBeginEventHandler	onSplitBeginHandler; 
        private IZipSplitterXEvents_OnSplitEndEventHandler	onSplitEndHandler; 
        private IZipSplitterXEvents_OnSplitProgressEventHandler	onSplitProgressHandler; 
        private IZipSplitterXEvents_OnBeginEventHandler	onBeginHandler; 
        private IZipSplitterXEvents_OnDeleteFileEventHandler	onDeleteFileHandler; 
        private IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler	onDiskWriteProtectErrHandler; 
        private IZipSplitterXEvents_OnDiskInDrvErrEventHandler	onDiskInDrvErrHandler; 
        private IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler	onDiskSpanFileExistsHandler; 
        private IZipSplitterXEvents_OnEndEventHandler	onEndHandler; 
        private IZipSplitterXEvents_OnErrorEventHandler	onErrorHandler; 
        private IZipSplitterXEvents_OnRecurseDirEventHandler	onRecurseDirHandler; 
        private IZipSplitterXEvents_OnInsertDiskEventHandler	onInsertDiskHandler; 
        private IZipSplitterXEvents_OnNonWriteableArchiveEventHandler	onNonWriteableArchiveHandler; 
        private IZipSplitterXEvents_OnReadEventHandler	onReadHandler; 
        private IZipSplitterXEvents_OnRenameDupeFileEventHandler	onRenameDupeFileHandler; 
        /// <summary>
        /// OnActivate, OnDeactivate and OnTmpFileMoveEnd use plain System.EventHandler, so their
        /// RaiseOn methods take System.EventArgs instead of a dedicated event class.
        /// </summary>
        private System.EventHandler	onActivateHandler; 
        private System.EventHandler	onDeactivateHandler; 
        private IZipSplitterXEvents_OnElapsedTimeEventHandler	onElapsedTimeHandler; 
        private IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler	onTmpFileMoveBeginHandler; 
        private System.EventHandler	onTmpFileMoveEndHandler; 
        private IZipSplitterXEvents_OnClearDiskEventHandler	onClearDiskHandler; 
        private IZipSplitterXEvents_OnFileScanStatusEventHandler	onFileScanStatusHandler; 
        private IZipSplitterXEvents_OnReplaceFileEventHandler	onReplaceFileHandler; 
        private IZipSplitterXEvents_OnExcludeFileEventHandler	onExcludeFileHandler; 

        

        /// <summary>
        /// Passes the control's class id string to AxHost, which uses it to create the ActiveX
        /// instance. It is the same value as the ClsidAttribute on the class.
        /// </summary>
        public AxZipSplitterX() : 
                base("e5f6fe1c-26b9-4898-b5e2-89f3a4c0ca46")
        {
            // Registers AboutBox as the handler AxHost uses for its About action. Because AboutBox
            // throws when ocx is null, triggering About before the control is attached raises
            // InvalidActiveXStateException instead of showing anything.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// Read/write pass-through for dispatch member 205, typed as the control's IStrings
        /// interface. Browsable(false) keeps it out of the property grid, and Hidden stops the
        /// designer from writing it into generated code, so callers set it at runtime once the
        /// control exists.
        /// </summary>
        [
            Browsable(false), 
                DispId(205), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual StdVCL.IStrings VolumeSizeNames
        {
            get
            {
                // This guard appears in every accessor and method. With ocx null the next line
                // would fail with a NullReferenceException, so the guard reports an
                // InvalidActiveXStateException naming this property and PropertyGet instead.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeSizeNames", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VolumeSizeNames;
            }
            set
            {
                // The setter repeats the check but passes PropertySet, so the exception shows
                // which direction of access was attempted.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeSizeNames", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The IStrings reference is handed straight to the control, and the wrapper keeps
                // no copy of it.
                this.ocx.VolumeSizeNames = value;
            }
        }

        /// <summary>
        /// Read/write pass-through for dispatch member 206, typed by the ztvCustomSizeType
        /// enumeration. It has no Browsable(false), so it still appears in the property grid, but
        /// Hidden means a value entered there is not serialized into generated code.
        /// </summary>
        [
            DispId(206), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvCustomSizeType CustomSizeType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CustomSizeType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CustomSizeType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CustomSizeType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CustomSizeType = value;
            }
        }

        /// <summary>
        /// Dispatch member 207, typed by ztvPartType. The value is forwarded with no range check,
        /// so a cast integer outside the defined enumeration values reaches the control unchanged.
        /// </summary>
        [
            DispId(207), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvPartType PartType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PartType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PartType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PartType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PartType = value;
            }
        }

        /// <summary>
        /// Dispatch member 211, typed by ztvArcType. IsPasswordSupported takes the same
        /// enumeration, so this property's current value can be passed to it directly.
        /// </summary>
        [
            DispId(211), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Dispatch member 212, typed by ztvCompressMethod, which is also the parameter type of
        /// GetCompressMethodState. It is a different property from CompressionMethod further down,
        /// which is dispatch member 227 with its own enumeration type.
        /// </summary>
        [
            DispId(212), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvCompressMethod CompressMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressMethod;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressMethod = value;
            }
        }

        /// <summary>
        /// Dispatch member 232, declared between 212 and 213. Each property carries its own DispId
        /// attribute, so the order of declarations in this class does not decide which control
        /// member a property maps to.
        /// </summary>
        [
            DispId(232), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvDateAttribute DateAttribute
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DateAttribute;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DateAttribute = value;
            }
        }

        /// <summary>
        /// String pass-through for dispatch member 213. Null or empty values are not filtered here
        /// and go straight to the control.
        /// </summary>
        [
            DispId(213), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual string DefaultExt
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultExt", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefaultExt;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultExt", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefaultExt = value;
            }
        }

        /// <summary>
        /// Dispatch member 214, typed by ztvDeflateType. Like every property here, reading it
        /// before the control is attached throws instead of returning a default value.
        /// </summary>
        [
            DispId(214), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvDeflateType DeflateType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeflateType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeflateType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeflateType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeflateType = value;
            }
        }

        /// <summary>
        /// Boolean pass-through for dispatch member 215. The wrapper enforces no relationship with
        /// Password, ArcType or EncryptionMethodUsed, so any dependency between them is left to the
        /// control.
        /// </summary>
        [
            DispId(215), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual bool EncryptHeaders
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptHeaders", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncryptHeaders;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptHeaders", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EncryptHeaders = value;
            }
        }

        /// <summary>
        /// Boolean dispatch member 216. Hidden serialization means a value chosen in the designer
        /// is not written to generated code, so it has to be assigned in code at runtime.
        /// </summary>
        [
                DispId(216), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Integer dispatch member 217, passed through unchanged. The wrapper does not reject zero
        /// or negative values.
        /// </summary>
        [
            DispId(217), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual int LeaveSpaceOnFirstDisk
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LeaveSpaceOnFirstDisk", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LeaveSpaceOnFirstDisk;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LeaveSpaceOnFirstDisk", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LeaveSpaceOnFirstDisk = value;
            }
        }

        /// <summary>
        /// String dispatch member 218, forwarded directly in both directions. The wrapper stores
        /// nothing itself, so reading it returns whatever the control reports.
        /// </summary>
        [
            DispId(218), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual string Password
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Password", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Password;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Password", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Password = value;
            }
        }

        /// <summary>
        /// IStrings dispatch member 219, kept out of the property grid like VolumeSizeNames. The
        /// getter returns the object the control supplies, and the wrapper neither wraps nor caches
        /// it.
        /// </summary>
        [
            Browsable(false), 
                DispId(219), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Dispatch member 220, typed by ztvStoredDirNames and forwarded unchanged in both
        /// directions.
        /// </summary>
        [
            DispId(220), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvStoredDirNames StoredDirNames
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoredDirNames", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoredDirNames;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoredDirNames", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoredDirNames = value;
            }
        }

        /// <summary>
        /// IStrings dispatch member 221, the third of the list-valued properties that
        /// Browsable(false) keeps out of the property grid.
        /// </summary>
        [
            Browsable(false), 
                DispId(221), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual StdVCL.IStrings StoreFilesOfType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreFilesOfType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreFilesOfType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreFilesOfType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreFilesOfType = value;
            }
        }

        /// <summary>
        /// Boolean dispatch member 222. Setting it while ocx is null throws with PropertySet; the
        /// value is not queued for later.
        /// </summary>
        [
            DispId(222), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual bool StoreEmptySubDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreEmptySubDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreEmptySubDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreEmptySubDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreEmptySubDirs = value;
            }
        }

        /// <summary>
        /// String dispatch member 223. No path validation or normalization happens in the wrapper.
        /// </summary>
        [
            DispId(223), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual string TempDir
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TempDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TempDir;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TempDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TempDir = value;
            }
        }

        /// <summary>
        /// Dispatch member 233, typed by ztvDeleteOptions. It is declared after 223 even though
        /// several properties declared later have lower ids.
        /// </summary>
        [
            DispId(233), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvDeleteOptions DeleteOptions
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOptions", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeleteOptions;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOptions", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeleteOptions = value;
            }
        }

        /// <summary>
        /// IStrings dispatch member 234, the last of the four list-valued properties hidden from
        /// the property grid. Like the others, its value crosses as an interface reference.
        /// </summary>
        [
            Browsable(false), 
                DispId(234), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual StdVCL.IStrings ExcludeSpec
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExcludeSpec;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExcludeSpec = value;
            }
        }

        /// <summary>
        /// Boolean dispatch member 235, with the standard null guard in each accessor. There is no
        /// cached value to fall back on while the control is detached.
        /// </summary>
        [
            DispId(235), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// String dispatch member 228. ArchiveFile (231) is a separate property, and in this
        /// wrapper setting one does not touch the other.
        /// </summary>
        [
            DispId(228), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileName = value;
            }
        }

        /// <summary>
        /// Dispatch member 230, typed by ztvSwitch. Switch is a legal member name because C#
        /// keywords are case-sensitive and the keyword is lowercase switch.
        /// </summary>
        [
            DispId(230), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvSwitch Switch
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Switch", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Switch;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Switch", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Switch = value;
            }
        }

        /// <summary>
        /// String dispatch member 231. It is forwarded without checking that the path exists or is
        /// well formed.
        /// </summary>
        [
            DispId(231), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Readable and writable boolean dispatch member 259. Like every member, it works only
        /// while ocx is attached, including when it is set from inside an event handler.
        /// </summary>
        [
            DispId(259), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Dispatch member 227, typed by ztvCompressionMethod. It is distinct from CompressMethod
        /// (212, ztvCompressMethod): the two are separate properties with separate enumerations.
        /// </summary>
        [
            DispId(227), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvCompressionMethod CompressionMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressionMethod;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressionMethod = value;
            }
        }

        /// <summary>
        /// Read-only int dispatch member 261, so assigning to it is a compile-time error. Because
        /// the type is int, a value with the high bit set comes back negative; casting to uint
        /// gives the unsigned view, for example -1 becomes 4294967295.
        /// </summary>
        [
            DispId(261), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only dispatch member 262, exposed as System.DateTime. The interface already
        /// declares that type, so this wrapper does no date conversion of its own.
        /// </summary>
        [
            DispId(262), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only boolean dispatch member 263. It is separate from the settable EncryptHeaders
        /// and has no setter here.
        /// </summary>
        [
            DispId(263), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only int dispatch member 265. The raw value is returned without decoding, and since
        /// FileAttrToString takes an int attr, it can be passed there directly.
        /// </summary>
        [
            DispId(265), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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

        /// <summary>
        /// Read-only dispatch member 266, typed as ushort, so it lies between 0 and 65535 and
        /// cannot come back negative, unlike the int ExternalAttr.
        /// </summary>
        [
            DispId(266), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only short dispatch member 270, the same type that CalcRatio returns.
        /// </summary>
        [
            DispId(270), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only string dispatch member 271, declared next to the short wCompressionMethod
        /// (275). The wrapper does not relate the two values.
        /// </summary>
        [
            DispId(271), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only string dispatch member 274. There is no setter, so the value can only be read
        /// back from the control.
        /// </summary>
        [
            DispId(274), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only short dispatch member 275, returned exactly as the control supplies it.
        /// </summary>
        [
            DispId(275), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read/write boolean dispatch member 276, forwarded unchanged in both directions.
        /// </summary>
        [
            DispId(276), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only dispatch member 280, typed as int, unlike Date, which is a DateTime. The
        /// wrapper performs no conversion between the two.
        /// </summary>
        [
            DispId(280), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only dispatch member 201, returned as a string instead of a number. CalcRatio takes
        /// two strings, so this value and UnpackedSize can be passed to it as they are.
        /// </summary>
        [
            DispId(201), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read-only string dispatch member 209, the counterpart to PackedSize that CalcRatio's
        /// unPkd parameter accepts.
        /// </summary>
        [
            DispId(209), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read/write string dispatch member 243. As with TempDir, no path checking happens in the
        /// wrapper.
        /// </summary>
        [
            DispId(243), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual string DefaultDir
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefaultDir;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefaultDir = value;
            }
        }

        /// <summary>
        /// Read/write int dispatch member 244, exposing a whole int. SetAttributeState and
        /// GetAttributeState work on single ztvFileAttr values, and the wrapper holds no state
        /// linking them to this property, so any link is the control's.
        /// </summary>
        [
            DispId(244), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read/write int dispatch member 245. SetAttributeExState and GetAttributeExState take the
        /// same ztvFileAttr type as the non-Ex methods, and the wrapper leaves any relationship to
        /// the control.
        /// </summary>
        [
            DispId(245), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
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
        /// Read/write int dispatch member 208, so its value cannot exceed 2147483647. The wrapper
        /// forwards zero or negative values unchanged.
        /// </summary>
        [
            DispId(208), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual int PartSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PartSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PartSize;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PartSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PartSize = value;
            }
        }

        /// <summary>
        /// Read/write dispatch member 249, typed by ztvEncryptionMethod, while GetEncryptionMethod
        /// returns a plain int. The wrapper does not convert between them.
        /// </summary>
        [
            DispId(249), 
                DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)
        ]
        public virtual ZTVXSuite.ztvEncryptionMethod EncryptionMethodUsed
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptionMethodUsed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncryptionMethodUsed;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptionMethodUsed", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EncryptionMethodUsed = value;
            }
        }
        
        /// <summary>
        /// Adds and removes handlers on onProgressHandler. Synchronized locks on this instance, so
        /// concurrent subscriptions do not overwrite each other's updates. Combine appends, so
        /// subscribing the same handler twice makes it run twice per event, and one removal takes
        /// away only the last copy.
        /// </summary>
        public event IZipSplitterXEvents_OnProgressEventHandler OnProgress
        {
            // Delegate.Combine returns the existing list when value is null, so adding a null
            // handler changes nothing.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onProgressHandler = ((IZipSplitterXEvents_OnProgressEventHandler)(System.Delegate.Combine(this.onProgressHandler, value)));
            }
            // Delegate.Remove returns null once the last handler is gone, which puts the field
            // back into the no-subscriber state that RaiseOnOnProgress tests for. Removing a
            // handler that was never added leaves the list as it is.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onProgressHandler = ((IZipSplitterXEvents_OnProgressEventHandler)(System.Delegate.Remove(this.onProgressHandler, value)));
            }
        }
        
        /// <summary>
        /// Same synchronized pattern, storing into onNextVolumeHandler. The cast back to the
        /// specific delegate type is needed because Delegate.Combine and Delegate.Remove return
        /// System.Delegate.
        /// </summary>
        public event IZipSplitterXEvents_OnNextVolumeEventHandler OnNextVolume
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onNextVolumeHandler = ((IZipSplitterXEvents_OnNextVolumeEventHandler)(System.Delegate.Combine(this.onNextVolumeHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onNextVolumeHandler = ((IZipSplitterXEvents_OnNextVolumeEventHandler)(System.Delegate.Remove(this.onNextVolumeHandler, value)));
            }
        }
        
        /// <summary>
        /// Subscriptions for OnSplitNewVolume are stored in onSplitNewVolumeHandler and invoked by
        /// RaiseOnOnSplitNewVolume.
        /// </summary>
        public event IZipSplitterXEvents_OnSplitNewVolumeEventHandler OnSplitNewVolume
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onSplitNewVolumeHandler = ((IZipSplitterXEvents_OnSplitNewVolumeEventHandler)(System.Delegate.Combine(this.onSplitNewVolumeHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onSplitNewVolumeHandler = ((IZipSplitterXEvents_OnSplitNewVolumeEventHandler)(System.Delegate.Remove(this.onSplitNewVolumeHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores OnSplitDeleteVolume subscribers in onSplitDeleteVolumeHandler under the instance
        /// lock used by every accessor here.
        /// </summary>
        public event IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler OnSplitDeleteVolume
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onSplitDeleteVolumeHandler = ((IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler)(System.Delegate.Combine(this.onSplitDeleteVolumeHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onSplitDeleteVolumeHandler = ((IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler)(System.Delegate.Remove(this.onSplitDeleteVolumeHandler, value)));
            }
        }
        
        /// <summary>
        /// Handlers can be attached before the control is created, because these accessors touch
        /// only the field and not ocx.
        /// </summary>
        public event IZipSplitterXEvents_OnSplitBeginEventHandler OnSplitBegin
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onSplitBeginHandler = ((IZipSplitterXEvents_OnSplitBeginEventHandler)(System.Delegate.Combine(this.onSplitBeginHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onSplitBeginHandler = ((IZipSplitterXEvents_OnSplitBeginEventHandler)(System.Delegate.Remove(this.onSplitBeginHandler, value)));
            }
        }

        /// <summary>
        /// A handler may unsubscribe itself during its own call: the invocation already running
        /// uses the delegate list read before the removal, since delegates are immutable.
        /// </summary>
        public event IZipSplitterXEvents_OnSplitEndEventHandler OnSplitEnd
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onSplitEndHandler = ((IZipSplitterXEvents_OnSplitEndEventHandler)(System.Delegate.Combine(this.onSplitEndHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onSplitEndHandler = ((IZipSplitterXEvents_OnSplitEndEventHandler)(System.Delegate.Remove(this.onSplitEndHandler, value)));
            }
        }

        /// <summary>
        /// Unlike the ActiveX properties, subscribing or unsubscribing does not throw
        /// InvalidActiveXStateException, whatever the state of ocx.
        /// </summary>
        public event IZipSplitterXEvents_OnSplitProgressEventHandler OnSplitProgress
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onSplitProgressHandler = ((IZipSplitterXEvents_OnSplitProgressEventHandler)(System.Delegate.Combine(this.onSplitProgressHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onSplitProgressHandler = ((IZipSplitterXEvents_OnSplitProgressEventHandler)(System.Delegate.Remove(this.onSplitProgressHandler, value)));
            }
        }
        
        /// <summary>
        /// OnBegin subscribers are kept in onBeginHandler and fired through RaiseOnOnBegin.
        /// </summary>
        public event IZipSplitterXEvents_OnBeginEventHandler OnBegin
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onBeginHandler = ((IZipSplitterXEvents_OnBeginEventHandler)(System.Delegate.Combine(this.onBeginHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onBeginHandler = ((IZipSplitterXEvents_OnBeginEventHandler)(System.Delegate.Remove(this.onBeginHandler, value)));
            }
        }
        
        /// <summary>
        /// OnDeleteFile follows the same pattern, combining into onDeleteFileHandler under the
        /// instance lock.
        /// </summary>
        public event IZipSplitterXEvents_OnDeleteFileEventHandler OnDeleteFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onDeleteFileHandler = ((IZipSplitterXEvents_OnDeleteFileEventHandler)(System.Delegate.Combine(this.onDeleteFileHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onDeleteFileHandler = ((IZipSplitterXEvents_OnDeleteFileEventHandler)(System.Delegate.Remove(this.onDeleteFileHandler, value)));
            }
        }
        
        /// <summary>
        /// Subscribers for OnDiskWriteProtectErr are combined into onDiskWriteProtectErrHandler and
        /// called in the order they were added.
        /// </summary>
        public event IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler OnDiskWriteProtectErr
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onDiskWriteProtectErrHandler = ((IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler)(System.Delegate.Combine(this.onDiskWriteProtectErrHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onDiskWriteProtectErrHandler = ((IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler)(System.Delegate.Remove(this.onDiskWriteProtectErrHandler, value)));
            }
        }
        
        /// <summary>
        /// Same synchronized add/remove on onDiskInDrvErrHandler, typed by its own delegate so
        /// handlers receive the matching event object.
        /// </summary>
        public event IZipSplitterXEvents_OnDiskInDrvErrEventHandler OnDiskInDrvErr
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onDiskInDrvErrHandler = ((IZipSplitterXEvents_OnDiskInDrvErrEventHandler)(System.Delegate.Combine(this.onDiskInDrvErrHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onDiskInDrvErrHandler = ((IZipSplitterXEvents_OnDiskInDrvErrEventHandler)(System.Delegate.Remove(this.onDiskInDrvErrHandler, value)));
            }
        }

        /// <summary>
        /// OnDiskSpanFileExists handlers are stored in onDiskSpanFileExistsHandler and fired by
        /// RaiseOnOnDiskSpanFileExists.
        /// </summary>
        public event IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler OnDiskSpanFileExists
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onDiskSpanFileExistsHandler = ((IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler)(System.Delegate.Combine(this.onDiskSpanFileExistsHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onDiskSpanFileExistsHandler = ((IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler)(System.Delegate.Remove(this.onDiskSpanFileExistsHandler, value)));
            }
        }
        
        /// <summary>
        /// OnEnd subscribers go to onEndHandler. Removing one that was never added has no effect.
        /// </summary>
        public event IZipSplitterXEvents_OnEndEventHandler OnEnd
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onEndHandler = ((IZipSplitterXEvents_OnEndEventHandler)(System.Delegate.Combine(this.onEndHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onEndHandler = ((IZipSplitterXEvents_OnEndEventHandler)(System.Delegate.Remove(this.onEndHandler, value)));
            }
        }
        
        /// <summary>
        /// OnError handlers are combined into onErrorHandler. Nothing here catches exceptions a
        /// handler throws, so they escape from RaiseOnOnError to its caller.
        /// </summary>
        public event IZipSplitterXEvents_OnErrorEventHandler OnError
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onErrorHandler = ((IZipSplitterXEvents_OnErrorEventHandler)(System.Delegate.Combine(this.onErrorHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onErrorHandler = ((IZipSplitterXEvents_OnErrorEventHandler)(System.Delegate.Remove(this.onErrorHandler, value)));
            }
        }
        
        /// <summary>
        /// Stores OnRecurseDir handlers in onRecurseDirHandler using the shared synchronized
        /// pattern.
        /// </summary>
        public event IZipSplitterXEvents_OnRecurseDirEventHandler OnRecurseDir
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onRecurseDirHandler = ((IZipSplitterXEvents_OnRecurseDirEventHandler)(System.Delegate.Combine(this.onRecurseDirHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onRecurseDirHandler = ((IZipSplitterXEvents_OnRecurseDirEventHandler)(System.Delegate.Remove(this.onRecurseDirHandler, value)));
            }
        }
        
        /// <summary>
        /// OnInsertDisk subscribers land in onInsertDiskHandler and are invoked by
        /// RaiseOnOnInsertDisk.
        /// </summary>
        public event IZipSplitterXEvents_OnInsertDiskEventHandler OnInsertDisk
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onInsertDiskHandler = ((IZipSplitterXEvents_OnInsertDiskEventHandler)(System.Delegate.Combine(this.onInsertDiskHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onInsertDiskHandler = ((IZipSplitterXEvents_OnInsertDiskEventHandler)(System.Delegate.Remove(this.onInsertDiskHandler, value)));
            }
        }
        
        /// <summary>
        /// Same pattern for OnNonWriteableArchive, backed by onNonWriteableArchiveHandler.
        /// </summary>
        public event IZipSplitterXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onNonWriteableArchiveHandler = ((IZipSplitterXEvents_OnNonWriteableArchiveEventHandler)(System.Delegate.Combine(this.onNonWriteableArchiveHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onNonWriteableArchiveHandler = ((IZipSplitterXEvents_OnNonWriteableArchiveEventHandler)(System.Delegate.Remove(this.onNonWriteableArchiveHandler, value)));
            }
        }
        
        /// <summary>
        /// OnRead handlers are combined into onReadHandler, and duplicates run once per
        /// subscription.
        /// </summary>
        public event IZipSplitterXEvents_OnReadEventHandler OnRead
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onReadHandler = ((IZipSplitterXEvents_OnReadEventHandler)(System.Delegate.Combine(this.onReadHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onReadHandler = ((IZipSplitterXEvents_OnReadEventHandler)(System.Delegate.Remove(this.onReadHandler, value)));
            }
        }
        
        /// <summary>
        /// OnRenameDupeFile subscribers are kept in onRenameDupeFileHandler.
        /// </summary>
        public event IZipSplitterXEvents_OnRenameDupeFileEventHandler OnRenameDupeFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onRenameDupeFileHandler = ((IZipSplitterXEvents_OnRenameDupeFileEventHandler)(System.Delegate.Combine(this.onRenameDupeFileHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onRenameDupeFileHandler = ((IZipSplitterXEvents_OnRenameDupeFileEventHandler)(System.Delegate.Remove(this.onRenameDupeFileHandler, value)));
            }
        }
        
        /// <summary>
        /// Uses System.EventHandler, so handlers get the standard (object, EventArgs) signature
        /// instead of a control-specific event class.
        /// </summary>
        public event System.EventHandler OnActivate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onActivateHandler = ((System.EventHandler)(System.Delegate.Combine(this.onActivateHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onActivateHandler = ((System.EventHandler)(System.Delegate.Remove(this.onActivateHandler, value)));
            }
        }
        
        /// <summary>
        /// Like OnActivate, this uses System.EventHandler, stored in onDeactivateHandler.
        /// </summary>
        public event System.EventHandler OnDeactivate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onDeactivateHandler = ((System.EventHandler)(System.Delegate.Combine(this.onDeactivateHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onDeactivateHandler = ((System.EventHandler)(System.Delegate.Remove(this.onDeactivateHandler, value)));
            }
        }
        
        /// <summary>
        /// OnElapsedTime handlers are combined into onElapsedTimeHandler under the instance lock.
        /// </summary>
        public event IZipSplitterXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onElapsedTimeHandler = ((IZipSplitterXEvents_OnElapsedTimeEventHandler)(System.Delegate.Combine(this.onElapsedTimeHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onElapsedTimeHandler = ((IZipSplitterXEvents_OnElapsedTimeEventHandler)(System.Delegate.Remove(this.onElapsedTimeHandler, value)));
            }
        }
        
        /// <summary>
        /// OnTmpFileMoveBegin uses its own event class, while its partner OnTmpFileMoveEnd below
        /// uses plain System.EventHandler.
        /// </summary>
        public event IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler OnTmpFileMoveBegin
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onTmpFileMoveBeginHandler = ((IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler)(System.Delegate.Combine(this.onTmpFileMoveBeginHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onTmpFileMoveBeginHandler = ((IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler)(System.Delegate.Remove(this.onTmpFileMoveBeginHandler, value)));
            }
        }
        
        /// <summary>
        /// Plain System.EventHandler event backed by onTmpFileMoveEndHandler, fired with
        /// System.EventArgs by RaiseOnOnTmpFileMoveEnd.
        /// </summary>
        public event System.EventHandler OnTmpFileMoveEnd
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onTmpFileMoveEndHandler = ((System.EventHandler)(System.Delegate.Combine(this.onTmpFileMoveEndHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onTmpFileMoveEndHandler = ((System.EventHandler)(System.Delegate.Remove(this.onTmpFileMoveEndHandler, value)));
            }
        }
        
        /// <summary>
        /// OnClearDisk subscribers are stored in onClearDiskHandler.
        /// </summary>
        public event IZipSplitterXEvents_OnClearDiskEventHandler OnClearDisk
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onClearDiskHandler = ((IZipSplitterXEvents_OnClearDiskEventHandler)(System.Delegate.Combine(this.onClearDiskHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onClearDiskHandler = ((IZipSplitterXEvents_OnClearDiskEventHandler)(System.Delegate.Remove(this.onClearDiskHandler, value)));
            }
        }
        
        /// <summary>
        /// Same synchronized pattern for OnFileScanStatus on onFileScanStatusHandler.
        /// </summary>
        public event IZipSplitterXEvents_OnFileScanStatusEventHandler OnFileScanStatus
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onFileScanStatusHandler = ((IZipSplitterXEvents_OnFileScanStatusEventHandler)(System.Delegate.Combine(this.onFileScanStatusHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onFileScanStatusHandler = ((IZipSplitterXEvents_OnFileScanStatusEventHandler)(System.Delegate.Remove(this.onFileScanStatusHandler, value)));
            }
        }
        
        /// <summary>
        /// OnReplaceFile handlers are kept in onReplaceFileHandler and fired through
        /// RaiseOnOnReplaceFile.
        /// </summary>
        public event IZipSplitterXEvents_OnReplaceFileEventHandler OnReplaceFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onReplaceFileHandler = ((IZipSplitterXEvents_OnReplaceFileEventHandler)(System.Delegate.Combine(this.onReplaceFileHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onReplaceFileHandler = ((IZipSplitterXEvents_OnReplaceFileEventHandler)(System.Delegate.Remove(this.onReplaceFileHandler, value)));
            }
        }
        
        /// <summary>
        /// OnExcludeFile subscribers are combined into onExcludeFileHandler, the last of the event
        /// fields.
        /// </summary>
        public event IZipSplitterXEvents_OnExcludeFileEventHandler OnExcludeFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onExcludeFileHandler = ((IZipSplitterXEvents_OnExcludeFileEventHandler)(System.Delegate.Combine(this.onExcludeFileHandler, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onExcludeFileHandler = ((IZipSplitterXEvents_OnExcludeFileEventHandler)(System.Delegate.Remove(this.onExcludeFileHandler, value)));
            }
        }


        /// <summary>
        /// Forwards to the control's about box. This is the method the constructor registers with
        /// SetAboutBoxDelegate, and like every method here it throws InvalidActiveXStateException
        /// with MethodInvoke when ocx is null.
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
        /// Declared as a method, not a property, so callers write Count(). The int comes straight
        /// from the control.
        /// </summary>
        public virtual int Count()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Count", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Count();
        }

        /// <summary>
        /// Returns the control's answer for a single ztvFileAttr value. SetAttributeState further
        /// down is the matching setter.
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
        /// Ex counterpart of GetAttributeState, taking the same ztvFileAttr parameter type and
        /// returning the control's boolean unchanged.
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
        /// Asks the control about one ztvCompressMethod value, the same enumeration used by the
        /// CompressMethod property.
        /// </summary>
        public virtual bool GetCompressMethodState(ZTVXSuite.ztvCompressMethod cM)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetCompressMethodState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCompressMethodState(cM);
        }

        /// <summary>
        /// Passes the integer code through and returns the control's string. No lookup or range
        /// check happens here.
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
        /// Takes both sizes as strings, matching the string-typed PackedSize and UnpackedSize, and
        /// returns a short. Any parsing of those strings happens inside the control, since the
        /// wrapper only forwards them.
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
        /// Returns the control's comment string with no caching, so each call crosses to the
        /// control.
        /// </summary>
        public virtual string GetArchiveComment()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetArchiveComment", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetArchiveComment();
        }

        /// <summary>
        /// Returns the control's int directly, unlike the EncryptionMethodUsed property, which is
        /// typed by ztvEncryptionMethod.
        /// </summary>
        public virtual int GetEncryptionMethod()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetEncryptionMethod", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetEncryptionMethod();
        }

        /// <summary>
        /// String form provided by the control alongside GetEncryptionMethod's int.
        /// </summary>
        public virtual string GetEncryptionMethodStr()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetEncryptionMethodStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetEncryptionMethodStr();
        }

        /// <summary>
        /// Returns the control's int result unchanged. The wrapper neither interprets it nor turns
        /// it into an exception, so callers must check the value themselves.
        /// </summary>
        public virtual int Compress()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Compress", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Compress();
        }

        /// <summary>
        /// Returns the control's volume count as an int. GetNumberOfVolumesStr below is the string
        /// variant.
        /// </summary>
        public virtual int GetNumberOfVolumes()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetNumberOfVolumes", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetNumberOfVolumes();
        }

        /// <summary>
        /// String variant of GetNumberOfVolumes, forwarded without formatting by the wrapper.
        /// </summary>
        public virtual string GetNumberOfVolumesStr()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetNumberOfVolumesStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetNumberOfVolumesStr();
        }

        /// <summary>
        /// Returns the control's string as is, with no numeric parsing in the wrapper.
        /// </summary>
        public virtual string GetSizeOfArchiveStr()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetSizeOfArchiveStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSizeOfArchiveStr();
        }

        /// <summary>
        /// Another string-typed size query, passed through without conversion.
        /// </summary>
        public virtual string GetVolumeSizeInBytesStr()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetVolumeSizeInBytesStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVolumeSizeInBytesStr();
        }

        /// <summary>
        /// Takes a ztvArcType, so the ArcType property's current value or any other member of that
        /// enumeration can be checked.
        /// </summary>
        public virtual bool IsPasswordSupported(ZTVXSuite.ztvArcType arcType)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsPasswordSupported", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsPasswordSupported(arcType);
        }

        /// <summary>
        /// Declared as a parameterless method, unlike IsPasswordSupported, so it depends on
        /// whatever state the control holds.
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
        /// padChar is declared as short, so a caller holding a char must convert it, for example
        /// (short)'-'.
        /// </summary>
        public virtual string FileAttrToString(int attr, short padChar)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("FileAttrToString", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FileAttrToString(attr, padChar);
        }

        /// <summary>
        /// Forwards the file name string unchanged. The wrapper does not check whether the file
        /// exists.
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
        /// Forwards one attribute flag and its new value. The wrapper records nothing, so a later
        /// GetAttributeState reflects only what the control stored.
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
        /// Ex counterpart of SetAttributeState, with the same parameter types and the same
        /// pass-through behaviour.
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
        /// Called by AxHost to hook up control events. The multicaster is created with this host
        /// and registered as the sink for IZipSplitterXEvents through a ConnectionPointCookie,
        /// which is kept so that DetachSink can undo the connection. Any failure is swallowed:
        /// properties and methods still work, but the control's events do not reach the subscribed
        /// handlers.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxZipSplitterXEventMulticaster(this);
                // Uses ocx as the connection source, so it depends on AttachInterfaces having run
                // first. If the connection cannot be made, the exception lands in the empty catch
                // and cookie keeps its previous value.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IZipSplitterXEvents));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Disconnects the event sink. Any exception is caught and ignored, including the one from
        /// a null cookie when CreateSink did not complete, so teardown of the host carries on.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Called by AxHost once the ActiveX instance exists. It casts GetOcx() to IZipSplitterX
        /// and stores the result. If the cast throws, ocx is left unassigned, so later member calls
        /// report InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ZTVXSuite.IZipSplitterX)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Fires OnProgress with the sender and event object it is given, and skips the call when
        /// nothing is subscribed. Handlers run in subscription order on the caller's thread. If one
        /// throws, the remaining handlers are skipped and the exception propagates to the caller.
        /// </summary>
        internal void RaiseOnOnProgress(object sender, IZipSplitterXEvents_OnProgressEvent e)
        {
            if ((this.onProgressHandler != null))
            {
                this.onProgressHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the OnNextVolume subscribers, or does nothing while onNextVolumeHandler is null.
        /// </summary>
        internal void RaiseOnOnNextVolume(object sender, IZipSplitterXEvents_OnNextVolumeEvent e)
        {
            if ((this.onNextVolumeHandler != null))
            {
                this.onNextVolumeHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the OnSplitNewVolume event object to every subscriber in one multicast call.
        /// </summary>
        internal void RaiseOnOnSplitNewVolume(object sender, IZipSplitterXEvents_OnSplitNewVolumeEvent e)
        {
            if ((this.onSplitNewVolumeHandler != null))
            {
                this.onSplitNewVolumeHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Same null test and invocation for onSplitDeleteVolumeHandler.
        /// </summary>
        internal void RaiseOnOnSplitDeleteVolume(object sender, IZipSplitterXEvents_OnSplitDeleteVolumeEvent e)
        {
            if ((this.onSplitDeleteVolumeHandler != null))
            {
                this.onSplitDeleteVolumeHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnSplitBegin. Because the accessors do not depend on ocx, handlers added before
        /// the control was attached are included.
        /// </summary>
        internal void RaiseOnOnSplitBegin(object sender, IZipSplitterXEvents_OnSplitBeginEvent e)
        {
            if ((this.onSplitBeginHandler != null))
            {
                this.onSplitBeginHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes OnSplitEnd subscribers with the same event object, so each later handler sees
        /// any fields earlier handlers changed on it.
        /// </summary>
        internal void RaiseOnOnSplitEnd(object sender, IZipSplitterXEvents_OnSplitEndEvent e)
        {
            if ((this.onSplitEndHandler != null))
            {
                this.onSplitEndHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnSplitProgress, or does nothing when no handler is subscribed.
        /// </summary>
        internal void RaiseOnOnSplitProgress(object sender, IZipSplitterXEvents_OnSplitProgressEvent e)
        {
            if ((this.onSplitProgressHandler != null))
            {
                this.onSplitProgressHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the OnBegin handlers in the order they were added.
        /// </summary>
        internal void RaiseOnOnBegin(object sender, IZipSplitterXEvents_OnBeginEvent e)
        {
            if ((this.onBeginHandler != null))
            {
                this.onBeginHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern for OnDeleteFile, passing sender and e through unchanged.
        /// </summary>
        internal void RaiseOnOnDeleteFile(object sender, IZipSplitterXEvents_OnDeleteFileEvent e)
        {
            if ((this.onDeleteFileHandler != null))
            {
                this.onDeleteFileHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes OnDiskWriteProtectErr handlers. An exception from a handler is not caught here.
        /// </summary>
        internal void RaiseOnOnDiskWriteProtectErr(object sender, IZipSplitterXEvents_OnDiskWriteProtectErrEvent e)
        {
            if ((this.onDiskWriteProtectErrHandler != null))
            {
                this.onDiskWriteProtectErrHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnDiskInDrvErr when onDiskInDrvErrHandler is not null.
        /// </summary>
        internal void RaiseOnOnDiskInDrvErr(object sender, IZipSplitterXEvents_OnDiskInDrvErrEvent e)
        {
            if ((this.onDiskInDrvErrHandler != null))
            {
                this.onDiskInDrvErrHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the OnDiskSpanFileExists event object to all subscribers in a single call.
        /// </summary>
        internal void RaiseOnOnDiskSpanFileExists(object sender, IZipSplitterXEvents_OnDiskSpanFileExistsEvent e)
        {
            if ((this.onDiskSpanFileExistsHandler != null))
            {
                this.onDiskSpanFileExistsHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes OnEnd subscribers, or does nothing without any.
        /// </summary>
        internal void RaiseOnOnEnd(object sender, IZipSplitterXEvents_OnEndEvent e)
        {
            if ((this.onEndHandler != null))
            {
                this.onEndHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnError. There is no try/catch, so an exception thrown by a handler propagates to
        /// whatever called this method.
        /// </summary>
        internal void RaiseOnOnError(object sender, IZipSplitterXEvents_OnErrorEvent e)
        {
            if ((this.onErrorHandler != null))
            {
                this.onErrorHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Same null test and call for onRecurseDirHandler.
        /// </summary>
        internal void RaiseOnOnRecurseDir(object sender, IZipSplitterXEvents_OnRecurseDirEvent e)
        {
            if ((this.onRecurseDirHandler != null))
            {
                this.onRecurseDirHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes the OnInsertDisk handlers with the given event object.
        /// </summary>
        internal void RaiseOnOnInsertDisk(object sender, IZipSplitterXEvents_OnInsertDiskEvent e)
        {
            if ((this.onInsertDiskHandler != null))
            {
                this.onInsertDiskHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnNonWriteableArchive when a handler is attached.
        /// </summary>
        internal void RaiseOnOnNonWriteableArchive(object sender, IZipSplitterXEvents_OnNonWriteableArchiveEvent e)
        {
            if ((this.onNonWriteableArchiveHandler != null))
            {
                this.onNonWriteableArchiveHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes OnRead subscribers, running each duplicate subscription once.
        /// </summary>
        internal void RaiseOnOnRead(object sender, IZipSplitterXEvents_OnReadEvent e)
        {
            if ((this.onReadHandler != null))
            {
                this.onReadHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern for onRenameDupeFileHandler.
        /// </summary>
        internal void RaiseOnOnRenameDupeFile(object sender, IZipSplitterXEvents_OnRenameDupeFileEvent e)
        {
            if ((this.onRenameDupeFileHandler != null))
            {
                this.onRenameDupeFileHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Takes System.EventArgs because OnActivate is a plain System.EventHandler event.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, System.EventArgs e)
        {
            if ((this.onActivateHandler != null))
            {
                this.onActivateHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnDeactivate with System.EventArgs, matching its System.EventHandler type.
        /// </summary>
        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.onDeactivateHandler != null))
            {
                this.onDeactivateHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes OnElapsedTime handlers when any are subscribed.
        /// </summary>
        internal void RaiseOnOnElapsedTime(object sender, IZipSplitterXEvents_OnElapsedTimeEvent e)
        {
            if ((this.onElapsedTimeHandler != null))
            {
                this.onElapsedTimeHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnTmpFileMoveBegin with its dedicated event object.
        /// </summary>
        internal void RaiseOnOnTmpFileMoveBegin(object sender, IZipSplitterXEvents_OnTmpFileMoveBeginEvent e)
        {
            if ((this.onTmpFileMoveBeginHandler != null))
            {
                this.onTmpFileMoveBeginHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnTmpFileMoveEnd with System.EventArgs, unlike the Begin counterpart above.
        /// </summary>
        internal void RaiseOnOnTmpFileMoveEnd(object sender, System.EventArgs e)
        {
            if ((this.onTmpFileMoveEndHandler != null))
            {
                this.onTmpFileMoveEndHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Invokes OnClearDisk subscribers, or does nothing without any.
        /// </summary>
        internal void RaiseOnOnClearDisk(object sender, IZipSplitterXEvents_OnClearDiskEvent e)
        {
            if ((this.onClearDiskHandler != null))
            {
                this.onClearDiskHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Same null test and invocation for onFileScanStatusHandler.
        /// </summary>
        internal void RaiseOnOnFileScanStatus(object sender, IZipSplitterXEvents_OnFileScanStatusEvent e)
        {
            if ((this.onFileScanStatusHandler != null))
            {
                this.onFileScanStatusHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Passes the OnReplaceFile event object to every subscriber in order.
        /// </summary>
        internal void RaiseOnOnReplaceFile(object sender, IZipSplitterXEvents_OnReplaceFileEvent e)
        {
            if ((this.onReplaceFileHandler != null))
            {
                this.onReplaceFileHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Fires OnExcludeFile, the last of the RaiseOn methods, with the same null-safe pattern as
        /// the rest.
        /// </summary>
        internal void RaiseOnOnExcludeFile(object sender, IZipSplitterXEvents_OnExcludeFileEvent e)
        {
            if ((this.onExcludeFileHandler != null))
            {
                this.onExcludeFileHandler(sender, e);
            }
        }
    }
}
