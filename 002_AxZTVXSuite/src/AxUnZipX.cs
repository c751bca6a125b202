// Wrapper of the UnZipX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{3d4e1e98-f609-43fb-b11e-b96c4c8dad73}")]
    public class AxUnZipX : AxHost
    {
        private ZTVXSuite.IUnZipX ocx;

        private AxUnZipXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxUnZipX() :
                base("3d4e1e98-f609-43fb-b11e-b96c4c8dad73")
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

        public event IUnZipXEvents_OnBeginEventHandler OnBegin;

        public event System.EventHandler OnDeactivate;

        public event IUnZipXEvents_OnEndEventHandler OnEnd;

        public event IUnZipXEvents_OnErrorEventHandler OnError;

        public event IUnZipXEvents_OnGetPasswordEventHandler OnGetPassword;

        public event IUnZipXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IUnZipXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk;

        public event IUnZipXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk;

        public event IUnZipXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk;

        public event IUnZipXEvents_OnFileExistsEventHandler OnFileExists;

        public event IUnZipXEvents_OnProgressEventHandler OnProgress;

        public event IUnZipXEvents_OnRenameFileEventHandler OnRenameFile;

        public event IUnZipXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IUnZipXEvents_OnCorruptZipHeaderEventHandler OnCorruptZipHeader;

        public event IUnZipXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUnZipXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUnZipXEvents));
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
                this.ocx = ((ZTVXSuite.IUnZipX)(this.GetOcx()));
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

        internal void RaiseOnOnBegin(object sender, IUnZipXEvents_OnBeginEvent e)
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

        internal void RaiseOnOnEnd(object sender, IUnZipXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUnZipXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnGetPassword(object sender, IUnZipXEvents_OnGetPasswordEvent e)
        {
            if ((this.OnGetPassword != null))
            {
                this.OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IUnZipXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnGetZipFirstDisk(object sender, IUnZipXEvents_OnGetZipFirstDiskEvent e)
        {
            if ((this.OnGetZipFirstDisk != null))
            {
                this.OnGetZipFirstDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipNextDisk(object sender, IUnZipXEvents_OnGetZipNextDiskEvent e)
        {
            if ((this.OnGetZipNextDisk != null))
            {
                this.OnGetZipNextDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipLastDisk(object sender, IUnZipXEvents_OnGetZipLastDiskEvent e)
        {
            if ((this.OnGetZipLastDisk != null))
            {
                this.OnGetZipLastDisk(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUnZipXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IUnZipXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnRenameFile(object sender, IUnZipXEvents_OnRenameFileEvent e)
        {
            if ((this.OnRenameFile != null))
            {
                this.OnRenameFile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUnZipXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnCorruptZipHeader(object sender, IUnZipXEvents_OnCorruptZipHeaderEvent e)
        {
            if ((this.OnCorruptZipHeader != null))
            {
                this.OnCorruptZipHeader(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IUnZipXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
