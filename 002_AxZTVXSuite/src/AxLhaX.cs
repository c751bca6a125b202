// Wrapper of the LhaX control, written like the other wrappers of this library.
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{978cf7b4-76ba-4691-84c6-fb11432973ae}")]
    public class AxLhaX : AxHost
    {
        private ZTVXSuite.ILhaX ocx;

        private AxLhaXEventMulticaster eventMulticaster;

        private AxHost.ConnectionPointCookie cookie;

        public AxLhaX() :
                base("978cf7b4-76ba-4691-84c6-fb11432973ae")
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

        public event ILhaXEvents_OnBeginEventHandler OnBegin;

        public event ILhaXEvents_OnDeleteFileEventHandler OnDeleteFile;

        public event ILhaXEvents_OnEndEventHandler OnEnd;

        public event ILhaXEvents_OnErrorEventHandler OnError;

        public event ILhaXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;

        public event ILhaXEvents_OnRecurseDirEventHandler OnRecurseDir;

        public event ILhaXEvents_OnProgressEventHandler OnProgress;

        public event ILhaXEvents_OnReadEventHandler OnRead;

        public event ILhaXEvents_OnRenameFileEventHandler OnRenameFile;

        public event ILhaXEvents_OnRenameDupeFileEventHandler OnRenameDupeFile;

        public event ILhaXEvents_OnTmpFileMoveBeginEventHandler OnTmpFileMoveBegin;

        public event System.EventHandler OnTmpFileMoveEnd;

        public event ILhaXEvents_OnTmpFileProgressEventHandler OnTmpFileProgress;

        public event System.EventHandler OnActivate;

        public event System.EventHandler OnDeactivate;

        public event ILhaXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event ILhaXEvents_OnReplaceFileEventHandler OnReplaceFile;

        public event ILhaXEvents_OnFileScanStatusEventHandler OnFileScanStatus;

        public event ILhaXEvents_OnExcludeFileEventHandler OnExcludeFile;

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxLhaXEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.ILhaXEvents));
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
                this.ocx = ((ZTVXSuite.ILhaX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        internal void RaiseOnOnBegin(object sender, ILhaXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnDeleteFile(object sender, ILhaXEvents_OnDeleteFileEvent e)
        {
            if ((this.OnDeleteFile != null))
            {
                this.OnDeleteFile(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, ILhaXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, ILhaXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        internal void RaiseOnOnNonWriteableArchive(object sender, ILhaXEvents_OnNonWriteableArchiveEvent e)
        {
            if ((this.OnNonWriteableArchive != null))
            {
                this.OnNonWriteableArchive(sender, e);
            }
        }

        internal void RaiseOnOnRecurseDir(object sender, ILhaXEvents_OnRecurseDirEvent e)
        {
            if ((this.OnRecurseDir != null))
            {
                this.OnRecurseDir(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, ILhaXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        internal void RaiseOnOnRead(object sender, ILhaXEvents_OnReadEvent e)
        {
            if ((this.OnRead != null))
            {
                this.OnRead(sender, e);
            }
        }

        internal void RaiseOnOnRenameFile(object sender, ILhaXEvents_OnRenameFileEvent e)
        {
            if ((this.OnRenameFile != null))
            {
                this.OnRenameFile(sender, e);
            }
        }

        internal void RaiseOnOnRenameDupeFile(object sender, ILhaXEvents_OnRenameDupeFileEvent e)
        {
            if ((this.OnRenameDupeFile != null))
            {
                this.OnRenameDupeFile(sender, e);
            }
        }

        internal void RaiseOnOnTmpFileMoveBegin(object sender, ILhaXEvents_OnTmpFileMoveBeginEvent e)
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

        internal void RaiseOnOnTmpFileProgress(object sender, ILhaXEvents_OnTmpFileProgressEvent e)
        {
            if ((this.OnTmpFileProgress != null))
            {
                this.OnTmpFileProgress(sender, e);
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

        internal void RaiseOnOnElapsedTime(object sender, ILhaXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnReplaceFile(object sender, ILhaXEvents_OnReplaceFileEvent e)
        {
            if ((this.OnReplaceFile != null))
            {
                this.OnReplaceFile(sender, e);
            }
        }

        internal void RaiseOnOnFileScanStatus(object sender, ILhaXEvents_OnFileScanStatusEvent e)
        {
            if ((this.OnFileScanStatus != null))
            {
                this.OnFileScanStatus(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(object sender, ILhaXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
