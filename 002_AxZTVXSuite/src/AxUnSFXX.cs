// Wrapper of the UnSFXX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{7d624deb-e2b4-4882-8e30-dd31bb2146f6}")]
    public class AxUnSFXX : AxHost
    {
        private ZTVXSuite.IUnSFXX ocx;

        private AxUnSFXXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxUnSFXX() :
                base("7d624deb-e2b4-4882-8e30-dd31bb2146f6")
        {
        }

        public event IUnSFXXEvents_OnFileExistsEventHandler OnFileExists;

        public event IUnSFXXEvents_OnErrorEventHandler OnError;

        public event IUnSFXXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxUnSFXXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IUnSFXXEvents));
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
                this.ocx = ((ZTVXSuite.IUnSFXX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUnSFXXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUnSFXXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUnSFXXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }
    }
}
