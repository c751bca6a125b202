/*
 * Wraps one ActiveX control, named by a class id, as a Windows Forms control so managed code can
 * set its options, call its extraction methods and subscribe to its notifications. AxUnZooX keeps
 * the control's COM interface in ocx, which stays null until AttachInterfaces succeeds; each
 * property and each public method that forwards to the control tests it first and throws
 * InvalidActiveXStateException instead of calling through null. Notifications travel the other
 * way: CreateSink connects an AxUnZooXEventMulticaster to the control's IUnZooXEvents connection
 * point, and the internal RaiseOn methods pass each notification to the delegate stored for that
 * event. The small classes at the end carry each notification's arguments as public fields.
 */
namespace AxZTVXSuite
{
    /// <summary>
    /// AxHost reads this class id to know which COM class the wrapper stands for; the constructor
    /// passes the same id to the base class, so the two strings must change together.
    /// DesignTimeVisible lets the forms designer show the control.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{df3f4780-c2ae-4b69-bef3-523862e661f4}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxUnZooX : AxHost
    {
        
        /// <summary>
        /// Typed COM interface of the live control, assigned only in AttachInterfaces. It is null
        /// after construction, before AxHost has created the control, and also when the cast in
        /// AttachInterfaces threw; every forwarding member checks it before use.
        /// </summary>
        private ZTVXSuite.IUnZooX ocx;
        
        /// <summary>
        /// Sink object built in CreateSink and handed to the connection point; it is constructed
        /// with a reference to this wrapper.
        /// </summary>
        private AxZTVXSuite.AxUnZooXEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Handle for the connection made in CreateSink, used by DetachSink to disconnect. It stays
        /// null when CreateSink failed before or during the connection.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// The base constructor only records the class id; the ActiveX control is created later by
        /// AxHost, so ocx is still null when this constructor returns and any property touched here
        /// would throw.
        /// </summary>
        public AxUnZooX() : 
                base("df3f4780-c2ae-4b69-bef3-523862e661f4")
        {
            // Registers AboutBox as the handler AxHost calls for its About action; that call
            // throws InvalidActiveXStateException like any other member if the control has not
            // been created.
            this.SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// Hidden serialization keeps the forms designer from writing this value into
        /// InitializeComponent, so a value chosen at design time is not persisted and must be set
        /// from code once the control exists. DispId ties the property to the matching dispatch
        /// member of the COM interface.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                // Throwing here gives the caller a clear state error naming the property and the
                // access kind (PropertyGet) rather than a NullReferenceException when the control
                // is not yet created or its interface could not be obtained.
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The value comes straight from the control on every read; nothing is cached in
                // the wrapper, so reads reflect whatever the control holds at that moment.
                return this.ocx.ArcType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    // The setter reports PropertySet, so the exception tells apart a failed read
                    // from a failed write of the same property.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArcType = value;
            }
        }

