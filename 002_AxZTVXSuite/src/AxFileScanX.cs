// Wrapper of the FileScanX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{12e8dc5f-b41c-4f6c-9072-b7da98f3a971}")]
    public class AxFileScanX : AxHost
    {
        private ZTVXSuite.IFileScanX ocx;

        private AxFileScanXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxFileScanX() :
                base("12e8dc5f-b41c-4f6c-9072-b7da98f3a971")
        {
        }

        public event IFileScanXEvents_OnRootDirChangeEventHandler OnRootDirChange;

        public event IFileScanXEvents_OnRecurseDirEventHandler OnRecurseDir;

        public event IFileScanXEvents_OnScanFileEventHandler OnScanFile;

        public event IFileScanXEvents_OnFinishedEventHandler OnFinished;

        public event IFileScanXEvents_OnListFoundFilesEventHandler OnListFoundFiles;

        public event System.EventHandler OnListBegin;

        public event System.EventHandler OnListEnd;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxFileScanXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IFileScanXEvents));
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
                this.ocx = ((ZTVXSuite.IFileScanX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnRootDirChange(object sender, IFileScanXEvents_OnRootDirChangeEvent e)
        {
            if ((this.OnRootDirChange != null))
            {
                this.OnRootDirChange(sender, e);
            }
        }

        internal void RaiseOnOnRecurseDir(object sender, IFileScanXEvents_OnRecurseDirEvent e)
        {
            if ((this.OnRecurseDir != null))
            {
                this.OnRecurseDir(sender, e);
            }
        }

        internal void RaiseOnOnScanFile(object sender, IFileScanXEvents_OnScanFileEvent e)
        {
            if ((this.OnScanFile != null))
            {
                this.OnScanFile(sender, e);
            }
        }

        internal void RaiseOnOnFinished(object sender, IFileScanXEvents_OnFinishedEvent e)
        {
            if ((this.OnFinished != null))
            {
                this.OnFinished(sender, e);
            }
        }

        internal void RaiseOnOnListFoundFiles(object sender, IFileScanXEvents_OnListFoundFilesEvent e)
        {
            if ((this.OnListFoundFiles != null))
            {
                this.OnListFoundFiles(sender, e);
            }
        }

        internal void RaiseOnOnListBegin(object sender, System.EventArgs e)
        {
            if ((this.OnListBegin != null))
            {
                this.OnListBegin(sender, e);
            }
        }

        internal void RaiseOnOnListEnd(object sender, System.EventArgs e)
        {
            if ((this.OnListEnd != null))
            {
                this.OnListEnd(sender, e);
            }
        }
    }
}
