// Wrapper of the ZipCheckX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{3d450263-06cf-4378-bd28-a9c19ecb6277}")]
    public class AxZipCheckX : AxHost
    {
        private ZTVXSuite.IZipCheckX ocx;

        private AxZipCheckXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxZipCheckX() :
                base("3d450263-06cf-4378-bd28-a9c19ecb6277")
        {
        }

        public event System.EventHandler OnActivate;

        public event IZipCheckXEvents_OnBeginEventHandler OnBegin;

        public event IZipCheckXEvents_OnChangeArchiveEventHandler OnChangeArchive;

        public event System.EventHandler OnDeactivate;

        public event IZipCheckXEvents_OnEndEventHandler OnEnd;

        public event IZipCheckXEvents_OnErrorEventHandler OnError;

        public event IZipCheckXEvents_OnGetPasswordEventHandler OnGetPassword;

        public event IZipCheckXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk;

        public event IZipCheckXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk;

        public event IZipCheckXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk;

        public event IZipCheckXEvents_OnNestedTarFileEventHandler OnNestedTarFile;

        public event IZipCheckXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IZipCheckXEvents_OnProgressEventHandler OnProgress;

        public event IZipCheckXEvents_OnStatusEventHandler OnStatus;

        public event IZipCheckXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IZipCheckXEvents_OnCorruptZipHeaderEventHandler OnCorruptZipHeader;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxZipCheckXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IZipCheckXEvents));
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
                this.ocx = ((ZTVXSuite.IZipCheckX)(this.GetOcx()));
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

        internal void RaiseOnOnBegin(object sender, IZipCheckXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnChangeArchive(object sender, IZipCheckXEvents_OnChangeArchiveEvent e)
        {
            if ((this.OnChangeArchive != null))
            {
                this.OnChangeArchive(sender, e);
            }
        }

        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnDeactivate != null))
            {
                this.OnDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IZipCheckXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IZipCheckXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnGetPassword(object sender, IZipCheckXEvents_OnGetPasswordEvent e)
        {
            if ((this.OnGetPassword != null))
            {
                this.OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnGetZipFirstDisk(object sender, IZipCheckXEvents_OnGetZipFirstDiskEvent e)
        {
            if ((this.OnGetZipFirstDisk != null))
            {
                this.OnGetZipFirstDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipNextDisk(object sender, IZipCheckXEvents_OnGetZipNextDiskEvent e)
        {
            if ((this.OnGetZipNextDisk != null))
            {
                this.OnGetZipNextDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipLastDisk(object sender, IZipCheckXEvents_OnGetZipLastDiskEvent e)
        {
            if ((this.OnGetZipLastDisk != null))
            {
                this.OnGetZipLastDisk(sender, e);
            }
        }

        internal void RaiseOnOnNestedTarFile(object sender, IZipCheckXEvents_OnNestedTarFileEvent e)
        {
            if ((this.OnNestedTarFile != null))
            {
                this.OnNestedTarFile(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IZipCheckXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IZipCheckXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnStatus(object sender, IZipCheckXEvents_OnStatusEvent e)
        {
            if ((this.OnStatus != null))
            {
                this.OnStatus(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IZipCheckXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnCorruptZipHeader(object sender, IZipCheckXEvents_OnCorruptZipHeaderEvent e)
        {
            if ((this.OnCorruptZipHeader != null))
            {
                this.OnCorruptZipHeader(sender, e);
            }
        }
    }
}
