// Wrapper of the MakeCabX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{9ae2ccd2-3e5c-474d-8d49-a3759a0d3707}")]
    public class AxMakeCabX : AxHost
    {
        private ZTVXSuite.IMakeCabX ocx;

        private AxMakeCabXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxMakeCabX() :
                base("9ae2ccd2-3e5c-474d-8d49-a3759a0d3707")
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

        public event System.EventHandler OnActivate;

        public event IMakeCabXEvents_OnBeginEventHandler OnBegin;

        public event System.EventHandler OnDeactivate;

        public event IMakeCabXEvents_OnDeleteFileEventHandler OnDeleteFile;

        public event IMakeCabXEvents_OnRecurseDirEventHandler OnRecurseDir;

        public event IMakeCabXEvents_OnEndEventHandler OnEnd;

        public event IMakeCabXEvents_OnErrorEventHandler OnError;

        public event IMakeCabXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;

        public event IMakeCabXEvents_OnProgressEventHandler OnProgress;

        public event IMakeCabXEvents_OnReadEventHandler OnRead;

        public event IMakeCabXEvents_OnRenameFileEventHandler OnRenameFile;

        public event IMakeCabXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IMakeCabXEvents_OnReplaceFileEventHandler OnReplaceFile;

        public event IMakeCabXEvents_OnFileScanStatusEventHandler OnFileScanStatus;

        public event IMakeCabXEvents_OnGetNextCabinetEventHandler OnGetNextCabinet;

        public event IMakeCabXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxMakeCabXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IMakeCabXEvents));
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
                this.ocx = ((ZTVXSuite.IMakeCabX)(this.GetOcx()));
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

        internal void RaiseOnOnBegin(object sender, IMakeCabXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnDeactivate != null))
            {
                this.OnDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnDeleteFile(object sender, IMakeCabXEvents_OnDeleteFileEvent e)
        {
            if ((this.OnDeleteFile != null))
            {
                this.OnDeleteFile(sender, e);
            }
        }

        internal void RaiseOnOnRecurseDir(object sender, IMakeCabXEvents_OnRecurseDirEvent e)
        {
            if ((this.OnRecurseDir != null))
            {
                this.OnRecurseDir(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IMakeCabXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IMakeCabXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnNonWriteableArchive(object sender, IMakeCabXEvents_OnNonWriteableArchiveEvent e)
        {
            if ((this.OnNonWriteableArchive != null))
            {
                this.OnNonWriteableArchive(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IMakeCabXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnRead(object sender, IMakeCabXEvents_OnReadEvent e)
        {
            if ((this.OnRead != null))
            {
                this.OnRead(sender, e);
            }
        }

        internal void RaiseOnOnRenameFile(object sender, IMakeCabXEvents_OnRenameFileEvent e)
        {
            if ((this.OnRenameFile != null))
            {
                this.OnRenameFile(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IMakeCabXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnReplaceFile(object sender, IMakeCabXEvents_OnReplaceFileEvent e)
        {
            if ((this.OnReplaceFile != null))
            {
                this.OnReplaceFile(sender, e);
            }
        }

        internal void RaiseOnOnFileScanStatus(object sender, IMakeCabXEvents_OnFileScanStatusEvent e)
        {
            if ((this.OnFileScanStatus != null))
            {
                this.OnFileScanStatus(sender, e);
            }
        }

        internal void RaiseOnOnGetNextCabinet(object sender, IMakeCabXEvents_OnGetNextCabinetEvent e)
        {
            if ((this.OnGetNextCabinet != null))
            {
                this.OnGetNextCabinet(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IMakeCabXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
