/*
 * Wraps an ActiveX search control in a Windows Forms AxHost so that it can be placed on a form and
 * driven from .NET code. AxHost creates the COM object from the class id and then calls
 * AttachInterfaces, which stores the typed interface in ocx. It then calls CreateSink, which
 * connects an event sink through a connection-point cookie; DetachSink later disconnects that
 * sink. Each property and method throws InvalidActiveXStateException while ocx is null, and
 * otherwise forwards the call unchanged to the COM object. The internal RaiseOn methods are the
 * only code here that raises the public events, and each does so only when handlers are attached.
 */
namespace AxZTVXSuite
{

    /// <summary>
    /// AxHost reads this class id to know which ActiveX object to create, so it has to stay
    /// identical to the string passed to the base constructor below. DesignTimeVisible lets the
    /// control appear on a design surface.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{3684991a-258f-4383-a8c2-bda4866c8b41}")]
    [System.ComponentModel.DesignTimeVisible(true)]
    public class AxZipSearchX : AxHost
    {

        /// <summary>
        /// Typed COM interface of the hosted control. It stays null until AttachInterfaces
        /// succeeds, and every public member below tests it before use, so it is the single gate
        /// between "not yet created" and "usable".
        /// </summary>
        ZTVXSuite.IZipSearchX ocx = null;

        /// <summary>
        /// Sink object handed to the connection point in CreateSink. Keeping it in a field keeps it
        /// referenced for as long as the connection lasts.
        /// </summary>
        AxZipSearchXEventMulticaster eventMulticaster;

        /// <summary>
        /// Registration returned when the sink is connected, kept so that DetachSink can undo it.
        /// It stays null if CreateSink failed before the cookie was built.
        /// </summary>
        AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Activate and Deactivate use the plain EventHandler signature. The other events carry
        /// their own argument types, and all of them are raised only through the matching RaiseOn
        /// method further down.
        /// </summary>
        public event System.EventHandler OnActivate;
        public event IZipSearchXEvents_OnChangeDirEventHandler OnChangeDir;
        public event IZipSearchXEvents_OnChangeSearchFileEventHandler OnChangeSearchFile;
        public event System.EventHandler OnDeactivate;
        public event IZipSearchXEvents_OnErrorEventHandler OnError;
        public event IZipSearchXEvents_OnExcludeFileEventHandler OnExcludeFile;
        public event IZipSearchXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk;
        public event IZipSearchXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk;
        public event IZipSearchXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk;
        public event IZipSearchXEvents_OnMatchEventHandler OnMatch;
        public event IZipSearchXEvents_OnMatchInFileEventHandler OnMatchInFile;
        public event IZipSearchXEvents_OnSearchBeginEventHandler OnSearchBegin;
        public event IZipSearchXEvents_OnSearchEndEventHandler OnSearchEnd;
        public event IZipSearchXEvents_OnFinishEventHandler OnFinish;
        public event IZipSearchXEvents_OnGetPasswordEventHandler OnGetPassword;
        public event IZipSearchXEvents_OnNextVolumeEventHandler OnNextVolume;
        public event IZipSearchXEvents_OnProgressEventHandler OnProgress;
        public event IZipSearchXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        /// <summary>
        /// The class id string must match the ClsidAttribute above, because AxHost creates the
        /// ActiveX object from this value.
        /// </summary>
        public AxZipSearchX() : base("3684991a-258f-4383-a8c2-bda4866c8b41")
        {
            // Registers AboutBox as the handler AxHost calls when an about box is requested.
            // Because AboutBox checks ocx, asking for it before the object exists throws instead
            // of showing anything.
            this.SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// Hidden serialization keeps the designer from writing this value into generated form
        /// code, so it must be assigned in code at run time once the control exists.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(204)]
        public virtual string ArchiveFile
        {
            get
            {
                // This guard appears in every member. The exception names the member and whether
                // it was a get, set or method call, so a failure reports exactly which access came
                // too early, for example reading ArchiveFile in a form constructor before
                // AttachInterfaces has run.
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArchiveFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Nothing is cached on the .NET side; each read calls into the COM object and
                // returns whatever it gives back.
                return ocx.ArchiveFile;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArchiveFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value is handed over as is, null included, and any check is left to the COM
                // object.
                ocx.ArchiveFile = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(205)]
        [System.ComponentModel.Browsable(false)]
        public virtual StdVCL.IStrings ExcludeExts
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExcludeExts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns the string-list interface exactly as the control hands it out.
                return ocx.ExcludeExts;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExcludeExts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The setter passes the caller's interface straight to the control.
                ocx.ExcludeExts = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(206)]
        [System.ComponentModel.Browsable(false)]
        public virtual StdVCL.IStrings FileSpec
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Same pass-through as ExcludeExts: a string-list interface read from or given to
                // the control without conversion.
                return ocx.FileSpec;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FileSpec = value;
            }
        }

