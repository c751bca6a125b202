// Wrapper of the UnAceX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{ab27ebe7-9077-4879-8034-096b5c0a86c7}")]
    public class AxUnAceX : AxHost
    {
        private ZTVXSuite.IUnAceX ocx;

        private AxUnAceXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxUnAceX() :
                base("ab27ebe7-9077-4879-8034-096b5c0a86c7")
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

        public event System.EventHandler OnDeactivate;

        public event IUnAceXEvents_OnProgressEventHandler OnProgress;

        public event IUnAceXEvents_OnGetPasswordEventHandler OnGetPassword;

        public event IUnAceXEvents_OnBeginEventHandler OnBegin;

        public event IUnAceXEvents_OnEndEventHandler OnEnd;

        public event IUnAceXEvents_OnErrorEventHandler OnError;

        public event IUnAceXEvents_OnFileExistsEventHandler OnFileExists;

        public event IUnAceXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IUnAceXEvents_OnRenameFileEventHandler OnRenameFile;

        public event IUnAceXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IUnAceXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUnAceXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUnAceXEvents));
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
                this.ocx = ((ZTVXSuite.IUnAceX)(this.GetOcx()));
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

        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnDeactivate != null))
            {
                this.OnDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IUnAceXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnGetPassword(object sender, IUnAceXEvents_OnGetPasswordEvent e)
        {
            if ((this.OnGetPassword != null))
            {
                this.OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnBegin(object sender, IUnAceXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IUnAceXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUnAceXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUnAceXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IUnAceXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnRenameFile(object sender, IUnAceXEvents_OnRenameFileEvent e)
        {
            if ((this.OnRenameFile != null))
            {
                this.OnRenameFile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUnAceXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IUnAceXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