        /// <summary>
        /// Like the other boolean options, this is forwarded unchanged; the wrapper adds no default
        /// and keeps no copy.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        public virtual bool ConfirmOverwrites
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConfirmOverwrites", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ConfirmOverwrites;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ConfirmOverwrites", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ConfirmOverwrites = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        public virtual bool CreateStoredDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateStoredDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CreateStoredDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateStoredDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CreateStoredDirs = value;
            }
        }

        /// <summary>
        /// The string is passed through as given, null or empty included; the wrapper does no path
        /// checks or normalisation.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        public virtual string ExtractDir
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExtractDir", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExtractDir;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExtractDir", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExtractDir = value;
            }
        }

        /// <summary>
        /// Browsable(false) also hides this list from the property grid, so it is reachable only
        /// from code, unlike most properties here, which stay listed but unserialized.
        /// </summary>
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(205)]
        public virtual StdVCL.IStrings FileSpec
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The getter hands back the control's own IStrings reference rather than a managed
                // list.
                return this.ocx.FileSpec;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The setter passes the given IStrings object through; no copy of its entries is
                // made here.
                this.ocx.FileSpec = value;
            }
        }

        /// <summary>
        /// Typed as the interop enum, so the value set here is whatever numeric member the caller
        /// passes; the wrapper does not check that it is a defined enum value.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(206)]
        public virtual ZTVXSuite.ztvOverwriteMode OverwriteMode
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverwriteMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OverwriteMode;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OverwriteMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OverwriteMode = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(207)]
        public virtual bool RestoreFileAttr
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RestoreFileAttr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RestoreFileAttr;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RestoreFileAttr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RestoreFileAttr = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(208)]
        public virtual ZTVXSuite.ztvDateAttribute DateAttribute
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DateAttribute", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DateAttribute;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DateAttribute", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DateAttribute = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(209)]
        public virtual bool UseStoredDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UseStoredDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UseStoredDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UseStoredDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UseStoredDirs = value;
            }
        }

        /// <summary>
        /// Read-only: there is no setter, so assigning VolumeName does not compile. Its dispatch id
        /// sits outside the run used by the neighbouring properties, which does not matter because
        /// each member binds by its own DispId.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(263)]
        public virtual string VolumeName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VolumeName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VolumeName;
            }
        }

        /// <summary>
        /// ArchiveFile is forwarded both ways like the other string options; the wrapper neither
        /// checks that the file exists nor opens it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(215)]
        public virtual string ArchiveFile
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArchiveFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveFile;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArchiveFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArchiveFile = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(216)]
        public virtual ZTVXSuite.ztvCpuType CpuType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CpuType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CpuType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CpuType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CpuType = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(217)]
        public virtual bool RecurseDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecurseDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecurseDirs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseDirs = value;
            }
        }

        /// <summary>
        /// Cancel is an ordinary read-write property of the control; each get and set goes to the
        /// control, so a value written here is seen by the next read only as the control reports
        /// it.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(242)]
        public virtual bool Cancel
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Cancel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cancel;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Cancel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Cancel = value;
            }
        }

        /// <summary>
        /// FileName is separate from ArchiveFile and is forwarded the same way; the wrapper does
        /// not relate the two.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(248)]
        public virtual string FileName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileName;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileName = value;
            }
        }

        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(265)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TranslateOemChar", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TranslateOemChar;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TranslateOemChar", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// Read-only and returned as the raw int the control gives; no conversion to DateTime is
        /// done here, unlike fDate in the file-exists notification, which already arrives as
        /// DateTime.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(268)]
        public virtual int ArchiveDate
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArchiveDate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveDate;
            }
        }

        /// <summary>
        /// Same pattern as FileSpec: hidden from both the property grid and designer serialization,
        /// and forwarded as the control's IStrings reference.
        /// </summary>
        [System.ComponentModel.BrowsableAttribute(false)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(211)]
        public virtual StdVCL.IStrings ExcludeSpec
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExcludeSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExcludeSpec;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExcludeSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExcludeSpec = value;
            }
        }

        /// <summary>
        /// Backing delegates for the events below. Each is null while no handler is attached, which
        /// is the condition every RaiseOn method tests before invoking.
        /// </summary>
        private System.EventHandler onActivate;

        private System.EventHandler onDeactivate;

        private IUnZooXEvents_OnProgressEventHandler onProgress;

        private IUnZooXEvents_OnBeginEventHandler onBegin;

        private IUnZooXEvents_OnEndEventHandler onEnd;

        private IUnZooXEvents_OnErrorEventHandler onError;

        private IUnZooXEvents_OnFileExistsEventHandler onFileExists;

        private IUnZooXEvents_OnRenameFileEventHandler onRenameFile;

        private IUnZooXEvents_OnElapsedTimeEventHandler onElapsedTime;

        private IUnZooXEvents_OnExcludeFileEventHandler onExcludeFile;

        /// <summary>
        /// Custom accessors are used so each event stores its handlers in the private field above.
        /// Synchronized makes every add and remove lock on this instance, so subscriptions to all
        /// events share one lock, and other code that locks on the control contends with them.
        /// </summary>
        public event System.EventHandler OnActivate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                // Delegate.Combine builds a new multicast delegate; adding the same handler twice
                // makes it run twice per notification.
                this.onActivate = ((System.EventHandler)(System.Delegate.Combine(this.onActivate, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                // Delegate.Remove takes out the last matching occurrence, leaves the list
                // unchanged if the handler was never added, and yields null once the last handler
                // is removed.
                this.onActivate = ((System.EventHandler)(System.Delegate.Remove(this.onActivate, value)));
            }
        }
        
        public event System.EventHandler OnDeactivate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onDeactivate = ((System.EventHandler)(System.Delegate.Combine(this.onDeactivate, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onDeactivate = ((System.EventHandler)(System.Delegate.Remove(this.onDeactivate, value)));
            }
        }
        
        /// <summary>
        /// Handlers receive the sender and an IUnZooXEvents_OnProgressEvent holding two short
        /// values.
        /// </summary>
        public event IUnZooXEvents_OnProgressEventHandler OnProgress
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onProgress = ((IUnZooXEvents_OnProgressEventHandler)(System.Delegate.Combine(this.onProgress, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onProgress = ((IUnZooXEvents_OnProgressEventHandler)(System.Delegate.Remove(this.onProgress, value)));
            }
        }
        
        public event IUnZooXEvents_OnBeginEventHandler OnBegin
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onBegin = ((IUnZooXEvents_OnBeginEventHandler)(System.Delegate.Combine(this.onBegin, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onBegin = ((IUnZooXEvents_OnBeginEventHandler)(System.Delegate.Remove(this.onBegin, value)));
            }
        }
        
        public event IUnZooXEvents_OnEndEventHandler OnEnd
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onEnd = ((IUnZooXEvents_OnEndEventHandler)(System.Delegate.Combine(this.onEnd, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onEnd = ((IUnZooXEvents_OnEndEventHandler)(System.Delegate.Remove(this.onEnd, value)));
            }
        }
        
        public event IUnZooXEvents_OnErrorEventHandler OnError
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onError = ((IUnZooXEvents_OnErrorEventHandler)(System.Delegate.Combine(this.onError, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onError = ((IUnZooXEvents_OnErrorEventHandler)(System.Delegate.Remove(this.onError, value)));
            }
        }
        
        /// <summary>
        /// Handlers receive the file-exists argument object, whose fields include a suggested new
        /// name and an overwrite mode.
        /// </summary>
        public event IUnZooXEvents_OnFileExistsEventHandler OnFileExists
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onFileExists = ((IUnZooXEvents_OnFileExistsEventHandler)(System.Delegate.Combine(this.onFileExists, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onFileExists = ((IUnZooXEvents_OnFileExistsEventHandler)(System.Delegate.Remove(this.onFileExists, value)));
            }
        }
        
        public event IUnZooXEvents_OnRenameFileEventHandler OnRenameFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onRenameFile = ((IUnZooXEvents_OnRenameFileEventHandler)(System.Delegate.Combine(this.onRenameFile, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onRenameFile = ((IUnZooXEvents_OnRenameFileEventHandler)(System.Delegate.Remove(this.onRenameFile, value)));
            }
        }
        
        public event IUnZooXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onElapsedTime = ((IUnZooXEvents_OnElapsedTimeEventHandler)(System.Delegate.Combine(this.onElapsedTime, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onElapsedTime = ((IUnZooXEvents_OnElapsedTimeEventHandler)(System.Delegate.Remove(this.onElapsedTime, value)));
            }
        }
        
        public event IUnZooXEvents_OnExcludeFileEventHandler OnExcludeFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                this.onExcludeFile = ((IUnZooXEvents_OnExcludeFileEventHandler)(System.Delegate.Combine(this.onExcludeFile, value)));
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                this.onExcludeFile = ((IUnZooXEvents_OnExcludeFileEventHandler)(System.Delegate.Remove(this.onExcludeFile, value)));
            }
        }
        
        /// <summary>
        /// The int result is passed back unchanged; this wrapper gives it no meaning. Notifications
        /// the control sends while it works reach subscribers only if CreateSink connected the
        /// sink.
        /// </summary>
        public virtual int Extract()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Extract", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Extract();
        }
        
        /// <summary>
        /// Returns the control's name for the current archive type as a string, with no local
        /// lookup.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ArcTypeName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ArcTypeName();
        }
        
        /// <summary>
        /// fileName is forwarded untouched; the wrapper does not check that the path exists.
        /// </summary>
        public virtual string GetFileType(string fileName)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFileType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileType(fileName);
        }
        
        /// <summary>
        /// Also reachable through the delegate registered in the constructor, so it is the single
        /// path for showing the control's About box.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// The count is read from the control on each call and not cached.
        /// </summary>
        public virtual int Count()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Count", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Count();
        }
        
        /// <summary>
        /// The code is forwarded with no range check, so how an unknown value is handled is decided
        /// by the control.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetZtvStr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetZtvStr(code);
        }
        
        /// <summary>
        /// The extracted result comes back as a single managed string built by COM interop from the
        /// control's return value.
        /// </summary>
        public virtual string ExtractToString()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExtractToString", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ExtractToString();
        }
        
        /// <summary>
        /// The return is declared as object, so COM interop marshals the control's VARIANT into
        /// whatever managed type matches it; callers must test or cast the runtime type before use.
        /// </summary>
        public virtual object ExtractToMem()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExtractToMem", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ExtractToMem();
        }
        
        /// <summary>
        /// ptr is passed as a 32-bit int exactly as given; the wrapper neither allocates, pins nor
        /// checks the memory it refers to, so the caller alone owns that memory and its size.
        /// </summary>
        public virtual void ExtractToPointer(string fName, int ptr)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExtractToPointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ExtractToPointer(fName, ptr);
        }
        
        /// <summary>
        /// AxHost calls this override when the control should start sending notifications. Any
        /// exception is caught, so a failed connection leaves the control usable but no events will
        /// be raised.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is given this wrapper so it has a route back to the instance
                // whose event fields hold the subscribers.
                this.eventMulticaster = new AxZTVXSuite.AxUnZooXEventMulticaster(this);
                // Connects the sink to the object currently in ocx for the IUnZooXEvents
                // interface; the resulting cookie is the only handle later used to undo the
                // connection.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUnZooXEvents));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// AxHost calls this override to stop notifications. Errors are swallowed, including the
        /// NullReferenceException when cookie was never set because CreateSink failed.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// AxHost calls this override once the underlying object exists; it is the only place ocx
        /// gets its value.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // The cast asks the COM object for the IUnZooX interface; if that throws, the
                // catch leaves ocx null and every forwarding member then throws
                // InvalidActiveXStateException.
                this.ocx = ((ZTVXSuite.IUnZooX)(this.GetOcx()));
            }
            catch (System.Exception )
            {
            }
        }
        
        /// <summary>
        /// Forwards a notification to the stored subscribers with sender and arguments unchanged;
        /// sender is not replaced by this wrapper. With no subscribers the call does nothing.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, System.EventArgs e)
        {
            if ((this.onActivate != null))
            {
                this.onActivate(sender, e);
            }
        }
        
        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.onDeactivate != null))
            {
                this.onDeactivate(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern for progress: with handlers A and B attached in that order, both run in
        /// order with the same argument object, so a change A makes to its fields is seen by B.
        /// </summary>
        internal void RaiseOnOnProgress(object sender, IUnZooXEvents_OnProgressEvent e)
        {
            if ((this.onProgress != null))
            {
                this.onProgress(sender, e);
            }
        }
        
        internal void RaiseOnOnBegin(object sender, IUnZooXEvents_OnBeginEvent e)
        {
            if ((this.onBegin != null))
            {
                this.onBegin(sender, e);
            }
        }
        
        internal void RaiseOnOnEnd(object sender, IUnZooXEvents_OnEndEvent e)
        {
            if ((this.onEnd != null))
            {
                this.onEnd(sender, e);
            }
        }
        
        internal void RaiseOnOnError(object sender, IUnZooXEvents_OnErrorEvent e)
        {
            if ((this.onError != null))
            {
                this.onError(sender, e);
            }
        }
        
        /// <summary>
        /// The argument object is passed by reference to every handler, so any field a handler
        /// assigns remains on that object after the call returns.
        /// </summary>
        internal void RaiseOnOnFileExists(object sender, IUnZooXEvents_OnFileExistsEvent e)
        {
            if ((this.onFileExists != null))
            {
                this.onFileExists(sender, e);
            }
        }
        
        internal void RaiseOnOnRenameFile(object sender, IUnZooXEvents_OnRenameFileEvent e)
        {
            if ((this.onRenameFile != null))
            {
                this.onRenameFile(sender, e);
            }
        }
        
        internal void RaiseOnOnElapsedTime(object sender, IUnZooXEvents_OnElapsedTimeEvent e)
        {
            if ((this.onElapsedTime != null))
            {
                this.onElapsedTime(sender, e);
            }
        }
        
        /// <summary>
        /// Raises the exclude-file notification using the argument type declared for that event; it
        /// follows the same null-check-then-invoke pattern as the others.
        /// </summary>
        internal void RaiseOnOnExcludeFile(object sender, IUnZooXEvents_OnExcludeFileEvent e)
        {
            if ((this.onExcludeFile != null))
            {
                this.onExcludeFile(sender, e);
            }
        }
    }
    
    /// <summary>
    /// Argument holder for the progress notification. The two fields are public, writable and set
    /// only from the constructor arguments; no range is enforced here.
    /// </summary>
    public class IUnZooXEvents_OnProgressEvent
    {
        
        public short progressByFile;
        
        public short progressByArchive;
        
        public IUnZooXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
    
    /// <summary>
    /// Argument holder for the begin notification: a file name, an int count and an extract flag,
    /// stored exactly as received.
    /// </summary>
    public class IUnZooXEvents_OnBeginEvent
    {
        
        public string fileName;
        
        public int count;
        
        public bool extract;
        
        public IUnZooXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }
    
    /// <summary>
    /// Argument holder for the end notification; cRC_PASS is a plain bool copied from the
    /// constructor and not computed here.
    /// </summary>
    public class IUnZooXEvents_OnEndEvent
    {
        
        public string fileName;
        
        public bool cRC_PASS;
        
        public IUnZooXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }
    
    /// <summary>
    /// Argument holder for the error notification. All four fields are stored as given, so any of
    /// the strings may be null or empty if the sender passes that.
    /// </summary>
    public class IUnZooXEvents_OnErrorEvent
    {
        
        public string fileName;
        
        public string extendedMsg;
        
        public string volumeID;
        
        public int eCode;
        
        public IUnZooXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }
    
    /// <summary>
    /// Argument holder for the file-exists notification. Unlike the other holders it carries a
    /// DateTime and an overwrite-mode enum, and newFileName and overwriteMode sit alongside
    /// fileName as writable public fields like the rest.
    /// </summary>
    public class IUnZooXEvents_OnFileExistsEvent
    {
        
        public string fileName;
        
        public string newFileName;
        
        public int fSize;
        
        public System.DateTime fDate;
        
        public ZTVXSuite.ztvOverwriteMode overwriteMode;
        
        public IUnZooXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, System.DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }
    
    /// <summary>
    /// Argument holder for the rename notification, pairing the current name with a new name; both
    /// are public writable strings.
    /// </summary>
    public class IUnZooXEvents_OnRenameFileEvent
    {
        
        public string fileName;
        
        public string newFileName;
        
        public IUnZooXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }
    
    /// <summary>
    /// Argument holder for the elapsed-time notification with one float field; no unit or rounding
    /// is applied here.
    /// </summary>
    public class IUnZooXEvents_OnElapsedTimeEvent
    {
        
        public float elapsedTime;
        
        public IUnZooXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }
}