        /// <summary>
        /// Attribute order differs from the neighbouring properties but has no effect, because each
        /// attribute is applied independently.
        /// </summary>
        [System.Runtime.InteropServices.DispId(207)]
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IncludeHiddenDirs
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IncludeHiddenDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The bool comes back through COM interop as returned by the control.
                return ocx.IncludeHiddenDirs;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IncludeHiddenDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IncludeHiddenDirs = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(208)]
        public virtual string SearchText
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Like ArchiveFile, the string crosses the COM boundary on each access, with no
                // trimming or validation here.
                return ocx.SearchText;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SearchText = value;
            }
        }

        /// <summary>
        /// Dispatch ids follow the COM type, not the order of declaration here, which is why this
        /// one is lower than the properties above it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(201)]
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual StdVCL.IStrings Passwords
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Passwords", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returns the control's string-list interface unchanged, and it is hidden from the
                // Properties window like FileSpec and ExcludeExts.
                return ocx.Passwords;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Passwords", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Passwords = value;
            }
        }

        [System.Runtime.InteropServices.DispId(210)]
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool RecurseDirs
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecurseDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read straight from the control on each access.
                return ocx.RecurseDirs;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecurseDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RecurseDirs = value;
            }
        }

        /// <summary>
        /// Hidden serialization means any value set in the designer would not persist, so set it in
        /// code.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(211)]
        public virtual int OffsetBegin
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OffsetBegin", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OffsetBegin;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OffsetBegin", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No range check is made on this side, so any int, negative values included,
                // reaches the control.
                ocx.OffsetBegin = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(212)]
        public virtual int OffsetEnd
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OffsetEnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OffsetEnd;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OffsetEnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Like OffsetBegin, the value is forwarded unchecked, and nothing here relates it
                // to OffsetBegin or enforces any order between the two.
                ocx.OffsetEnd = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(213)]
        public virtual bool CaseSensitive
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CaseSensitive", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Pass-through bool with the same guard as every other member.
                return ocx.CaseSensitive;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CaseSensitive", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CaseSensitive = value;
            }
        }

        [System.Runtime.InteropServices.DispId(214)]
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvSearchFind SearchFind
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchFind", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Enum values come from the COM type library and are returned as is.
                return ocx.SearchFind;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchFind", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // A C# enum variable can hold any value of its underlying type, and this setter
                // forwards it without testing whether it is a defined member.
                ocx.SearchFind = value;
            }
        }

        [System.Runtime.InteropServices.DispId(215)]
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvSearchMode SearchMode
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SearchMode;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SearchMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Same enum pass-through as SearchFind: the wrapper adds no validation.
                ocx.SearchMode = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(216)]
        public virtual int ZipCmntBufSize
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZipCmntBufSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Read directly from the control.
                return ocx.ZipCmntBufSize;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZipCmntBufSize", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Forwarded unchecked, so zero or negative sizes reach the control as given.
                ocx.ZipCmntBufSize = value;
            }
        }

        /// <summary>
        /// Enum property with the same guard and pass-through behaviour as the others.
        /// </summary>
        [System.Runtime.InteropServices.DispId(226)]
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvCpuType CpuType
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CpuType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CpuType;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CpuType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CpuType = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(251)]
        public virtual bool Cancel
        {
            // Reading Cancel uses the same guard as any other property, so it also throws before
            // the control exists.
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Cancel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Cancel;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Cancel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The wrapper adds no synchronisation, and the write goes straight to the COM
                // object on the calling thread.
                ocx.Cancel = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(209)]
        public virtual int PasswordAttempts
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PasswordAttempts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Forwarded int with no range enforced here.
                return ocx.PasswordAttempts;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PasswordAttempts", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PasswordAttempts = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(266)]
        public virtual string TempDir
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TempDir", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The path string is passed through with no existence or format check on the .NET
                // side.
                return ocx.TempDir;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TempDir", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TempDir = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(274)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TranslateOemChar", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Plain bool pass-through.
                return ocx.TranslateOemChar;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TranslateOemChar", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// This property has a getter only, so assigning it is a compile-time error in callers.
        /// </summary>
        [System.Runtime.InteropServices.DispId(277)]
        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ArchiveDate
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArchiveDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The raw int is returned without conversion to a DateTime, so callers receive the
                // control's own encoding.
                return ocx.ArchiveDate;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(278)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Enum read straight from the control.
                return ocx.ArcType;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Unlike ArchiveDate, ArcType is writable, and it forwards any enum value
                // unchecked.
                ocx.ArcType = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(281)]
        public virtual int Attributes
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Attributes", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Raw int attribute value. The per-attribute GetAttributeState and
                // SetAttributeState methods below are separate COM calls, and this wrapper does
                // not combine or reconcile the two forms.
                return ocx.Attributes;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Attributes", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Attributes = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibility( 
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(282)]
        public virtual int AttributesEx
        {
            get
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttributesEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Raw int, read separately from Attributes through its own dispatch id.
                return ocx.AttributesEx;
            }
            set
            {
                if(ocx == null) 
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AttributesEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.AttributesEx = value;
            }
        }

        /// <summary>
        /// Methods use the MethodInvoke kind in the exception, which tells method failures apart
        /// from property access failures.
        /// </summary>
        public virtual void Search()
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Search", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Control returns from the COM call when the control does. This wrapper adds no
            // threading and no return value.
            ocx.Search();
        }

        /// <summary>
        /// Both arguments go straight to the control, with no check that searchType is a defined
        /// enum member.
        /// </summary>
        public virtual void SetSearchTypeState(ZTVXSuite.ztvSearchTypes searchType, bool value)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSearchTypeState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetSearchTypeState(searchType, value);
        }

        /// <summary>
        /// Returns the string the control produces and does no formatting here.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcTypeName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ArcTypeName();
        }

        public virtual string GetFileType(string fileName)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFileType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The wrapper does not check fileName, so a null or empty string is passed to the
            // control unchanged.
            return ocx.GetFileType(fileName);
        }

        /// <summary>
        /// Sets one attribute flag on the control, and any effect on the Attributes int is left to
        /// the control.
        /// </summary>
        public virtual void SetAttributeState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAttributeState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetAttributeState(attr, value);
        }

        /// <summary>
        /// Same as SetAttributeState, but it goes to the Ex variant on the COM side.
        /// </summary>
        public virtual void SetAttributeExState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAttributeExState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetAttributeExState(attr, value);
        }

        /// <summary>
        /// Reached directly or through the delegate registered in the constructor, and both paths
        /// throw if ocx is still null.
        /// </summary>
        public virtual void AboutBox()
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }

        public virtual bool GetAttributeState(ZTVXSuite.ztvFileAttr attr)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetAttributeState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The result comes straight from the control, with no local copy of the attribute
            // state kept.
            return ocx.GetAttributeState(attr);
        }

        public virtual bool GetAttributeExState(ZTVXSuite.ztvFileAttr attr)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetAttributeExState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Ex counterpart of GetAttributeState, also a direct COM query.
            return ocx.GetAttributeExState(attr);
        }

        public virtual bool GetSearchTypeState(ZTVXSuite.ztvSearchTypes searchType)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSearchTypeState", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Reads back one search-type flag from the control.
            return ocx.GetSearchTypeState(searchType);
        }

        public virtual string GetZtvStr(int code)
        {
            if(ocx == null) 
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetZtvStr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int code is passed unchanged, and the wrapper does not map codes to strings
            // itself.
            return ocx.GetZtvStr(code);
        }

        /// <summary>
        /// AxHost calls this once the object exists. It relies on ocx already being set by
        /// AttachInterfaces, because the connection point is looked up on ocx.
        /// </summary>
        protected override void CreateSink()
        {
            try {
                // The sink receives this wrapper instance, so the wrapper is the target it is
                // built around.
                eventMulticaster = new AxZipSearchXEventMulticaster(this);
                // ConnectionPointCookie finds the connection point for IZipSearchXEvents on the
                // COM object and registers the sink with it. If ocx is null or the object has no
                // such connection point, the constructor throws and the catch below absorbs it.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(ZTVXSuite.IZipSearchXEvents));
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// AxHost calls this to undo CreateSink, for example when the control is being torn down.
        /// </summary>
        protected override void DetachSink()
        {
            try {
                // Any exception from Disconnect is absorbed by the catch below, including the case
                // where CreateSink never set cookie.
                cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// AxHost calls this after creating the ActiveX object. It is the only place in this class
        /// where ocx is assigned.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try {
                // GetOcx returns the underlying COM object. The cast throws InvalidCastException
                // if the object does not implement IZipSearchX, and the catch then leaves ocx
                // null, so every member keeps throwing InvalidActiveXStateException.
                ocx = ((ZTVXSuite.IZipSearchX)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// Each RaiseOn method does nothing when no handler is attached. Otherwise it passes the
        /// given sender and arguments unchanged to every handler in subscription order.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, System.EventArgs e)
        {
            if (OnActivate != null) {
                // Handlers run synchronously on the calling thread. An exception from one of them
                // skips the rest and propagates back to the caller of this method.
                OnActivate(sender, e);
            }
        }

        /// <summary>
        /// The argument object is passed unchanged to each subscribed handler.
        /// </summary>
        internal void RaiseOnOnChangeDir(object sender, IZipSearchXEvents_OnChangeDirEvent e)
        {
            if (OnChangeDir != null) {
                OnChangeDir(sender, e);
            }
        }

        internal void RaiseOnOnChangeSearchFile(object sender, IZipSearchXEvents_OnChangeSearchFileEvent e)
        {
            if (OnChangeSearchFile != null) {
                OnChangeSearchFile(sender, e);
            }
        }

        /// <summary>
        /// Uses the plain EventArgs signature, like RaiseOnOnActivate.
        /// </summary>
        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if (OnDeactivate != null) {
                OnDeactivate(sender, e);
            }
        }

        /// <summary>
        /// Same null check and synchronous multicast invocation as the other RaiseOn methods.
        /// </summary>
        internal void RaiseOnOnError(object sender, IZipSearchXEvents_OnErrorEvent e)
        {
            if (OnError != null) {
                OnError(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IZipSearchXEvents_OnExcludeFileEvent e)
        {
            if (OnExcludeFile != null) {
                OnExcludeFile(sender, e);
            }
        }

        /// <summary>
        /// Each of the three disk events has its own argument type and its own RaiseOn method.
        /// </summary>
        internal void RaiseOnOnGetZipFirstDisk(object sender, IZipSearchXEvents_OnGetZipFirstDiskEvent e)
        {
            if (OnGetZipFirstDisk != null) {
                OnGetZipFirstDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipNextDisk(object sender, IZipSearchXEvents_OnGetZipNextDiskEvent e)
        {
            if (OnGetZipNextDisk != null) {
                OnGetZipNextDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipLastDisk(object sender, IZipSearchXEvents_OnGetZipLastDiskEvent e)
        {
            if (OnGetZipLastDisk != null) {
                OnGetZipLastDisk(sender, e);
            }
        }

        /// <summary>
        /// Invoked only when OnMatch has subscribers.
        /// </summary>
        internal void RaiseOnOnMatch(object sender, IZipSearchXEvents_OnMatchEvent e)
        {
            if (OnMatch != null) {
                OnMatch(sender, e);
            }
        }

        internal void RaiseOnOnMatchInFile(object sender, IZipSearchXEvents_OnMatchInFileEvent e)
        {
            if (OnMatchInFile != null) {
                OnMatchInFile(sender, e);
            }
        }

        /// <summary>
        /// The search begin and end events are raised independently, and nothing here enforces that
        /// one precedes the other.
        /// </summary>
        internal void RaiseOnOnSearchBegin(object sender, IZipSearchXEvents_OnSearchBeginEvent e)
        {
            if (OnSearchBegin != null) {
                OnSearchBegin(sender, e);
            }
        }

        internal void RaiseOnOnSearchEnd(object sender, IZipSearchXEvents_OnSearchEndEvent e)
        {
            if (OnSearchEnd != null) {
                OnSearchEnd(sender, e);
            }
        }

        internal void RaiseOnOnFinish(object sender, IZipSearchXEvents_OnFinishEvent e)
        {
            if (OnFinish != null) {
                OnFinish(sender, e);
            }
        }

        /// <summary>
        /// The arguments are handed to the handlers as is, and any value they carry back depends on
        /// the argument type, which is not defined here.
        /// </summary>
        internal void RaiseOnOnGetPassword(object sender, IZipSearchXEvents_OnGetPasswordEvent e)
        {
            if (OnGetPassword != null) {
                OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IZipSearchXEvents_OnNextVolumeEvent e)
        {
            if (OnNextVolume != null) {
                OnNextVolume(sender, e);
            }
        }

        /// <summary>
        /// Progress handlers run synchronously, so slow handlers delay the code that called this
        /// method.
        /// </summary>
        internal void RaiseOnOnProgress(object sender, IZipSearchXEvents_OnProgressEvent e)
        {
            if (OnProgress != null) {
                OnProgress(sender, e);
            }
        }

        /// <summary>
        /// Last of the RaiseOn methods, following the same pattern: nothing happens without
        /// subscribers, otherwise a synchronous multicast call.
        /// </summary>
        internal void RaiseOnOnElapsedTime(object sender, IZipSearchXEvents_OnElapsedTimeEvent e)
        {
            if (OnElapsedTime != null) {
                OnElapsedTime(sender, e);
            }
        }
    }
}
