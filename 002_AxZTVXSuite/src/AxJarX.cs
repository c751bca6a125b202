// Wrapper of the JarX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{40bd7b89-d276-4a4d-809b-39884a373585}")]
    public class AxJarX : AxHost
    {
        private ZTVXSuite.IJarX ocx;

        private AxJarXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxJarX() :
                base("40bd7b89-d276-4a4d-809b-39884a373585")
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

        public event IJarXEvents_OnErrorEventHandler OnError;

        public event IJarXEvents_OnTmpFileProgressEventHandler OnTmpFileProgress;

        public event IJarXEvents_OnTmpFileMoveBeginEventHandler OnTmpFileMoveBegin;

        public event System.EventHandler OnTmpFileMoveEnd;

        public event IJarXEvents_OnBeginEventHandler OnBegin;

        public event IJarXEvents_OnDeleteFileEventHandler OnDeleteFile;

        public event IJarXEvents_OnDiskWriteProtectErrEventHandler OnDiskWriteProtectErr;

        public event IJarXEvents_OnDiskInDrvErrEventHandler OnDiskInDrvErr;

        public event IJarXEvents_OnDiskSpanFileExistsEventHandler OnDiskSpanFileExists;

        public event IJarXEvents_OnEndEventHandler OnEnd;

        public event IJarXEvents_OnRecurseDirEventHandler OnRecurseDir;

        public event IJarXEvents_OnInsertDiskEventHandler OnInsertDisk;

        public event IJarXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;

        public event IJarXEvents_OnProgressEventHandler OnProgress;

        public event IJarXEvents_OnReadEventHandler OnRead;

        public event IJarXEvents_OnRenameDupeFileEventHandler OnRenameDupeFile;

        public event System.EventHandler OnActivate;

        public event System.EventHandler OnDeactivate;

        public event IJarXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IJarXEvents_OnReplaceFileEventHandler OnReplaceFile;

        public event IJarXEvents_OnFileScanStatusEventHandler OnFileScanStatus;

        public event IJarXEvents_OnClearDiskEventHandler OnClearDisk;

        public event IJarXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxJarXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IJarXEvents));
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
                this.ocx = ((ZTVXSuite.IJarX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnError(object sender, IJarXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnTmpFileProgress(object sender, IJarXEvents_OnTmpFileProgressEvent e)
        {
            if ((this.OnTmpFileProgress != null))
            {
                this.OnTmpFileProgress(sender, e);
            }
        }

        internal void RaiseOnOnTmpFileMoveBegin(object sender, IJarXEvents_OnTmpFileMoveBeginEvent e)
        {
            if ((this.OnTmpFileMoveBegin != null))
            {
                this.OnTmpFileMoveBegin(sender, e);
            }
        }

        internal void RaiseOnOnTmpFileMoveEnd(object sender, System.EventArgs e)
        {
            if ((this.OnTmpFileMoveEnd != null))
            {
                this.OnTmpFileMoveEnd(sender, e);
            }
        }

        internal void RaiseOnOnBegin(object sender, IJarXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnDeleteFile(object sender, IJarXEvents_OnDeleteFileEvent e)
        {
            if ((this.OnDeleteFile != null))
            {
                this.OnDeleteFile(sender, e);
            }
        }

        internal void RaiseOnOnDiskWriteProtectErr(object sender, IJarXEvents_OnDiskWriteProtectErrEvent e)
        {
            if ((this.OnDiskWriteProtectErr != null))
            {
                this.OnDiskWriteProtectErr(sender, e);
            }
        }

        internal void RaiseOnOnDiskInDrvErr(object sender, IJarXEvents_OnDiskInDrvErrEvent e)
        {
            if ((this.OnDiskInDrvErr != null))
            {
                this.OnDiskInDrvErr(sender, e);
            }
        }

        internal void RaiseOnOnDiskSpanFileExists(object sender, IJarXEvents_OnDiskSpanFileExistsEvent e)
        {
            if ((this.OnDiskSpanFileExists != null))
            {
                this.OnDiskSpanFileExists(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IJarXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnRecurseDir(object sender, IJarXEvents_OnRecurseDirEvent e)
        {
            if ((this.OnRecurseDir != null))
            {
                this.OnRecurseDir(sender, e);
            }
        }

        internal void RaiseOnOnInsertDisk(object sender, IJarXEvents_OnInsertDiskEvent e)
        {
            if ((this.OnInsertDisk != null))
            {
                this.OnInsertDisk(sender, e);
            }
        }

        internal void RaiseOnOnNonWriteableArchive(object sender, IJarXEvents_OnNonWriteableArchiveEvent e)
        {
            if ((this.OnNonWriteableArchive != null))
            {
                this.OnNonWriteableArchive(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IJarXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnRead(object sender, IJarXEvents_OnReadEvent e)
        {
            if ((this.OnRead != null))
            {
                this.OnRead(sender, e);
            }
        }

        internal void RaiseOnOnRenameDupeFile(object sender, IJarXEvents_OnRenameDupeFileEvent e)
        {
            if ((this.OnRenameDupeFile != null))
            {
                this.OnRenameDupeFile(sender, e);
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

        internal void RaiseOnOnElapsedTime(object sender, IJarXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnReplaceFile(object sender, IJarXEvents_OnReplaceFileEvent e)
        {
            if ((this.OnReplaceFile != null))
            {
                this.OnReplaceFile(sender, e);
            }
        }

        internal void RaiseOnOnFileScanStatus(object sender, IJarXEvents_OnFileScanStatusEvent e)
        {
            if ((this.OnFileScanStatus != null))
            {
                this.OnFileScanStatus(sender, e);
            }
        }

        internal void RaiseOnOnClearDisk(object sender, IJarXEvents_OnClearDiskEvent e)
        {
            if ((this.OnClearDisk != null))
            {
                this.OnClearDisk(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, IJarXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
