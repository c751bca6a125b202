/*
 * Wraps a COM ActiveX control as a Windows Forms control through AxHost, so a form can call its
 * archive and execution members and subscribe to its callbacks as .NET events. AxHost creates the
 * COM object from the class id given to the base constructor. AttachInterfaces then stores its
 * IZipRunX interface in ocx, and CreateSink connects an AxZipRunXEventMulticaster to the control's
 * IZipRunXEvents connection point. Every method and property forwards to ocx after checking that
 * it is set. Callbacks travel from the control into the multicaster, then into the internal
 * RaiseOn methods, which invoke the delegate fields kept by the public event accessors.
 */
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;
    using ZTVXSuite;

    [DesignTimeVisible(true), AxHost.ClsidAttribute("{53731a74-ab84-488f-a243-51efe741d737}")]
    public class AxZipRunX : AxHost
    {
        /// <summary>
        /// Holds the ConnectionPointCookie made in CreateSink, typed as object. DetachSink casts it
        /// back to disconnect. It stays null if the cookie constructor threw.
        /// </summary>
        private object cookie;
        /// <summary>
        /// The sink handed to the connection point, created in CreateSink with this wrapper as its
        /// parent so callbacks can reach the RaiseOn methods.
        /// </summary>
        private AxZipRunXEventMulticaster eventMulticaster;
        /// <summary>
        /// The control's interface, set only by AttachInterfaces. It is null before that or if the
        /// cast failed, and each forwarding member tests it first.
        /// </summary>
        private IZipRunX ocx;
        /// <summary>
        /// These delegate fields back the public events. Each is null while nobody is subscribed,
        /// which is why every RaiseOn method tests for null before invoking.
        /// </summary>
        private EventHandler OnExtractActivateEvent;
        private EventHandler OnExtractDeactivateEvent;
        private IZipRunXEvents_OnExtractBeginEventHandler OnExtractBeginEvent;
        private IZipRunXEvents_OnExtractEndEventHandler OnExtractEndEvent;
        private IZipRunXEvents_OnExtractFileExistsEventHandler OnExtractFileExistsEvent;
        private IZipRunXEvents_OnNextVolumeEventHandler OnNextVolumeEvent;
        private IZipRunXEvents_OnGetPasswordEventHandler OnGetPasswordEvent;
        private EventHandler OnActivateEvent;
        private EventHandler OnDeactivateEvent;
        private IZipRunXEvents_OnErrorEventHandler OnErrorEvent;
        private IZipRunXEvents_OnExtractProgressEventHandler OnExtractProgressEvent;
        private IZipRunXEvents_OnRemoveTempfileEventHandler OnRemoveTempfileEvent;
        private IZipRunXEvents_OnElapsedTimeEventHandler OnElapsedTimeEvent;

        /// <summary>
        /// Each event has explicit accessors marked Synchronized, so add and remove lock on this
        /// instance and two threads subscribing at once cannot overwrite each other's handler.
        /// Delegate.Combine and Delegate.Remove return a new invocation list rather than changing
        /// the old one. Removing a handler that is not in the list leaves the list as it was.
        /// Removing the last handler sets the field back to null.
        /// </summary>
        public event EventHandler OnActivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnActivateEvent = (EventHandler)Delegate.Combine(this.OnActivateEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnActivateEvent = (EventHandler)Delegate.Remove(this.OnActivateEvent, value);
            }
        }

        public event EventHandler OnDeactivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnDeactivateEvent = (EventHandler)Delegate.Combine(this.OnDeactivateEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnDeactivateEvent = (EventHandler)Delegate.Remove(this.OnDeactivateEvent, value);
            }
        }

        public event IZipRunXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnElapsedTimeEvent = (IZipRunXEvents_OnElapsedTimeEventHandler)Delegate.Combine(this.OnElapsedTimeEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnElapsedTimeEvent = (IZipRunXEvents_OnElapsedTimeEventHandler)Delegate.Remove(this.OnElapsedTimeEvent, value);
            }
        }

        public event IZipRunXEvents_OnErrorEventHandler OnError
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnErrorEvent = (IZipRunXEvents_OnErrorEventHandler)Delegate.Combine(this.OnErrorEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnErrorEvent = (IZipRunXEvents_OnErrorEventHandler)Delegate.Remove(this.OnErrorEvent, value);
            }
        }

        public event EventHandler OnExtractActivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnExtractActivateEvent = (EventHandler)Delegate.Combine(this.OnExtractActivateEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnExtractActivateEvent = (EventHandler)Delegate.Remove(this.OnExtractActivateEvent, value);
            }
        }

        /// <summary>
        /// Every handler receives the same event object, in subscription order. With two handlers,
        /// the extract value left by the second one is what the sink copies back to the control.
        /// </summary>
        public event IZipRunXEvents_OnExtractBeginEventHandler OnExtractBegin
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnExtractBeginEvent = (IZipRunXEvents_OnExtractBeginEventHandler)Delegate.Combine(this.OnExtractBeginEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnExtractBeginEvent = (IZipRunXEvents_OnExtractBeginEventHandler)Delegate.Remove(this.OnExtractBeginEvent, value);
            }
        }

        public event EventHandler OnExtractDeactivate
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnExtractDeactivateEvent = (EventHandler)Delegate.Combine(this.OnExtractDeactivateEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnExtractDeactivateEvent = (EventHandler)Delegate.Remove(this.OnExtractDeactivateEvent, value);
            }
        }

        public event IZipRunXEvents_OnExtractEndEventHandler OnExtractEnd
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnExtractEndEvent = (IZipRunXEvents_OnExtractEndEventHandler)Delegate.Combine(this.OnExtractEndEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnExtractEndEvent = (IZipRunXEvents_OnExtractEndEventHandler)Delegate.Remove(this.OnExtractEndEvent, value);
            }
        }

        /// <summary>
        /// The sink reads newFileName and overwriteMode only after all handlers return, so the last
        /// handler to assign them decides the answer.
        /// </summary>
        public event IZipRunXEvents_OnExtractFileExistsEventHandler OnExtractFileExists
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnExtractFileExistsEvent = (IZipRunXEvents_OnExtractFileExistsEventHandler)Delegate.Combine(this.OnExtractFileExistsEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnExtractFileExistsEvent = (IZipRunXEvents_OnExtractFileExistsEventHandler)Delegate.Remove(this.OnExtractFileExistsEvent, value);
            }
        }

        public event IZipRunXEvents_OnExtractProgressEventHandler OnExtractProgress
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnExtractProgressEvent = (IZipRunXEvents_OnExtractProgressEventHandler)Delegate.Combine(this.OnExtractProgressEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnExtractProgressEvent = (IZipRunXEvents_OnExtractProgressEventHandler)Delegate.Remove(this.OnExtractProgressEvent, value);
            }
        }

        /// <summary>
        /// Handlers can fill in password and tryAgain on the shared event object; both sinks return
        /// these two fields to the control.
        /// </summary>
        public event IZipRunXEvents_OnGetPasswordEventHandler OnGetPassword
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnGetPasswordEvent = (IZipRunXEvents_OnGetPasswordEventHandler)Delegate.Combine(this.OnGetPasswordEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnGetPasswordEvent = (IZipRunXEvents_OnGetPasswordEventHandler)Delegate.Remove(this.OnGetPasswordEvent, value);
            }
        }

        /// <summary>
        /// Whether a new volumeName gets back to the control depends on the sink signature; cancel
        /// is returned by both sinks.
        /// </summary>
        public event IZipRunXEvents_OnNextVolumeEventHandler OnNextVolume
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnNextVolumeEvent = (IZipRunXEvents_OnNextVolumeEventHandler)Delegate.Combine(this.OnNextVolumeEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnNextVolumeEvent = (IZipRunXEvents_OnNextVolumeEventHandler)Delegate.Remove(this.OnNextVolumeEvent, value);
            }
        }

        /// <summary>
        /// The handler type takes IZipRunXEvents_OnRemoveTempfileEvent, whose only field is the
        /// file name.
        /// </summary>
        public event IZipRunXEvents_OnRemoveTempfileEventHandler OnRemoveTempfile
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.OnRemoveTempfileEvent = (IZipRunXEvents_OnRemoveTempfileEventHandler)Delegate.Combine(this.OnRemoveTempfileEvent, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.OnRemoveTempfileEvent = (IZipRunXEvents_OnRemoveTempfileEventHandler)Delegate.Remove(this.OnRemoveTempfileEvent, value);
            }
        }

        /// <summary>
        /// AxHost uses the class id string to create that COM class when the control is created.
        /// Registering AboutBox as AxHost's about-box callback makes it available to hosts that ask
        /// the control to show its about box.
        /// </summary>
        public AxZipRunX() : base("53731a74-ab84-488f-a243-51efe741d737")
        {
            this.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// Forwards to the control. Like every forwarding member here, it throws
        /// InvalidActiveXStateException when ocx is null, for example before the handle exists or
        /// after the interface cast failed. The exception carries the member name and the invoke
        /// kind.
        /// </summary>
        public virtual void AboutBox()
        {
            if (this.ocx is null)
                throw new InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            this.ocx.AboutBox();
        }

        /// <summary>
        /// Returns the control's string unchanged. Nothing is cached, so each call goes to the COM
        /// object.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if (this.ocx is null)
                throw new InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
            return this.ocx.ArcTypeName();
        }

        /// <summary>
        /// AxHost calls this once the control exists. Any exception from GetOcx or the cast is
        /// swallowed, leaving ocx null. The failure then shows up later as
        /// InvalidActiveXStateException from the first member used, not here.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (IZipRunX)this.GetOcx();
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Uses ocx, so it depends on AttachInterfaces having run first. The cookie subscribes the
        /// multicaster to ocx's IZipRunXEvents connection point. If that throws, the exception is
        /// swallowed, cookie stays null and no event is ever raised, even though eventMulticaster
        /// was created.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxZipRunXEventMulticaster(this);
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(IZipRunXEvents));
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Unhooks the sink through the stored cookie. When cookie is null, the cast still succeeds
        /// but Disconnect throws NullReferenceException, which the catch absorbs. Detaching without
        /// a connected sink is therefore silent.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                ((ConnectionPointCookie)this.cookie).Disconnect();
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Passes fileToRun to the control unchanged, null included, and returns its bool. The
        /// control alone decides what true or false means.
        /// </summary>
        public virtual bool Execute(string fileToRun)
        {
            if (this.ocx is null)
                throw new InvalidActiveXStateException("Execute", AxHost.ActiveXInvokeKind.MethodInvoke);
            return this.ocx.Execute(fileToRun);
        }

        /// <summary>
        /// Passes any int straight through with no range check and returns the control's string for
        /// that code.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if (this.ocx is null)
                throw new InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            return this.ocx.GetZtvStr(code);
        }

        /// <summary>
        /// Called by the multicaster with the wrapper as sender. When nobody subscribed, nothing
        /// happens. Otherwise the handlers run synchronously in subscription order.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, EventArgs e)
        {
            if (this.OnActivateEvent is not null)
            {
                this.OnActivateEvent(sender, e);
            }
        }

        internal void RaiseOnOnDeactivate(object sender, EventArgs e)
        {
            if (this.OnDeactivateEvent is not null)
            {
                this.OnDeactivateEvent(sender, e);
            }
        }

        /// <summary>
        /// The sink's callback returns to the control only after this call and every handler in it
        /// finish, so a slow handler holds up the control.
        /// </summary>
        internal void RaiseOnOnElapsedTime(object sender, IZipRunXEvents_OnElapsedTimeEvent e)
        {
            if (this.OnElapsedTimeEvent is not null)
            {
                this.OnElapsedTimeEvent(sender, e);
            }
        }

        /// <summary>
        /// If a handler throws, later handlers in the list are skipped. The exception propagates
        /// into the sink method and so into the control's callback.
        /// </summary>
        internal void RaiseOnOnError(object sender, IZipRunXEvents_OnErrorEvent e)
        {
            if (this.OnErrorEvent is not null)
            {
                this.OnErrorEvent(sender, e);
            }
        }

        internal void RaiseOnOnExtractActivate(object sender, EventArgs e)
        {
            if (this.OnExtractActivateEvent is not null)
            {
                this.OnExtractActivateEvent(sender, e);
            }
        }

        /// <summary>
        /// Handlers share one event object. A later handler sees fields already changed by an
        /// earlier one, and the sink reads the final values after this returns.
        /// </summary>
        internal void RaiseOnOnExtractBegin(object sender, IZipRunXEvents_OnExtractBeginEvent e)
        {
            if (this.OnExtractBeginEvent is not null)
            {
                this.OnExtractBeginEvent(sender, e);
            }
        }

        internal void RaiseOnOnExtractDeactivate(object sender, EventArgs e)
        {
            if (this.OnExtractDeactivateEvent is not null)
            {
                this.OnExtractDeactivateEvent(sender, e);
            }
        }

        internal void RaiseOnOnExtractEnd(object sender, IZipRunXEvents_OnExtractEndEvent e)
        {
            if (this.OnExtractEndEvent is not null)
            {
                this.OnExtractEndEvent(sender, e);
            }
        }

        /// <summary>
        /// The sink copies newFileName and overwriteMode out of e after this returns, so handlers
        /// must change e's fields rather than replace e.
        /// </summary>
        internal void RaiseOnOnExtractFileExists(object sender, IZipRunXEvents_OnExtractFileExistsEvent e)
        {
            if (this.OnExtractFileExistsEvent is not null)
            {
                this.OnExtractFileExistsEvent(sender, e);
            }
        }

        internal void RaiseOnOnExtractProgress(object sender, IZipRunXEvents_OnExtractProgressEvent e)
        {
            if (this.OnExtractProgressEvent is not null)
            {
                this.OnExtractProgressEvent(sender, e);
            }
        }

        /// <summary>
        /// After this returns, the sink copies e.password and e.tryAgain into its by-reference
        /// parameters.
        /// </summary>
        internal void RaiseOnOnGetPassword(object sender, IZipRunXEvents_OnGetPasswordEvent e)
        {
            if (this.OnGetPasswordEvent is not null)
            {
                this.OnGetPasswordEvent(sender, e);
            }
        }

        /// <summary>
        /// The null check means the fields of e reach the sink unchanged when no handler is
        /// attached, so cancel keeps the value the control sent.
        /// </summary>
        internal void RaiseOnOnNextVolume(object sender, IZipRunXEvents_OnNextVolumeEvent e)
        {
            if (this.OnNextVolumeEvent is not null)
            {
                this.OnNextVolumeEvent(sender, e);
            }
        }

        /// <summary>
        /// No value from e is copied back, so handlers here can only observe.
        /// </summary>
        internal void RaiseOnOnRemoveTempfile(object sender, IZipRunXEvents_OnRemoveTempfileEvent e)
        {
            if (this.OnRemoveTempfileEvent is not null)
            {
                this.OnRemoveTempfileEvent(sender, e);
            }
        }

        /// <summary>
        /// All properties follow one pattern. The getter or setter forwards to ocx under the given
        /// DispId, and throws InvalidActiveXStateException with PropertyGet or PropertySet when ocx
        /// is null. Hidden serialization stops the designer from writing these values into form
        /// setup code, so they have to be assigned in code at run time.
        /// </summary>
        [DispId(244), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Cancel
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.Cancel;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.Cancel = value;
            }
        }

        /// <summary>
        /// Browsable(false) also removes it from the property grid. The control's string-list
        /// object is passed through without copying or conversion.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xcd)]
        public virtual StdVCL.IStrings FileSpec
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.FileSpec;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.FileSpec = value;
            }
        }

        /// <summary>
        /// Forwarded without a range check; any int, including zero or a negative value, reaches
        /// the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x103)]
        public virtual int PasswordAttempts
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("PasswordAttempts", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.PasswordAttempts;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("PasswordAttempts", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.PasswordAttempts = value;
            }
        }

        /// <summary>
        /// The string goes to the control unchanged, null included; the wrapper does no path
        /// checking.
        /// </summary>
        [DispId(0x105), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TempDir
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("TempDir", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.TempDir;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("TempDir", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.TempDir = value;
            }
        }

        /// <summary>
        /// A plain bool toggle passed through; the wrapper holds no copy, so reading it always asks
        /// the control.
        /// </summary>
        [DispId(0x10d), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.TranslateOemChar;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// Read-only: there is no setter, so assigning it does not compile. The int is returned
        /// exactly as the control reports it, without conversion.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x110)]
        public virtual int ArchiveDate
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.ArchiveDate;
            }
        }

        /// <summary>
        /// The string goes to the control unchanged; any check on whether the path exists is left
        /// to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xca)]
        public virtual string ArchiveFile
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.ArchiveFile;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.ArchiveFile = value;
            }
        }

        /// <summary>
        /// The enum value is passed through as is; a value outside the defined members is not
        /// rejected here.
        /// </summary>
        [DispId(0xcb), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvArcType ArcType
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.ArcType;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.ArcType = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xda)]
        public virtual ztvCpuType CpuType
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.CpuType;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.CpuType = value;
            }
        }

        /// <summary>
        /// The string is forwarded unparsed, so quoting and splitting of the parameters are left to
        /// the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xce)]
        public virtual string CommandLineParams
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("CommandLineParams", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.CommandLineParams;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("CommandLineParams", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.CommandLineParams = value;
            }
        }

        /// <summary>
        /// The enum value reaches the control without validation by the wrapper.
        /// </summary>
        [DispId(0xcc), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvExecMethod ExecutionMethod
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ExecutionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.ExecutionMethod;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ExecutionMethod", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.ExecutionMethod = value;
            }
        }

        /// <summary>
        /// Like FileSpec, it is hidden from the property grid and exposes the control's own
        /// string-list object.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xd1), Browsable(false)]
        public virtual StdVCL.IStrings Passwords
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("Passwords", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.Passwords;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("Passwords", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.Passwords = value;
            }
        }

        [DispId(0xdb), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RecurseDirs
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.RecurseDirs;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.RecurseDirs = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xcf)]
        public virtual bool UseStoredDirs
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("UseStoredDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.UseStoredDirs;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("UseStoredDirs", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.UseStoredDirs = value;
            }
        }

        /// <summary>
        /// The ztvExecState value is forwarded unchanged in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xd0)]
        public virtual ztvExecState WindowState
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("WindowState", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.WindowState;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("WindowState", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.WindowState = value;
            }
        }

        /// <summary>
        /// Forwarded without a check, so a zero or negative size reaches the control as given.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xd2)]
        public virtual int ZipCmntBufSize
        {
            get
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ZipCmntBufSize", AxHost.ActiveXInvokeKind.PropertyGet);
                return this.ocx.ZipCmntBufSize;
            }
            set
            {
                if (this.ocx is null)
                    throw new InvalidActiveXStateException("ZipCmntBufSize", AxHost.ActiveXInvokeKind.PropertySet);
                this.ocx.ZipCmntBufSize = value;
            }
        }
    }
}
