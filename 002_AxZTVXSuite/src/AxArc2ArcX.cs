// Wrapper of the Arc2ArcX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{7e815d7f-b381-440c-af9c-ffae5b4619f8}")]
    public class AxArc2ArcX : AxHost
    {
        private ZTVXSuite.IArc2ArcX ocx;

        private AxArc2ArcXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxArc2ArcX() :
                base("7e815d7f-b381-440c-af9c-ffae5b4619f8")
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvOutArcType OutArcType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OutArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.OutArcType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("OutArcType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.OutArcType = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvDateAttribute DateAttribute
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DateAttribute;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DateAttribute = value;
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

        public virtual void Activate()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Activate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Activate();
        }

        public virtual int Count()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Count", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Count();
        }

        public virtual string GetZtvStr(int code)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetZtvStr(code);
        }

        public event IArc2ArcXEvents_OnErrorEventHandler OnError;

        public event System.EventHandler OnExtractActivate;

        public event System.EventHandler OnExtractDeactivate;

        public event IArc2ArcXEvents_OnExtractBeginEventHandler OnExtractBegin;

        public event IArc2ArcXEvents_OnExtractEndEventHandler OnExtractEnd;

        public event System.EventHandler OnCompressActivate;

        public event System.EventHandler OnCompressDeactivate;

        public event IArc2ArcXEvents_OnCompressBeginEventHandler OnCompressBegin;

        public event IArc2ArcXEvents_OnCompressEndEventHandler OnCompressEnd;

        public event System.EventHandler OnIntegrityActivate;

        public event System.EventHandler OnIntegrityDeactivate;

        public event IArc2ArcXEvents_OnIntegrityBeginEventHandler OnIntegrityBegin;

        public event IArc2ArcXEvents_OnIntegrityEndEventHandler OnIntegrityEnd;

        public event IArc2ArcXEvents_OnIntegrityStatusEventHandler OnIntegrityStatus;

        public event IArc2ArcXEvents_OnNestedTarFileEventHandler OnNestedTarFile;

        public event IArc2ArcXEvents_OnFileExistsEventHandler OnFileExists;

        public event IArc2ArcXEvents_OnProgressEventHandler OnProgress;

        public event IArc2ArcXEvents_OnGetPasswordEventHandler OnGetPassword;

        public event IArc2ArcXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IArc2ArcXEvents_OnRemoveTempfileEventHandler OnRemoveTempfile;

        public event IArc2ArcXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxArc2ArcXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IArc2ArcXEvents));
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
                this.ocx = ((ZTVXSuite.IArc2ArcX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnError(object sender, IArc2ArcXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnExtractActivate(object sender, System.EventArgs e)
        {
            if ((this.OnExtractActivate != null))
            {
                this.OnExtractActivate(sender, e);
            }
        }

        internal void RaiseOnOnExtractDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnExtractDeactivate != null))
            {
                this.OnExtractDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnExtractBegin(object sender, IArc2ArcXEvents_OnExtractBeginEvent e)
        {
            if ((this.OnExtractBegin != null))
            {
                this.OnExtractBegin(sender, e);
            }
        }

        internal void RaiseOnOnExtractEnd(object sender, IArc2ArcXEvents_OnExtractEndEvent e)
        {
            if ((this.OnExtractEnd != null))
            {
                this.OnExtractEnd(sender, e);
            }
        }

        internal void RaiseOnOnCompressActivate(object sender, System.EventArgs e)
        {
            if ((this.OnCompressActivate != null))
            {
                this.OnCompressActivate(sender, e);
            }
        }

        internal void RaiseOnOnCompressDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnCompressDeactivate != null))
            {
                this.OnCompressDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnCompressBegin(object sender, IArc2ArcXEvents_OnCompressBeginEvent e)
        {
            if ((this.OnCompressBegin != null))
            {
                this.OnCompressBegin(sender, e);
            }
        }

        internal void RaiseOnOnCompressEnd(object sender, IArc2ArcXEvents_OnCompressEndEvent e)
        {
            if ((this.OnCompressEnd != null))
            {
                this.OnCompressEnd(sender, e);
            }
        }

        internal void RaiseOnOnIntegrityActivate(object sender, System.EventArgs e)
        {
            if ((this.OnIntegrityActivate != null))
            {
                this.OnIntegrityActivate(sender, e);
            }
        }

        internal void RaiseOnOnIntegrityDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnIntegrityDeactivate != null))
            {
                this.OnIntegrityDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnIntegrityBegin(object sender, IArc2ArcXEvents_OnIntegrityBeginEvent e)
        {
            if ((this.OnIntegrityBegin != null))
            {
                this.OnIntegrityBegin(sender, e);
            }
        }

        internal void RaiseOnOnIntegrityEnd(object sender, IArc2ArcXEvents_OnIntegrityEndEvent e)
        {
            if ((this.OnIntegrityEnd != null))
            {
                this.OnIntegrityEnd(sender, e);
            }
        }

        internal void RaiseOnOnIntegrityStatus(object sender, IArc2ArcXEvents_OnIntegrityStatusEvent e)
        {
            if ((this.OnIntegrityStatus != null))
            {
                this.OnIntegrityStatus(sender, e);
            }
        }

        internal void RaiseOnOnNestedTarFile(object sender, IArc2ArcXEvents_OnNestedTarFileEvent e)
        {
            if ((this.OnNestedTarFile != null))
            {
                this.OnNestedTarFile(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IArc2ArcXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IArc2ArcXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnGetPassword(object sender, IArc2ArcXEvents_OnGetPasswordEvent e)
        {
            if ((this.OnGetPassword != null))
            {
                this.OnGetPassword(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IArc2ArcXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnRemoveTempfile(object sender, IArc2ArcXEvents_OnRemoveTempfileEvent e)
        {
            if ((this.OnRemoveTempfile != null))
            {
                this.OnRemoveTempfile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IArc2ArcXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }
    }
}
