// Wrapper of the RegArchiveX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{f535f9cb-27cb-48f9-b30e-f5116df48a44}")]
    public class AxRegArchiveX : AxHost
    {
        private ZTVXSuite.IRegArchiveX ocx;

        private AxRegArchiveXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxRegArchiveX() :
                base("f535f9cb-27cb-48f9-b30e-f5116df48a44")
        {
        }

        public event IRegArchiveXEvents_OnAssociationEventHandler OnAssociation;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxRegArchiveXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IRegArchiveXEvents));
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
                this.ocx = ((ZTVXSuite.IRegArchiveX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnAssociation(object sender, IRegArchiveXEvents_OnAssociationEvent e)
        {
            if ((this.OnAssociation != null))
            {
                this.OnAssociation(sender, e);
            }
        }
    }
}
