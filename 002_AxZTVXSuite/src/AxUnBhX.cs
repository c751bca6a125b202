// Wrapper of the UnBhX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{fab976cb-8f85-455b-802d-32024e2dc045}")]
    public class AxUnBhX : AxHost
    {
        private ZTVXSuite.IUnBhX ocx;

        private AxUnBhXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxUnBhX() :
                base("fab976cb-8f85-455b-802d-32024e2dc045")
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

        public event System.EventHandler OnDeactivate;

        public event IUnBhXEvents_OnProgressEventHandler OnProgress;

        public event IUnBhXEvents_OnBeginEventHandler OnBegin;

        public event IUnBhXEvents_OnEndEventHandler OnEnd;

        public event IUnBhXEvents_OnErrorEventHandler OnError;

        public event IUnBhXEvents_OnFileExistsEventHandler OnFileExists;

        public event IUnBhXEvents_OnGetPasswordEventHandler OnGetPassword;

        public event IUnBhXEvents_OnRenameFileEventHandler OnRenameFile;

        public event IUnBhXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event System.EventHandler OnActivate;

        public event IUnBhXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUnBhXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUnBhXEvents));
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
                this.ocx = ((ZTVXSuite.IUnBhX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnDeactivate != null))
            {
                this.OnDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IUnBhXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnBegin(object sender, IUnBhXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IUnBhXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUnBhXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUnBhXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnGetPassword(object sender, IUnBhXEvents_OnGetPasswordEvent e)
        {
            if ((this.OnGetPassword != null))
            {
                this.OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnRenameFile(object sender, IUnBhXEvents_OnRenameFileEvent e)
        {
            if ((this.OnRenameFile != null))
            {
                this.OnRenameFile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUnBhXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnActivate(object sender, System.EventArgs e)
        {
            if ((this.OnActivate != null))
            {
                this.OnActivate(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IUnBhXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
