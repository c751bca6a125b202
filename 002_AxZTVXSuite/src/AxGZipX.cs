// Wrapper of the GZipX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{7dc6bc68-03a0-4c69-8b66-0a1746e8b6d5}")]
    public class AxGZipX : AxHost
    {
        private ZTVXSuite.IGZipX ocx;

        private AxGZipXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxGZipX() :
                base("7dc6bc68-03a0-4c69-8b66-0a1746e8b6d5")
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
        public virtual ZTVXSuite.ztvCompressMethod CompressMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressMethod;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressMethod = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvCompressionMethod CompressionMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressionMethod;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressionMethod = value;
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
        public virtual ZTVXSuite.ztvDeleteOptions DeleteOptions
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOptions", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeleteOptions;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOptions", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeleteOptions = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual StdVCL.IStrings ExcludeSpec
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExcludeSpec;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExcludeSpec = value;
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
        public virtual bool IncludeHiddenDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeHiddenDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeHiddenDirs = value;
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
        public virtual bool StoreEmptySubDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreEmptySubDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreEmptySubDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreEmptySubDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreEmptySubDirs = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvStoredDirNames StoredDirNames
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoredDirNames", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoredDirNames;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoredDirNames", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoredDirNames = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvSwitch Switch
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Switch", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Switch;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Switch", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Switch = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TranslateOemChar;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TranslateOemChar = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ZTVXSuite.ztvDeflateType DeflateType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeflateType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeflateType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeflateType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeflateType = value;
            }
        }

        public virtual int Compress()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Compress", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Compress();
        }

        public virtual void SetAttributeExState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeExState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeExState(attr, value);
        }

        public virtual void SetAttributeState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeState(attr, value);
        }

        public event IGZipXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;

        public event IGZipXEvents_OnProgressEventHandler OnProgress;

        public event IGZipXEvents_OnBeginEventHandler OnBegin;

        public event IGZipXEvents_OnEndEventHandler OnEnd;

        public event IGZipXEvents_OnErrorEventHandler OnError;

        public event IGZipXEvents_OnReadEventHandler OnRead;

        public event IGZipXEvents_OnFileExistsEventHandler OnFileExists;

        public event IGZipXEvents_OnRecurseDirEventHandler OnRecurseDir;

        public event System.EventHandler OnActivate;

        public event System.EventHandler OnDeactivate;

        public event IGZipXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IGZipXEvents_OnDeleteFileEventHandler OnDeleteFile;

        public event IGZipXEvents_OnFileScanStatusEventHandler OnFileScanStatus;

        public event IGZipXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxGZipXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IGZipXEvents));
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
                this.ocx = ((ZTVXSuite.IGZipX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnNonWriteableArchive(object sender, IGZipXEvents_OnNonWriteableArchiveEvent e)
        {
            if ((this.OnNonWriteableArchive != null))
            {
                this.OnNonWriteableArchive(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IGZipXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnBegin(object sender, IGZipXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IGZipXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IGZipXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnRead(object sender, IGZipXEvents_OnReadEvent e)
        {
            if ((this.OnRead != null))
            {
                this.OnRead(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IGZipXEvents_OnFileExistsEvent e)
        {
            if ((this.OnFileExists != null))
            {
                this.OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnRecurseDir(object sender, IGZipXEvents_OnRecurseDirEvent e)
        {
            if ((this.OnRecurseDir != null))
            {
                this.OnRecurseDir(sender, e);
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

        internal void RaiseOnOnElapsedTime(object sender, IGZipXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnDeleteFile(object sender, IGZipXEvents_OnDeleteFileEvent e)
        {
            if ((this.OnDeleteFile != null))
            {
                this.OnDeleteFile(sender, e);
            }
        }

        internal void RaiseOnOnFileScanStatus(object sender, IGZipXEvents_OnFileScanStatusEvent e)
        {
            if ((this.OnFileScanStatus != null))
            {
                this.OnFileScanStatus(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IGZipXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
