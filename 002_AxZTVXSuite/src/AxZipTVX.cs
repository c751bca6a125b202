// Wrapper of the ZipTVX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{2c898bc6-1593-423a-9bce-e1fd6e945f4b}")]
    public class AxZipTVX : AxHost
    {
        private ZTVXSuite.IZipTVX ocx;

        private AxZipTVXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxZipTVX() :
                base("2c898bc6-1593-423a-9bce-e1fd6e945f4b")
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
        public virtual string ArchiveComment
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveComment", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveComment;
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
        public virtual System.DateTime Date
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Date", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Date;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Encrypted
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Encrypted", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Encrypted;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ExternalAttr
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExternalAttr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExternalAttr;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FileName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileName;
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

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string PackedSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PackedSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PackedSize;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Ratio
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Ratio", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Ratio;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RecurseDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseDirs = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowEmptyDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ShowEmptyDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowEmptyDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ShowEmptyDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowEmptyDirs = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TotalPackedSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TotalPackedSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TotalPackedSize;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string UnpackedSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UnpackedSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnpackedSize;
            }
        }

        public virtual bool Activate()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Activate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Activate();
        }

        public virtual bool GetFileInfo(string fileName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetFileInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileInfo(fileName);
        }

        public virtual string GetFileType(string fileName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetFileType", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileType(fileName);
        }

        public virtual bool IsArcValid(ZTVXSuite.ztvArcType arcType)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsArcValid", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsArcValid(arcType);
        }

        public event System.EventHandler OnActivate;

        public event System.EventHandler OnDeactivate;

        public event IZipTVXEvents_OnErrorEventHandler OnError;

        public event IZipTVXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk;

        public event IZipTVXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk;

        public event IZipTVXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk;

        public event IZipTVXEvents_OnInsertDiskEventHandler OnInsertDisk;

        public event IZipTVXEvents_OnNextVolumeEventHandler OnNextVolume;

        public event IZipTVXEvents_OnReadEventHandler OnRead;

        public event System.EventHandler OnReadBegin;

        public event System.EventHandler OnReadEnd;

        public event IZipTVXEvents_OnReadFileEventHandler OnReadFile;

        public event IZipTVXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IZipTVXEvents_OnTotalsEventHandler OnTotals;

        public event IZipTVXEvents_OnCorruptZipHeaderEventHandler OnCorruptZipHeader;

        public event IZipTVXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxZipTVXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IZipTVXEvents));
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
                this.ocx = ((ZTVXSuite.IZipTVX)(this.GetOcx()));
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

        internal void RaiseOnOnError(object sender, IZipTVXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnGetZipFirstDisk(object sender, IZipTVXEvents_OnGetZipFirstDiskEvent e)
        {
            if ((this.OnGetZipFirstDisk != null))
            {
                this.OnGetZipFirstDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipNextDisk(object sender, IZipTVXEvents_OnGetZipNextDiskEvent e)
        {
            if ((this.OnGetZipNextDisk != null))
            {
                this.OnGetZipNextDisk(sender, e);
            }
        }

        internal void RaiseOnOnGetZipLastDisk(object sender, IZipTVXEvents_OnGetZipLastDiskEvent e)
        {
            if ((this.OnGetZipLastDisk != null))
            {
                this.OnGetZipLastDisk(sender, e);
            }
        }

        internal void RaiseOnOnInsertDisk(object sender, IZipTVXEvents_OnInsertDiskEvent e)
        {
            if ((this.OnInsertDisk != null))
            {
                this.OnInsertDisk(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(object sender, IZipTVXEvents_OnNextVolumeEvent e)
        {
            if ((this.OnNextVolume != null))
            {
                this.OnNextVolume(sender, e);
            }
        }

        internal void RaiseOnOnRead(object sender, IZipTVXEvents_OnReadEvent e)
        {
            if ((this.OnRead != null))
            {
                this.OnRead(sender, e);
            }
        }

        internal void RaiseOnOnReadBegin(object sender, System.EventArgs e)
        {
            if ((this.OnReadBegin != null))
            {
                this.OnReadBegin(sender, e);
            }
        }

        internal void RaiseOnOnReadEnd(object sender, System.EventArgs e)
        {
            if ((this.OnReadEnd != null))
            {
                this.OnReadEnd(sender, e);
            }
        }

        internal void RaiseOnOnReadFile(object sender, IZipTVXEvents_OnReadFileEvent e)
        {
            if ((this.OnReadFile != null))
            {
                this.OnReadFile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IZipTVXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnTotals(object sender, IZipTVXEvents_OnTotalsEvent e)
        {
            if ((this.OnTotals != null))
            {
                this.OnTotals(sender, e);
            }
        }

        internal void RaiseOnOnCorruptZipHeader(object sender, IZipTVXEvents_OnCorruptZipHeaderEvent e)
        {
            if ((this.OnCorruptZipHeader != null))
            {
                this.OnCorruptZipHeader(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IZipTVXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
