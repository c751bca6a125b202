/*
 * Wraps a COM archive-extraction control in a Windows Forms AxHost, so .NET code can set its
 * options, call its extraction methods and subscribe to its events. AxHost creates the COM object
 * from the class id passed to the base constructor and then calls AttachInterfaces, which stores
 * the object's IUnArcX interface in ocx. Every public property and method forwards to ocx and
 * throws InvalidActiveXStateException while ocx is still null. CreateSink connects an
 * AxUnArcXEventMulticaster to the object's IUnArcXEvents connection point, and the internal
 * RaiseOn methods pass event data to the handlers added through the public events. The small
 * classes that follow the control carry each event's arguments as public fields.
 */
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using ZTVXSuite;

    /// <summary>
    /// The ClsidAttribute and the string passed to the base constructor name the same class id, and
    /// AxHost uses that id to create the COM object, so the two must change together.
    /// DesignTimeVisible(true) lets the control appear on the form designer surface.
    /// </summary>
    [DesignTimeVisible(true),
    AxHost.ClsidAttribute("{b15d4f1f-d6ff-425f-a041-54614e2b85ee}")]
    public class AxUnArcX : AxHost
    {
        /// <summary>
        /// Typed interface to the live COM object. Only AttachInterfaces assigns it, so it is null
        /// before that call, or if the cast there fails. This is why every forwarding member checks
        /// it first.
        /// </summary>
        private IUnArcX ocx;
        /// <summary>
        /// Object advised on the control's event connection point. CreateSink builds it with a
        /// reference back to this control.
        /// </summary>
        private AxUnArcXEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection handle from the advise in CreateSink, which DetachSink uses to disconnect. It
        /// stays null if CreateSink failed before assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the public events below, one per event. A null field means the
        /// event has no subscribers, and the RaiseOn methods test for that before invoking.
        /// </summary>
        private EventHandler _IUnArcXEvents_OnActivateEvent;
        private EventHandler _IUnArcXEvents_OnDeactivateEvent;
        private IUnArcXEvents_OnBeginEventHandler _IUnArcXEvents_OnBeginEvent;
        private IUnArcXEvents_OnEndEventHandler _IUnArcXEvents_OnEndEvent;
        private IUnArcXEvents_OnErrorEventHandler _IUnArcXEvents_OnErrorEvent;
        private IUnArcXEvents_OnFileExistsEventHandler _IUnArcXEvents_OnFileExistsEvent;
        private IUnArcXEvents_OnProgressEventHandler _IUnArcXEvents_OnProgressEvent;
        private IUnArcXEvents_OnRenameFileEventHandler _IUnArcXEvents_OnRenameFileEvent;
        private IUnArcXEvents_OnElapsedTimeEventHandler _IUnArcXEvents_OnElapsedTimeEvent;
        private IUnArcXEvents_OnExcludeFileEventHandler _IUnArcXEvents_OnExcludeFileEvent;

        /// <summary>
        /// Only the class id string goes to AxHost here. The COM object and ocx are set up later
        /// through AttachInterfaces, not by this constructor.
        /// </summary>
        public AxUnArcX()
            : base("b15d4f1f-d6ff-425f-a041-54614e2b85ee")
        {
            // Registers AboutBox with AxHost, so AxHost's ShowAboutBox reaches this class's
            // AboutBox. Calling it before ocx is set still throws from the null check in AboutBox.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }


        /// <summary>
        /// Every property follows one pattern: when ocx is null, throw InvalidActiveXStateException
        /// naming the property and whether it was a get or a set; otherwise pass straight through
        /// to the COM property with the same DispId. Hidden serialization stops the designer from
        /// writing the value into generated code, so values set in the designer are not saved.
        /// </summary>
        [DispId(201), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                // For example, reading ArcType before the control exists raises an exception
                // naming "ArcType" with the PropertyGet kind. The setter below reports PropertySet
                // instead.
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ArcType;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.ArcType = value;

            }
        }

        [DispId(202), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ConfirmOverwrites
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ConfirmOverwrites;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.ConfirmOverwrites = value;

            }
        }

        [DispId(203), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CreateStoredDirs
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("CreateStoredDirs", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.CreateStoredDirs;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("CreateStoredDirs", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.CreateStoredDirs = value;

            }
        }

        [DispId(204), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvDateAttribute DateAttribute
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.DateAttribute;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.DateAttribute = value;

            }
        }

        /// <summary>
        /// No checking happens in the wrapper; the string goes to the COM property exactly as the
        /// caller supplied it.
        /// </summary>
        [DispId(205), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ExtractDir
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ExtractDir", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ExtractDir;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ExtractDir", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.ExtractDir = value;

            }
        }

        /// <summary>
        /// Browsable(false) also hides this from the property grid, on top of the serialization
        /// hiding. The value is a COM string-list interface, not a .NET collection, so callers work
        /// with it through IStrings.
        /// </summary>
        [Browsable(false), DispId(206), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual StdVCL.IStrings FileSpec
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.FileSpec;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.FileSpec = value;

            }
        }

        [DispId(207), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvOverwriteMode OverwriteMode
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("OverwriteMode", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.OverwriteMode;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("OverwriteMode", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.OverwriteMode = value;

            }
        }

        [DispId(208), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RestoreFileAttr
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("RestoreFileAttr", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.RestoreFileAttr;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("RestoreFileAttr", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.RestoreFileAttr = value;

            }
        }

        [DispId(209), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseStoredDirs
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("UseStoredDirs", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.UseStoredDirs;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("UseStoredDirs", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.UseStoredDirs = value;

            }
        }

        /// <summary>
        /// Read-only, because there is no setter, so assigning it from .NET code does not compile.
        /// </summary>
        [DispId(263), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VolumeName
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("VolumeName", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.VolumeName;

            }
        }

        /// <summary>
        /// Same null check and pass-through as the other properties; the path string is forwarded
        /// unchanged in both directions.
        /// </summary>
        [DispId(215), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ArchiveFile
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ArchiveFile;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.ArchiveFile = value;

            }
        }

        [DispId(216), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvCpuType CpuType
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.CpuType;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.CpuType = value;

            }
        }

        [DispId(217), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RecurseDirs
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.RecurseDirs;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.RecurseDirs = value;

            }
        }

        /// <summary>
        /// Readable and writable like the other flags. The wrapper only forwards the value and
        /// keeps no copy of its own.
        /// </summary>
        [DispId(242), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Cancel
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.Cancel;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.Cancel = value;

            }
        }

        /// <summary>
        /// Forwarded unchanged. This property is separate from ArchiveFile and has its own DispId.
        /// </summary>
        [DispId(248), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FileName
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.FileName;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.FileName = value;

            }
        }

        [DispId(265), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.TranslateOemChar;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.TranslateOemChar = value;

            }
        }

        /// <summary>
        /// Read-only and returned as a plain int. No conversion to DateTime happens here, unlike
        /// the fDate field of the file-exists arguments.
        /// </summary>
        [DispId(268), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ArchiveDate
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ArchiveDate;

            }
        }

        /// <summary>
        /// Same IStrings form as FileSpec, and hidden from both the property grid and designer
        /// serialization in the same way.
        /// </summary>
        [Browsable(false), DispId(211), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual StdVCL.IStrings ExcludeSpec
        {
            get
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertyGet);

                return ocx.ExcludeSpec;

            }
            set
            {
                if (ocx == null) throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertySet);

                ocx.ExcludeSpec = value;

            }
        }

        /// <summary>
        /// Add and remove are marked Synchronized, which for an instance member locks on this
        /// control. Concurrent subscribe and unsubscribe calls therefore cannot lose each other's
        /// delegate combine or remove.
        /// </summary>
        public event EventHandler OnActivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnActivateEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnActivateEvent -= value; }
        }

        public event EventHandler OnDeactivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnDeactivateEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnDeactivateEvent -= value; }
        }



        /// <summary>
        /// From here on, the handler delegates take a sender and one of the argument classes below,
        /// as the matching RaiseOn calls show. They use the same synchronized add and remove.
        /// </summary>
        public event IUnArcXEvents_OnBeginEventHandler OnBegin
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnBeginEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnBeginEvent -= value; }
        }

        public event IUnArcXEvents_OnEndEventHandler OnEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnEndEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnEndEvent -= value; }
        }

        public event IUnArcXEvents_OnErrorEventHandler OnError
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnErrorEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnErrorEvent -= value; }
        }

        public event IUnArcXEvents_OnFileExistsEventHandler OnFileExists
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnFileExistsEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnFileExistsEvent -= value; }
        }

        public event IUnArcXEvents_OnProgressEventHandler OnProgress
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnProgressEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnProgressEvent -= value; }
        }

        public event IUnArcXEvents_OnRenameFileEventHandler OnRenameFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnRenameFileEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnRenameFileEvent -= value; }
        }

        public event IUnArcXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnElapsedTimeEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnElapsedTimeEvent -= value; }
        }

        /// <summary>
        /// Same synchronized pattern. Its argument type is taken by RaiseOnOnExcludeFile.
        /// </summary>
        public event IUnArcXEvents_OnExcludeFileEventHandler OnExcludeFile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { _IUnArcXEvents_OnExcludeFileEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { _IUnArcXEvents_OnExcludeFileEvent -= value; }
        }

        /// <summary>
        /// Returns the control's int result unchanged. The wrapper does not turn any value of it
        /// into an exception.
        /// </summary>
        public virtual int Extract()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("Extract", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Extract();

        }

        /// <summary>
        /// Forwards the call and returns the control's string as is.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.ArcTypeName();

        }

        /// <summary>
        /// fileName is passed on as given; nothing here checks it for null or for the file's
        /// existence.
        /// </summary>
        public virtual string GetFileType(string fileName)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetFileType", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.GetFileType(fileName);

        }

        /// <summary>
        /// Also reached through the delegate registered in the constructor, so the same null check
        /// guards that path.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.AboutBox();

        }

        /// <summary>
        /// Returns the control's int unchanged. No caching happens, so each call goes to the COM
        /// object again.
        /// </summary>
        public virtual int Count()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("Count", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.Count();

        }

        /// <summary>
        /// Forwards the integer code unchanged and returns the control's string for it.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.GetZtvStr(code);

        }

        /// <summary>
        /// Returns the control's string result directly. No decoding or trimming happens in the
        /// wrapper.
        /// </summary>
        public virtual string ExtractToString()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ExtractToString", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.ExtractToString();

        }

        /// <summary>
        /// The result comes back typed only as object, so callers must cast it to whatever type the
        /// control supplies.
        /// </summary>
        public virtual object ExtractToMem()
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ExtractToMem", AxHost.ActiveXInvokeKind.MethodInvoke);
            return ocx.ExtractToMem();

        }

        /// <summary>
        /// fName and ptr go straight to the control. ptr is an int, and nothing in the wrapper
        /// checks or converts it.
        /// </summary>
        public virtual void ExtractToPointer(string fName, int ptr)
        {
            if (ocx == null) throw new AxHost.InvalidActiveXStateException("ExtractToPointer", AxHost.ActiveXInvokeKind.MethodInvoke);
            ocx.ExtractToPointer(fName, ptr);

        }



        /// <summary>
        /// AxHost calls this to hook up events. The multicaster gets a reference to this control,
        /// and the cookie advises it on ocx for IUnArcXEvents, so ocx must already have been set by
        /// AttachInterfaces. A failure leaves the events unconnected instead of throwing.
        /// </summary>
        protected override void CreateSink()
        {

            try
            {
                eventMulticaster = new AxUnArcXEventMulticaster(this);
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(ZTVXSuite.IUnArcXEvents));
            }
            catch (Exception e)
            {

                // Debug.Fail only acts when DEBUG is defined. In other builds the exception is
                // swallowed with no trace.
                Debug.Fail("Unable to create sink: " + e.ToString());

            }

        }

        /// <summary>
        /// If CreateSink never assigned cookie, Disconnect is called on null and throws
        /// NullReferenceException. The catch absorbs that just like a failed disconnect.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (Exception e)
            {

                Debug.Fail("Unable to detach sink: " + e.ToString());

            }

        }

        /// <summary>
        /// GetOcx returns the underlying COM object, and the cast succeeds only if that object
        /// implements IUnArcX. On failure ocx stays null, so every forwarded member later throws
        /// InvalidActiveXStateException instead of failing at this point.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                ocx = (ZTVXSuite.IUnArcX)GetOcx();
            }
            catch (Exception e)
            {

                // As in CreateSink, the failure reaches only Debug.Fail and is otherwise silent.
                Debug.Fail("Unable to attached interfaces: " + e.ToString());

            }

        }

        /// <summary>
        /// Internal, so only code in this assembly can raise the event. Each RaiseOn method does
        /// nothing when its event has no subscribers, and it passes the sender through as it
        /// receives it.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, EventArgs e)
        {
            if (_IUnArcXEvents_OnActivateEvent != null)
            {
                _IUnArcXEvents_OnActivateEvent(sender, e);
            }

        }

        internal void RaiseOnOnDeactivate(object sender, EventArgs e)
        {
            if (_IUnArcXEvents_OnDeactivateEvent != null)
            {
                _IUnArcXEvents_OnDeactivateEvent(sender, e);
            }

        }

        /// <summary>
        /// The same argument object goes to every handler in the invocation list, so a field that
        /// one handler changes is visible to the next handler.
        /// </summary>
        internal void RaiseOnOnBegin(object sender, IUnArcXEvents_OnBeginEvent e)
        {
            if (_IUnArcXEvents_OnBeginEvent != null)
            {
                _IUnArcXEvents_OnBeginEvent(sender, e);
            }

        }

        internal void RaiseOnOnEnd(object sender, IUnArcXEvents_OnEndEvent e)
        {
            if (_IUnArcXEvents_OnEndEvent != null)
            {
                _IUnArcXEvents_OnEndEvent(sender, e);
            }

        }

        /// <summary>
        /// Raises OnError only for subscribers; with none, the error data is simply dropped here.
        /// </summary>
        internal void RaiseOnOnError(object sender, IUnArcXEvents_OnErrorEvent e)
        {
            if (_IUnArcXEvents_OnErrorEvent != null)
            {
                _IUnArcXEvents_OnErrorEvent(sender, e);
            }

        }

        /// <summary>
        /// Handlers share one argument object here too. Writes to newFileName or overwriteMode are
        /// seen by later handlers in the same call.
        /// </summary>
        internal void RaiseOnOnFileExists(object sender, IUnArcXEvents_OnFileExistsEvent e)
        {
            if (_IUnArcXEvents_OnFileExistsEvent != null)
            {
                _IUnArcXEvents_OnFileExistsEvent(sender, e);
            }

        }

        internal void RaiseOnOnProgress(object sender, IUnArcXEvents_OnProgressEvent e)
        {
            if (_IUnArcXEvents_OnProgressEvent != null)
            {
                _IUnArcXEvents_OnProgressEvent(sender, e);
            }

        }

        internal void RaiseOnOnRenameFile(object sender, IUnArcXEvents_OnRenameFileEvent e)
        {
            if (_IUnArcXEvents_OnRenameFileEvent != null)
            {
                _IUnArcXEvents_OnRenameFileEvent(sender, e);
            }

        }

        internal void RaiseOnOnElapsedTime(object sender, IUnArcXEvents_OnElapsedTimeEvent e)
        {
            if (_IUnArcXEvents_OnElapsedTimeEvent != null)
            {
                _IUnArcXEvents_OnElapsedTimeEvent(sender, e);
            }

        }

        /// <summary>
        /// Follows the same null test and pass-through as the other RaiseOn methods.
        /// </summary>
        internal void RaiseOnOnExcludeFile(object sender, IUnArcXEvents_OnExcludeFileEvent e)
        {
            if (_IUnArcXEvents_OnExcludeFileEvent != null)
            {
                _IUnArcXEvents_OnExcludeFileEvent(sender, e);
            }

        }



    }

    /// <summary>
    /// Plain carrier for the begin event. Its public, writable fields are filled by the constructor
    /// with no validation.
    /// </summary>
    public class IUnArcXEvents_OnBeginEvent
    {

        public string fileName;

        public int count;

        public bool extract;


        public IUnArcXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {

            this.fileName = fileName;

            this.count = count;

            this.extract = extract;

        }
    }

    /// <summary>
    /// cRC_PASS keeps its unusual casing. The constructor stores both values exactly as given.
    /// </summary>
    public class IUnArcXEvents_OnEndEvent
    {

        public string fileName;

        public bool cRC_PASS;


        public IUnArcXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {

            this.fileName = fileName;

            this.cRC_PASS = cRC_PASS;

        }
    }

    /// <summary>
    /// Holds four values, copied as given. eCode stays a raw integer, with no mapping applied in
    /// this class.
    /// </summary>
    public class IUnArcXEvents_OnErrorEvent
    {

        public string fileName;

        public string extendedMsg;

        public string volumeID;

        public int eCode;

        public IUnArcXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {

            this.fileName = fileName;

            this.extendedMsg = extendedMsg;

            this.volumeID = volumeID;

            this.eCode = eCode;

        }
    }

    /// <summary>
    /// fSize is an int and fDate is already a DateTime. overwriteMode uses the same enum as the
    /// control's OverwriteMode property.
    /// </summary>
    public class IUnArcXEvents_OnFileExistsEvent
    {

        public string fileName;

        public string newFileName;

        public int fSize;

        public System.DateTime fDate;

        public ZTVXSuite.ztvOverwriteMode overwriteMode;


        public IUnArcXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, System.DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {

            this.fileName = fileName;

            this.newFileName = newFileName;

            this.fSize = fSize;

            this.fDate = fDate;

            this.overwriteMode = overwriteMode;

        }
    }

    /// <summary>
    /// Both progress values are shorts, and this class does not enforce any range on them.
    /// </summary>
    public class IUnArcXEvents_OnProgressEvent
    {

        public short progressByFile;

        public short progressByArchive;


        public IUnArcXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {

            this.progressByFile = progressByFile;

            this.progressByArchive = progressByArchive;

        }
    }

    /// <summary>
    /// Holds the old and new names as given. Being public fields, they can be changed by any
    /// handler that receives the object.
    /// </summary>
    public class IUnArcXEvents_OnRenameFileEvent
    {

        public string fileName;

        public string newFileName;


        public IUnArcXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {

            this.fileName = fileName;

            this.newFileName = newFileName;

        }
    }

    /// <summary>
    /// Carries a single float, stored unchanged by the constructor.
    /// </summary>
    public class IUnArcXEvents_OnElapsedTimeEvent
    {

        public float elapsedTime;


        public IUnArcXEvents_OnElapsedTimeEvent(float elapsedTime)
        {

            this.elapsedTime = elapsedTime;

        }
    }
}
