// Wrapper of the UnJarX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{55df37b9-00ab-4eb1-9841-2214942165a9}")]
    public class AxUnJarX : AxHost
    {
        private ZTVXSuite.IUnJarX ocx;

        private AxUnJarXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxUnJarX() :
                base("55df37b9-00ab-4eb1-9841-2214942165a9")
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

        public event IUnJarXEvents_OnBeginEventHandler OnBegin;

        public event System.EventHandler OnDeactivate;

        public event IUnJarXEvents_OnEndEventHandler OnEnd;

        public event IUnJarXEvents_OnErrorEventHandler OnError;

        public event IUnJarXEvents_OnGetPasswordEventHandler OnGetPassword;

        public event IUnJarXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IUnJarXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk;

        public event IUnJarXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk;

        public event IUnJarXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk;

        public event IUnJarXEvents_OnFileExistsEventHandler OnFileExists;

        public event IUnJarXEvents_OnProgressEventHandler OnProgress;

        public event IUnJarXEvents_OnRenameFileEventHandler OnRenameFile;

        public event IUnJarXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IUnJarXEvents_OnCorruptZipHeaderEventHandler OnCorruptZipHeader;

        public event IUnJarXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUnJarXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUnJarXEvents));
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
                this.ocx = ((ZTVXSuite.IUnJarX)(this.GetOcx()));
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

        internal void RaiseOnOnBegin(object sender, IUnJarXEvents_OnBeginEvent e)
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

        internal void RaiseOnOnEnd(object sender, IUnJarXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUnJarXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnGetPassword(object sender, IUnJarXEvents_OnGetPasswordEvent e)
        {
            if ((this.OnGetPassword != null))
            {
                this.OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IUnJarXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnGetZipFirstDisk(object sender, IUnJarXEvents_OnGetZipFirstDiskEvent e)
        {
            if ((this.OnGetZipFirstDisk != null))
            {
                this.OnGetZipFirstDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipNextDisk(object sender, IUnJarXEvents_OnGetZipNextDiskEvent e)
        {
            if ((this.OnGetZipNextDisk != null))
            {
                this.OnGetZipNextDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipLastDisk(object sender, IUnJarXEvents_OnGetZipLastDiskEvent e)
        {
            if ((this.OnGetZipLastDisk != null))
            {
                this.OnGetZipLastDisk(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUnJarXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IUnJarXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnRenameFile(object sender, IUnJarXEvents_OnRenameFileEvent e)
        {
            if ((this.OnRenameFile != null))
            {
                this.OnRenameFile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUnJarXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnCorruptZipHeader(object sender, IUnJarXEvents_OnCorruptZipHeaderEvent e)
        {
            if ((this.OnCorruptZipHeader != null))
            {
                this.OnCorruptZipHeader(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IUnJarXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
