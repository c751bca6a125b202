// Wrapper of the UnArjX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{9bae6e90-8d61-4c1f-85ca-eafce0131e31}")]
    public class AxUnArjX : AxHost
    {
        private ZTVXSuite.IUnArjX ocx;

        private AxUnArjXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxUnArjX() :
                base("9bae6e90-8d61-4c1f-85ca-eafce0131e31")
        {
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ConfirmOverwrites
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ConfirmOverwrites;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ConfirmOverwrites = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ExtractDir
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExtractDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExtractDir;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExtractDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExtractDir = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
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

        public virtual int Extract()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Extract", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Extract();
        }

        public event System.EventHandler OnActivate;

        public event IUnArjXEvents_OnBeginEventHandler OnBegin;

        public event System.EventHandler OnDeactivate;

        public event IUnArjXEvents_OnEndEventHandler OnEnd;

        public event IUnArjXEvents_OnErrorEventHandler OnError;

        public event IUnArjXEvents_OnFileExistsEventHandler OnFileExists;

        public event IUnArjXEvents_OnGetPasswordEventHandler OnGetPassword;

        public event IUnArjXEvents_OnProgressEventHandler OnProgress;

        public event IUnArjXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IUnArjXEvents_OnRenameFileEventHandler OnRenameFile;

        public event IUnArjXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IUnArjXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUnArjXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUnArjXEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ZTVXSuite.IUnArjX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnActivate(object sender, System.EventArgs e)
        {
            if ((this.OnActivate != null))
            {
                this.OnActivate(sender, e);
            }
        }

        internal void RaiseOnOnBegin(object sender, IUnArjXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnDeactivate != null))
            {
                this.OnDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IUnArjXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUnArjXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUnArjXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnGetPassword(object sender, IUnArjXEvents_OnGetPasswordEvent e)
        {
            if ((this.OnGetPassword != null))
            {
                this.OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IUnArjXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IUnArjXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnRenameFile(object sender, IUnArjXEvents_OnRenameFileEvent e)
        {
            if ((this.OnRenameFile != null))
            {
                this.OnRenameFile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUnArjXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IUnArjXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
