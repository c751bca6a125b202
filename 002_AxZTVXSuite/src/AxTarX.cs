/*
 * Hosts a COM archive control, created from the class id given to the base constructor, as a
 * Windows Forms AxHost so .NET code can set its options, call its operations and handle its
 * events. AttachInterfaces casts the created control to ITarX and stores it in ocx. Every property
 * and method here forwards straight to ocx and throws InvalidActiveXStateException while ocx is
 * still null. CreateSink advises an event multicaster on the control's ITarXEvents connection
 * point, and DetachSink disconnects it again. The internal RaiseOnOn methods hand each incoming
 * event object to the delegates kept in the matching handler field.
 */
namespace AxZTVXSuite
{
    using StdVCL;
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// DesignTimeVisible lets the form designer show this control; the ClsidAttribute carries the
    /// same class id string that the constructor passes to AxHost, so the attribute and the
    /// constructor name the same COM class.
    /// </summary>
    [DesignTimeVisible(true), AxHost.ClsidAttribute("{4be2243c-92ac-4a9f-bd5c-065166cbb6be}")]
    public class AxTarX : AxHost
    {
        /// <summary>
        /// Typed view of the hosted control, assigned only in AttachInterfaces; if that cast
        /// throws, the field stays null and every member below fails with
        /// InvalidActiveXStateException instead of reaching the control.
        /// </summary>
        private ZTVXSuite.ITarX ocx;
        /// <summary>
        /// Sink object built in CreateSink with a reference to this host; it is the object
        /// registered with the control's event connection point.
        /// </summary>
        private AxTarXEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle for the advised connection, kept so DetachSink can call Disconnect on it; it
        /// remains null when CreateSink fails before or during the ConnectionPointCookie
        /// constructor.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Each handler field holds the combined invocation list for one public event; null means
        /// nobody is subscribed, and the matching RaiseOnOn method checks for that before invoking.
        /// </summary>
        private ITarXEvents_OnNonWriteableArchiveEventHandler onNonWriteableArchiveHandler;
        private ITarXEvents_OnProgressEventHandler onProgressHandler;
        private ITarXEvents_OnBeginEventHandler onBeginHandler;
        private ITarXEvents_OnDeleteFileEventHandler onDeleteFileHandler;
        private ITarXEvents_OnEndEventHandler onEndHandler;
        private ITarXEvents_OnErrorEventHandler onErrorHandler;
        private ITarXEvents_OnRecurseDirEventHandler onRecurseDirHandler;
        private ITarXEvents_OnReadEventHandler onReadHandler;
        private ITarXEvents_OnRenameFileEventHandler onRenameFileHandler;
        private ITarXEvents_OnRenameDupeFileEventHandler onRenameDupeFileHandler;
        private ITarXEvents_OnTmpFileMoveBeginEventHandler onTmpFileMoveBeginHandler;
        /// <summary>
        /// OnTmpFileMoveEnd, OnActivate and OnDeactivate use the plain EventHandler type, so their
        /// raise methods take an EventArgs rather than a control-specific event object.
        /// </summary>
        private EventHandler onTmpFileMoveEndHandler;
        private ITarXEvents_OnTmpFileProgressEventHandler onTmpFileProgressHandler;
        private EventHandler onActivateHandler;
        private EventHandler onDeactivateHandler;
        private ITarXEvents_OnElapsedTimeEventHandler onElapsedTimeHandler;
        private ITarXEvents_OnReplaceFileEventHandler onReplaceFileHandler;
        private ITarXEvents_OnFileScanStatusEventHandler onFileScanStatusHandler;
        private ITarXEvents_OnExcludeFileEventHandler onExcludeFileHandler;
        /// <summary>
        /// AxHost uses this class id string to create the underlying COM control when the host's
        /// handle is created.
        /// </summary>
        public AxTarX() : base("4be2243c-92ac-4a9f-bd5c-065166cbb6be")
        {
            // Registers AboutBox as the host's about-box callback; since AboutBox forwards to ocx,
            // using it before the control exists throws InvalidActiveXStateException.
            base.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// The add and remove accessors write into the private field rather than using a field-like
        /// event, so the RaiseOnOn methods can test and invoke that field directly.
        /// </summary>
        public event ITarXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive
        {
            // Synchronized makes the accessor lock on this instance, so concurrent add and remove
            // calls on any of these events run one at a time and the read-combine-write of the
            // field cannot lose a subscription.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                // Combine with a null field returns value itself; adding the same handler twice
                // puts it in the list twice, and it then runs twice per event.
                this.onNonWriteableArchiveHandler = (ITarXEvents_OnNonWriteableArchiveEventHandler)System.Delegate.Combine(this.onNonWriteableArchiveHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                // Remove drops the last matching occurrence only; removing a handler never added
                // leaves the field unchanged, and removing the only one sets the field back to
                // null.
                this.onNonWriteableArchiveHandler = (ITarXEvents_OnNonWriteableArchiveEventHandler)System.Delegate.Remove(this.onNonWriteableArchiveHandler, value);
            }
        }

        /// <summary>
        /// Subscriptions land in onProgressHandler and are invoked by RaiseOnOnProgress with the
        /// event object it receives.
        /// </summary>
        public event ITarXEvents_OnProgressEventHandler OnProgress
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onProgressHandler = (ITarXEvents_OnProgressEventHandler)System.Delegate.Combine(this.onProgressHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onProgressHandler = (ITarXEvents_OnProgressEventHandler)System.Delegate.Remove(this.onProgressHandler, value);
            }
        }

