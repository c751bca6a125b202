// Wrapper of the ArchiveSplitterX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{f26f1b0f-1a74-49d0-9c38-04f3e30cbae2}")]
    public class AxArchiveSplitterX : AxHost
    {
        private ZTVXSuite.IArchiveSplitterX ocx;

        private AxArchiveSplitterXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxArchiveSplitterX() :
                base("f26f1b0f-1a74-49d0-9c38-04f3e30cbae2")
        {
        }

        public event System.EventHandler OnBegin;

        public event IArchiveSplitterXEvents_OnSplitDeleteVolumeEventHandler OnSplitDeleteVolume;

        public event IArchiveSplitterXEvents_OnEndEventHandler OnEnd;

        public event IArchiveSplitterXEvents_OnErrorEventHandler OnError;

        public event IArchiveSplitterXEvents_OnFileExistsEventHandler OnFileExists;

        public event IArchiveSplitterXEvents_OnProgressEventHandler OnProgress;

        public event IArchiveSplitterXEvents_OnSplitNewVolumeEventHandler OnSplitNewVolume;

        public event IArchiveSplitterXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxArchiveSplitterXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IArchiveSplitterXEvents));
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
                this.ocx = ((ZTVXSuite.IArchiveSplitterX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnBegin(object sender, System.EventArgs e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnSplitDeleteVolume(object sender, IArchiveSplitterXEvents_OnSplitDeleteVolumeEvent e)
        {
            if ((this.OnSplitDeleteVolume != null))
            {
                this.OnSplitDeleteVolume(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IArchiveSplitterXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IArchiveSplitterXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IArchiveSplitterXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IArchiveSplitterXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnSplitNewVolume(object sender, IArchiveSplitterXEvents_OnSplitNewVolumeEvent e)
        {
            if ((this.OnSplitNewVolume != null))
            {
                this.OnSplitNewVolume(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IArchiveSplitterXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }
    }
}
