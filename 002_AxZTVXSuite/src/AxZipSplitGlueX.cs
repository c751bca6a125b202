// Wrapper of the ZipSplitGlueX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{29ffcdd5-17aa-443d-ba69-bae29d056db7}")]
    public class AxZipSplitGlueX : AxHost
    {
        private ZTVXSuite.IZipSplitGlueX ocx;

        private AxZipSplitGlueXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxZipSplitGlueX() :
                base("29ffcdd5-17aa-443d-ba69-bae29d056db7")
        {
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArcType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArcType = value;
            }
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
        public virtual string OutArchiveFile
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OutArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OutArchiveFile;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OutArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OutArchiveFile = value;
            }
        }

        public virtual string GetZtvStr(int code)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetZtvStr(code);
        }

        public virtual int GlueArchive()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GlueArchive", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GlueArchive();
        }

        public event IZipSplitGlueXEvents_OnFileExistsEventHandler OnFileExists;

        public event IZipSplitGlueXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IZipSplitGlueXEvents_OnGetFileCountEventHandler OnGetFileCount;

        public event System.EventHandler OnActivate;

        public event System.EventHandler OnDeactivate;

        public event IZipSplitGlueXEvents_OnErrorEventHandler OnError;

        public event IZipSplitGlueXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxZipSplitGlueXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IZipSplitGlueXEvents));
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
                this.ocx = ((ZTVXSuite.IZipSplitGlueX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnFileExists(object sender, IZipSplitGlueXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IZipSplitGlueXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnGetFileCount(object sender, IZipSplitGlueXEvents_OnGetFileCountEvent e)
        {
            if ((this.OnGetFileCount != null))
            {
                this.OnGetFileCount(sender, e);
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

        internal void RaiseOnOnError(object sender, IZipSplitGlueXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IZipSplitGlueXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }
    }
}