        /// <summary>
        /// Subscribers get the ITarXEvents_OnBeginEvent object handed to RaiseOnOnBegin, unchanged.
        /// </summary>
        public event ITarXEvents_OnBeginEventHandler OnBegin
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onBeginHandler = (ITarXEvents_OnBeginEventHandler)System.Delegate.Combine(this.onBeginHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onBeginHandler = (ITarXEvents_OnBeginEventHandler)System.Delegate.Remove(this.onBeginHandler, value);
            }
        }

        public event ITarXEvents_OnDeleteFileEventHandler OnDeleteFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onDeleteFileHandler = (ITarXEvents_OnDeleteFileEventHandler)System.Delegate.Combine(this.onDeleteFileHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onDeleteFileHandler = (ITarXEvents_OnDeleteFileEventHandler)System.Delegate.Remove(this.onDeleteFileHandler, value);
            }
        }

        /// <summary>
        /// With no subscriber the field is null and RaiseOnOnEnd returns without doing anything.
        /// </summary>
        public event ITarXEvents_OnEndEventHandler OnEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onEndHandler = (ITarXEvents_OnEndEventHandler)System.Delegate.Combine(this.onEndHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onEndHandler = (ITarXEvents_OnEndEventHandler)System.Delegate.Remove(this.onEndHandler, value);
            }
        }

        /// <summary>
        /// Handlers attached here run synchronously inside RaiseOnOnError, and any exception they
        /// throw leaves that method.
        /// </summary>
        public event ITarXEvents_OnErrorEventHandler OnError
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onErrorHandler = (ITarXEvents_OnErrorEventHandler)System.Delegate.Combine(this.onErrorHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onErrorHandler = (ITarXEvents_OnErrorEventHandler)System.Delegate.Remove(this.onErrorHandler, value);
            }
        }

        public event ITarXEvents_OnRecurseDirEventHandler OnRecurseDir
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onRecurseDirHandler = (ITarXEvents_OnRecurseDirEventHandler)System.Delegate.Combine(this.onRecurseDirHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onRecurseDirHandler = (ITarXEvents_OnRecurseDirEventHandler)System.Delegate.Remove(this.onRecurseDirHandler, value);
            }
        }

        public event ITarXEvents_OnReadEventHandler OnRead
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onReadHandler = (ITarXEvents_OnReadEventHandler)System.Delegate.Combine(this.onReadHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onReadHandler = (ITarXEvents_OnReadEventHandler)System.Delegate.Remove(this.onReadHandler, value);
            }
        }

        public event ITarXEvents_OnRenameFileEventHandler OnRenameFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onRenameFileHandler = (ITarXEvents_OnRenameFileEventHandler)System.Delegate.Combine(this.onRenameFileHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onRenameFileHandler = (ITarXEvents_OnRenameFileEventHandler)System.Delegate.Remove(this.onRenameFileHandler, value);
            }
        }

        public event ITarXEvents_OnRenameDupeFileEventHandler OnRenameDupeFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onRenameDupeFileHandler = (ITarXEvents_OnRenameDupeFileEventHandler)System.Delegate.Combine(this.onRenameDupeFileHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onRenameDupeFileHandler = (ITarXEvents_OnRenameDupeFileEventHandler)System.Delegate.Remove(this.onRenameDupeFileHandler, value);
            }
        }

        public event ITarXEvents_OnTmpFileMoveBeginEventHandler OnTmpFileMoveBegin
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onTmpFileMoveBeginHandler = (ITarXEvents_OnTmpFileMoveBeginEventHandler)System.Delegate.Combine(this.onTmpFileMoveBeginHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onTmpFileMoveBeginHandler = (ITarXEvents_OnTmpFileMoveBeginEventHandler)System.Delegate.Remove(this.onTmpFileMoveBeginHandler, value);
            }
        }

        /// <summary>
        /// Uses the standard EventHandler signature, so handlers receive an EventArgs from
        /// RaiseOnOnTmpFileMoveEnd.
        /// </summary>
        public event EventHandler OnTmpFileMoveEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onTmpFileMoveEndHandler = (EventHandler)System.Delegate.Combine(this.onTmpFileMoveEndHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onTmpFileMoveEndHandler = (EventHandler)System.Delegate.Remove(this.onTmpFileMoveEndHandler, value);
            }
        }

        public event ITarXEvents_OnTmpFileProgressEventHandler OnTmpFileProgress
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onTmpFileProgressHandler = (ITarXEvents_OnTmpFileProgressEventHandler)System.Delegate.Combine(this.onTmpFileProgressHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onTmpFileProgressHandler = (ITarXEvents_OnTmpFileProgressEventHandler)System.Delegate.Remove(this.onTmpFileProgressHandler, value);
            }
        }

        /// <summary>
        /// Like OnTmpFileMoveEnd, carries only EventArgs; the same synchronized combine and remove
        /// pattern applies.
        /// </summary>
        public event EventHandler OnActivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onActivateHandler = (EventHandler)System.Delegate.Combine(this.onActivateHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onActivateHandler = (EventHandler)System.Delegate.Remove(this.onActivateHandler, value);
            }
        }

        public event EventHandler OnDeactivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onDeactivateHandler = (EventHandler)System.Delegate.Combine(this.onDeactivateHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onDeactivateHandler = (EventHandler)System.Delegate.Remove(this.onDeactivateHandler, value);
            }
        }

        public event ITarXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onElapsedTimeHandler = (ITarXEvents_OnElapsedTimeEventHandler)System.Delegate.Combine(this.onElapsedTimeHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onElapsedTimeHandler = (ITarXEvents_OnElapsedTimeEventHandler)System.Delegate.Remove(this.onElapsedTimeHandler, value);
            }
        }

        public event ITarXEvents_OnReplaceFileEventHandler OnReplaceFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onReplaceFileHandler = (ITarXEvents_OnReplaceFileEventHandler)System.Delegate.Combine(this.onReplaceFileHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onReplaceFileHandler = (ITarXEvents_OnReplaceFileEventHandler)System.Delegate.Remove(this.onReplaceFileHandler, value);
            }
        }

        public event ITarXEvents_OnFileScanStatusEventHandler OnFileScanStatus
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onFileScanStatusHandler = (ITarXEvents_OnFileScanStatusEventHandler)System.Delegate.Combine(this.onFileScanStatusHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onFileScanStatusHandler = (ITarXEvents_OnFileScanStatusEventHandler)System.Delegate.Remove(this.onFileScanStatusHandler, value);
            }
        }

        /// <summary>
        /// Last of the event accessors; RaiseOnOnExcludeFile at the end of the class reads the
        /// field this one writes.
        /// </summary>
        public event ITarXEvents_OnExcludeFileEventHandler OnExcludeFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onExcludeFileHandler = (ITarXEvents_OnExcludeFileEventHandler)System.Delegate.Combine(this.onExcludeFileHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onExcludeFileHandler = (ITarXEvents_OnExcludeFileEventHandler)System.Delegate.Remove(this.onExcludeFileHandler, value);
            }
        }

        /// <summary>
        /// DispId names the member on the control's dispatch interface; Hidden keeps the designer
        /// from writing the value into generated code, so options like this one are set in code
        /// once the control exists.
        /// </summary>
        [DispId(202), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                // Fails with the property name and PropertyGet kind instead of letting a
                // NullReferenceException come out of the COM call.
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ArcType", ActiveXInvokeKind.PropertyGet);
                }
                // The enum value comes straight from the control; nothing is cached in this
                // wrapper, so each read goes to the control.
                return this.ocx.ArcType;
            }
            set
            {
                if (this.ocx == null)
                {
                    // PropertySet as the invoke kind tells the caller the failure happened on
                    // assignment, not on reading.
                    throw new InvalidActiveXStateException("ArcType", ActiveXInvokeKind.PropertySet);
                }
                // The value is passed on without range checks here; any rejection of an
                // out-of-range enum comes from the control itself.
                this.ocx.ArcType = value;
            }
        }

        /// <summary>
        /// String option passed through unchanged in both directions; the setter does no null or
        /// empty check before handing the value to the control.
        /// </summary>
        [DispId(203), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DefaultExt
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DefaultExt", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefaultExt;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DefaultExt", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefaultExt = value;
            }
        }

        /// <summary>
        /// CompressMethod and CompressionMethod are separate properties with different enum types
        /// and DispIds 204 and 205; GetCompressMethodState takes the ztvCompressMethod type used
        /// here.
        /// </summary>
        [DispId(204), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvCompressMethod CompressMethod
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressMethod", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressMethod;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressMethod", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressMethod = value;
            }
        }

        /// <summary>
        /// Shares the same null-check-then-forward pattern as CompressMethod but addresses DispId
        /// 205 on the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(205)]
        public virtual ZTVXSuite.ztvCompressionMethod CompressionMethod
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressionMethod", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressionMethod;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressionMethod", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressionMethod = value;
            }
        }

        /// <summary>
        /// DispId 228 is out of step with its neighbours; the attribute, not the order of
        /// declaration, decides which control member is called.
        /// </summary>
        [DispId(228), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvDateAttribute DateAttribute
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DateAttribute", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DateAttribute;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DateAttribute", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DateAttribute = value;
            }
        }

        /// <summary>
        /// Enum option forwarded as is, using the same ocx guard as the other read-write options.
        /// </summary>
        [DispId(206), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvSwitch Switch
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Switch", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Switch;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Switch", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Switch = value;
            }
        }

        /// <summary>
        /// Read and write both go to DispId 207; the property type is the control's own enum, so
        /// only its values compile here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(207)]
        public virtual ZTVXSuite.ztvStoredDirNames StoredDirNames
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("StoredDirNames", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoredDirNames;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("StoredDirNames", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoredDirNames = value;
            }
        }

        /// <summary>
        /// Boolean option forwarded without conversion.
        /// </summary>
        [DispId(208), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool StoreEmptySubDirs
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("StoreEmptySubDirs", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreEmptySubDirs;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("StoreEmptySubDirs", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreEmptySubDirs = value;
            }
        }

        /// <summary>
        /// Browsable(false) keeps this IStrings list out of the property grid; the getter returns
        /// the list object the control exposes, and the setter hands a whole list to the control.
        /// </summary>
        [Browsable(false), DispId(209), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IStrings FileSpec
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FileSpec", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileSpec;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FileSpec", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileSpec = value;
            }
        }

        /// <summary>
        /// Boolean read and written on the control at DispId 210.
        /// </summary>
        [DispId(210), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RecurseDirs
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RecurseDirs", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseDirs;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RecurseDirs", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseDirs = value;
            }
        }

        /// <summary>
        /// String path option, forwarded without any check that the folder exists.
        /// </summary>
        [DispId(211), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TempDir
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TempDir", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TempDir;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TempDir", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TempDir = value;
            }
        }

        /// <summary>
        /// Declared as a 16-bit signed value, so only -32768 through 32767 can be passed; an id
        /// such as 40000 cannot be assigned without a cast that wraps it to -25536.
        /// </summary>
        [DispId(212), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short UnixUID
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixUID", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnixUID;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixUID", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnixUID = value;
            }
        }

        /// <summary>
        /// Same 16-bit signed range as UnixUID applies to this value.
        /// </summary>
        [DispId(213), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short UnixGID
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixGID", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnixGID;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixGID", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnixGID = value;
            }
        }

        /// <summary>
        /// String counterpart of UnixUID, forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(214)]
        public virtual string UnixUName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixUName", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnixUName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixUName", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnixUName = value;
            }
        }

        /// <summary>
        /// String counterpart of UnixGID, forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(215)]
        public virtual string UnixGName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixGName", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnixGName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnixGName", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.UnixGName = value;
            }
        }

        /// <summary>
        /// Enum option at DispId 229, using the same guard and forwarding as the other options.
        /// </summary>
        [DispId(229), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvDeleteOptions DeleteOptions
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DeleteOptions", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeleteOptions;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DeleteOptions", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeleteOptions = value;
            }
        }

        /// <summary>
        /// Another IStrings list hidden from the property grid like FileSpec; it is read and
        /// replaced as a whole object on the control.
        /// </summary>
        [DispId(230), Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual IStrings ExcludeSpec
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ExcludeSpec", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExcludeSpec;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ExcludeSpec", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExcludeSpec = value;
            }
        }

        /// <summary>
        /// IStrings list at DispId 222, also hidden from the property grid and forwarded as a whole
        /// object.
        /// </summary>
        [DispId(222), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual IStrings StoreFilesOfType
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("StoreFilesOfType", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreFilesOfType;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("StoreFilesOfType", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreFilesOfType = value;
            }
        }

        /// <summary>
        /// FileName (DispId 224) and ArchiveFile (DispId 227) are distinct members on the control,
        /// each with its own getter and setter here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(224)]
        public virtual string FileName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FileName", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FileName", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileName = value;
            }
        }

        /// <summary>
        /// String forwarded to DispId 227 without validation.
        /// </summary>
        [DispId(227), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ArchiveFile
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ArchiveFile", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveFile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ArchiveFile", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArchiveFile = value;
            }
        }

        /// <summary>
        /// Unlike the read-only values that follow, Cancel can be written as well as read.
        /// </summary>
        [DispId(254), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Cancel
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Cancel", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cancel;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Cancel", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Cancel = value;
            }
        }

        /// <summary>
        /// Read-only: only a getter exists, so assigning CRC does not compile. The value is a
        /// 32-bit signed int exactly as the control returns it.
        /// </summary>
        [DispId(256), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int CRC
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CRC", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CRC;
            }
        }

        /// <summary>
        /// Returned as a System.DateTime; ArchiveDate further down exposes a separate date as an
        /// int.
        /// </summary>
        [DispId(257), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual System.DateTime Date
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Date", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Date;
            }
        }

        /// <summary>
        /// Read-only Boolean taken from the control at DispId 258.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(258)]
        public virtual bool Encrypted
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Encrypted", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Encrypted;
            }
        }

        /// <summary>
        /// Read-only int; the writable Attributes property further down is a separate member with
        /// its own DispId.
        /// </summary>
        [DispId(260), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ExternalAttr
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ExternalAttr", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExternalAttr;
            }
        }

        /// <summary>
        /// Read-write Boolean placed among the read-only members; its setter follows the same guard
        /// as the other options.
        /// </summary>
        [DispId(261), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IncludeHiddenDirs
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("IncludeHiddenDirs", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeHiddenDirs;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("IncludeHiddenDirs", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeHiddenDirs = value;
            }
        }

        /// <summary>
        /// The only unsigned value here: a ushort, so it ranges 0 through 65535 and never reads as
        /// negative.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(262)]
        public virtual ushort InternalAttr
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("InternalAttr", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InternalAttr;
            }
        }

        /// <summary>
        /// Read-only 16-bit value; CalcRatio returns the same short type.
        /// </summary>
        [DispId(268), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Ratio
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Ratio", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Ratio;
            }
        }

        /// <summary>
        /// Read-only string at DispId 269; wCompressionMethod below returns a short from a
        /// different DispId.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(269)]
        public virtual string sCompressionMethod
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("sCompressionMethod", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.sCompressionMethod;
            }
        }

        /// <summary>
        /// Read-only short at DispId 276, next to the string-typed sCompressionMethod.
        /// </summary>
        [DispId(276), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short wCompressionMethod
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("wCompressionMethod", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.wCompressionMethod;
            }
        }

        /// <summary>
        /// Read-only string; there is no setter, so this value cannot be assigned through the
        /// wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(275)]
        public virtual string VolumeName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("VolumeName", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VolumeName;
            }
        }

        /// <summary>
        /// Boolean option with both accessors, forwarded to DispId 277.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(277)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TranslateOemChar", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TranslateOemChar;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TranslateOemChar", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// Exposed as a plain int, not converted to DateTime the way Date is.
        /// </summary>
        [DispId(279), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ArchiveDate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ArchiveDate", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveDate;
            }
        }

        /// <summary>
        /// Size returned as a string, the same type CalcRatio accepts for its arguments.
        /// </summary>
        [DispId(265), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string PackedSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("PackedSize", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PackedSize;
            }
        }

        /// <summary>
        /// Also a string, matching the unPkd parameter type of CalcRatio.
        /// </summary>
        [DispId(274), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string UnpackedSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("UnpackedSize", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnpackedSize;
            }
        }

        /// <summary>
        /// String option forwarded without any check on the path.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(216)]
        public virtual string DefaultDir
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DefaultDir", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefaultDir;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DefaultDir", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefaultDir = value;
            }
        }

        /// <summary>
        /// Attributes sets the whole value as one int, while GetAttributeState and
        /// SetAttributeState address single ztvFileAttr entries on the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(217)]
        public virtual int Attributes
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Attributes", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Attributes;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Attributes", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Attributes = value;
            }
        }

        /// <summary>
        /// Int counterpart paired in naming with GetAttributeExState and SetAttributeExState; the
        /// wrapper itself keeps no link between them.
        /// </summary>
        [DispId(218), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AttributesEx
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AttributesEx", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AttributesEx;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AttributesEx", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AttributesEx = value;
            }
        }

        /// <summary>
        /// DispId 201, the lowest id used by this wrapper; forwarded like the other Boolean
        /// options.
        /// </summary>
        [DispId(201), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VerifyBeforeDelete
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("VerifyBeforeDelete", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VerifyBeforeDelete;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("VerifyBeforeDelete", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VerifyBeforeDelete = value;
            }
        }

        /// <summary>
        /// Also reachable through the delegate registered in the constructor; both paths need ocx
        /// to be set.
        /// </summary>
        public virtual void AboutBox()
        {
            if (this.ocx == null)
            {
                // Methods report MethodInvoke as the kind, unlike the PropertyGet and PropertySet
                // used by properties.
                throw new InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>
        /// Returns the control's int result directly; the wrapper adds no caching, so each call
        /// asks the control again.
        /// </summary>
        public virtual int Count()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("Count", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Count();
        }

        /// <summary>
        /// Queries one ztvFileAttr entry on the control and returns its Boolean state.
        /// </summary>
        public virtual bool GetAttributeState(ZTVXSuite.ztvFileAttr attr)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("GetAttributeState", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAttributeState(attr);
        }

        /// <summary>
        /// Ex variant of GetAttributeState, forwarding to its own member on the control.
        /// </summary>
        public virtual bool GetAttributeExState(ZTVXSuite.ztvFileAttr attr)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("GetAttributeExState", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAttributeExState(attr);
        }

        /// <summary>
        /// Takes a ztvCompressMethod value in cM and returns the control's Boolean answer for it.
        /// </summary>
        public virtual bool GetCompressMethodState(ZTVXSuite.ztvCompressMethod cM)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("GetCompressMethodState", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCompressMethodState(cM);
        }

        /// <summary>
        /// Passes the integer code to the control and returns the string it gives back unchanged.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("GetZtvStr", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetZtvStr(code);
        }

        /// <summary>
        /// Both sizes go in as strings, the same type PackedSize and UnpackedSize return; the short
        /// result comes from the control.
        /// </summary>
        public virtual short CalcRatio(string pkd, string unPkd)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("CalcRatio", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcRatio(pkd, unPkd);
        }

        /// <summary>
        /// Depends only on ocx, not on the event sink, so it works even when CreateSink failed, but
        /// then no event reaches the handler fields.
        /// </summary>
        public virtual int Compress()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("Compress", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Compress();
        }

        /// <summary>
        /// Asks about the arcType argument passed in rather than reading the ArcType property.
        /// </summary>
        public virtual bool IsPasswordSupported(ZTVXSuite.ztvArcType arcType)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("IsPasswordSupported", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsPasswordSupported(arcType);
        }

        /// <summary>
        /// No arguments; the string comes from the control.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("ArcTypeName", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ArcTypeName();
        }

        /// <summary>
        /// padChar is passed as a 16-bit integer rather than a char, matching the type the
        /// control's interface declares.
        /// </summary>
        public virtual string FileAttrToString(int attr, short padChar)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("FileAttrToString", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FileAttrToString(attr, padChar);
        }

        /// <summary>
        /// Forwards fileName unchanged and returns the control's string.
        /// </summary>
        public virtual string GetFileType(string fileName)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("GetFileType", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileType(fileName);
        }

        /// <summary>
        /// Changes one ztvFileAttr entry on the control; nothing is returned.
        /// </summary>
        public virtual void SetAttributeState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("SetAttributeState", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeState(attr, value);
        }

        /// <summary>
        /// Ex variant of SetAttributeState, forwarding to its own member on the control.
        /// </summary>
        public virtual void SetAttributeExState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("SetAttributeExState", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeExState(attr, value);
        }

        /// <summary>
        /// AxHost hook for connecting event sinks; it passes ocx as the connection-point source, so
        /// it relies on AttachInterfaces having set ocx first.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster receives this host, which is where the internal RaiseOnOn
                // methods live.
                this.eventMulticaster = new AxTarXEventMulticaster(this);
                // Finds the ITarXEvents connection point on ocx and advises the multicaster on it.
                // If that cannot be done the constructor throws, the catch swallows it, cookie
                // stays null and no events arrive.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.ITarXEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost hook for breaking the event connection made in CreateSink.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // If cookie is null because CreateSink failed, the NullReferenceException is
                // caught here, so detaching after a failed attach has no visible effect.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost hook for obtaining typed interfaces once the underlying control has been created.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // GetOcx returns the created COM object; if it does not implement ITarX the cast
                // throws, the catch swallows it and ocx stays null.
                this.ocx = (ZTVXSuite.ITarX)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Raise methods are internal, so only code in this assembly can call them. Each passes
        /// sender and the event object through unchanged and does nothing when the field is null.
        /// </summary>
        internal void RaiseOnOnNonWriteableArchive(object sender, ITarXEvents_OnNonWriteableArchiveEvent e)
        {
            if (this.onNonWriteableArchiveHandler != null)
            {
                this.onNonWriteableArchiveHandler(sender, e);
            }
        }

        /// <summary>
        /// Invokes every progress subscriber in the order they were added; an exception from one
        /// stops the rest and leaves this method.
        /// </summary>
        internal void RaiseOnOnProgress(object sender, ITarXEvents_OnProgressEvent e)
        {
            if (this.onProgressHandler != null)
            {
                this.onProgressHandler(sender, e);
            }
        }

        /// <summary>
        /// Same null test and direct invocation as the other raise methods, for the begin event.
        /// </summary>
        internal void RaiseOnOnBegin(object sender, ITarXEvents_OnBeginEvent e)
        {
            if (this.onBeginHandler != null)
            {
                this.onBeginHandler(sender, e);
            }
        }

        /// <summary>
        /// Passes the delete-file event object to subscribers unchanged.
        /// </summary>
        internal void RaiseOnOnDeleteFile(object sender, ITarXEvents_OnDeleteFileEvent e)
        {
            if (this.onDeleteFileHandler != null)
            {
                this.onDeleteFileHandler(sender, e);
            }
        }

        /// <summary>
        /// Returns without effect when nobody subscribed to OnEnd.
        /// </summary>
        internal void RaiseOnOnEnd(object sender, ITarXEvents_OnEndEvent e)
        {
            if (this.onEndHandler != null)
            {
                this.onEndHandler(sender, e);
            }
        }

        /// <summary>
        /// Error events reach subscribers only through this method; with no subscriber they are
        /// dropped here.
        /// </summary>
        internal void RaiseOnOnError(object sender, ITarXEvents_OnErrorEvent e)
        {
            if (this.onErrorHandler != null)
            {
                this.onErrorHandler(sender, e);
            }
        }

        /// <summary>
        /// Forwards the recurse-dir event object to the delegates in onRecurseDirHandler.
        /// </summary>
        internal void RaiseOnOnRecurseDir(object sender, ITarXEvents_OnRecurseDirEvent e)
        {
            if (this.onRecurseDirHandler != null)
            {
                this.onRecurseDirHandler(sender, e);
            }
        }

        /// <summary>
        /// Invokes read subscribers synchronously on the calling thread.
        /// </summary>
        internal void RaiseOnOnRead(object sender, ITarXEvents_OnReadEvent e)
        {
            if (this.onReadHandler != null)
            {
                this.onReadHandler(sender, e);
            }
        }

        /// <summary>
        /// Hands the rename-file event object to subscribers unchanged.
        /// </summary>
        internal void RaiseOnOnRenameFile(object sender, ITarXEvents_OnRenameFileEvent e)
        {
            if (this.onRenameFileHandler != null)
            {
                this.onRenameFileHandler(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, reading onRenameDupeFileHandler.
        /// </summary>
        internal void RaiseOnOnRenameDupeFile(object sender, ITarXEvents_OnRenameDupeFileEvent e)
        {
            if (this.onRenameDupeFileHandler != null)
            {
                this.onRenameDupeFileHandler(sender, e);
            }
        }

        /// <summary>
        /// Forwards the temp-file move begin event object to its subscribers.
        /// </summary>
        internal void RaiseOnOnTmpFileMoveBegin(object sender, ITarXEvents_OnTmpFileMoveBeginEvent e)
        {
            if (this.onTmpFileMoveBeginHandler != null)
            {
                this.onTmpFileMoveBeginHandler(sender, e);
            }
        }

        /// <summary>
        /// Takes a plain EventArgs, matching the EventHandler type of OnTmpFileMoveEnd.
        /// </summary>
        internal void RaiseOnOnTmpFileMoveEnd(object sender, EventArgs e)
        {
            if (this.onTmpFileMoveEndHandler != null)
            {
                this.onTmpFileMoveEndHandler(sender, e);
            }
        }

        /// <summary>
        /// Invokes temp-file progress subscribers with the object it receives.
        /// </summary>
        internal void RaiseOnOnTmpFileProgress(object sender, ITarXEvents_OnTmpFileProgressEvent e)
        {
            if (this.onTmpFileProgressHandler != null)
            {
                this.onTmpFileProgressHandler(sender, e);
            }
        }

        /// <summary>
        /// Plain EventArgs again, matching OnActivate.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, EventArgs e)
        {
            if (this.onActivateHandler != null)
            {
                this.onActivateHandler(sender, e);
            }
        }

        /// <summary>
        /// Plain EventArgs, matching OnDeactivate.
        /// </summary>
        internal void RaiseOnOnDeactivate(object sender, EventArgs e)
        {
            if (this.onDeactivateHandler != null)
            {
                this.onDeactivateHandler(sender, e);
            }
        }

        /// <summary>
        /// Forwards the elapsed-time event object to subscribers unchanged.
        /// </summary>
        internal void RaiseOnOnElapsedTime(object sender, ITarXEvents_OnElapsedTimeEvent e)
        {
            if (this.onElapsedTimeHandler != null)
            {
                this.onElapsedTimeHandler(sender, e);
            }
        }

        /// <summary>
        /// Subscribers receive the same event object reference that was passed in.
        /// </summary>
        internal void RaiseOnOnReplaceFile(object sender, ITarXEvents_OnReplaceFileEvent e)
        {
            if (this.onReplaceFileHandler != null)
            {
                this.onReplaceFileHandler(sender, e);
            }
        }

        /// <summary>
        /// Invokes file-scan-status subscribers; does nothing when there are none.
        /// </summary>
        internal void RaiseOnOnFileScanStatus(object sender, ITarXEvents_OnFileScanStatusEvent e)
        {
            if (this.onFileScanStatusHandler != null)
            {
                this.onFileScanStatusHandler(sender, e);
            }
        }

        /// <summary>
        /// Last raise method; it reads onExcludeFileHandler, the field written by the OnExcludeFile
        /// accessors.
        /// </summary>
        internal void RaiseOnOnExcludeFile(object sender, ITarXEvents_OnExcludeFileEvent e)
        {
            if (this.onExcludeFileHandler != null)
            {
                this.onExcludeFileHandler(sender, e);
            }
        }
    }
}
