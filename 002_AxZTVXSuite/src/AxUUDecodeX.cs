// Wrapper of the UUDecodeX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{c22de3cf-1bb8-4db7-92d5-ff0d637ce9e8}")]
    public class AxUUDecodeX : AxHost
    {
        private ZTVXSuite.IUUDecodeX ocx;

        private AxUUDecodeXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxUUDecodeX() :
                base("c22de3cf-1bb8-4db7-92d5-ff0d637ce9e8")
        {
        }

        public event System.EventHandler OnActivate;

        public event System.EventHandler OnDeactivate;

        public event IUUDecodeXEvents_OnBeginEventHandler OnBegin;

        public event IUUDecodeXEvents_OnEndEventHandler OnEnd;

        public event IUUDecodeXEvents_OnErrorEventHandler OnError;

        public event IUUDecodeXEvents_OnProgressEventHandler OnProgress;

        public event IUUDecodeXEvents_OnFileExistsEventHandler OnFileExists;

        public event IUUDecodeXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IUUDecodeXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUUDecodeXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUUDecodeXEvents));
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
                this.ocx = ((ZTVXSuite.IUUDecodeX)(this.GetOcx()));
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

        internal void RaiseOnOnBegin(object sender, IUUDecodeXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IUUDecodeXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUUDecodeXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IUUDecodeXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUUDecodeXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IUUDecodeXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUUDecodeXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }
    }
}
