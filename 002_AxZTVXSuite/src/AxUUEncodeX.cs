/*
 * Wraps a COM control with the CLSID shown below as a Windows Forms AxHost control, so it can be
 * placed on forms and driven from C#. AxHost calls AttachInterfaces to cache the control's
 * IUUEncodeX interface in ocx, and every property and method wrapper forwards to that cached
 * interface. Each wrapper throws InvalidActiveXStateException while ocx is still null. CreateSink
 * hooks an event multicaster to the control's IUUEncodeXEvents connection point, and DetachSink
 * undoes that. The internal Raise methods fire the public events, and small classes at the end
 * carry each event's arguments as public fields.
 */
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using ZTVXSuite;

    /// <summary>
    /// DesignTimeVisible lets the designer show the control in the toolbox. The Clsid attribute and
    /// the base constructor argument name the same COM class, so they must be changed together.
    /// </summary>
    [DesignTimeVisible(true)]
    [AxHost.Clsid("{ce786c90-e0f1-46a5-9258-4d4495d55f6f}")]
    public class AxUUEncodeX : AxHost
    {
        /// <summary>
        /// Cached interface pointer. It is null until AttachInterfaces succeeds, and it stays null
        /// if the cast there fails, because that exception is discarded.
        /// </summary>
        IUUEncodeX ocx = null;
        /// <summary>
        /// The sink object given to the connection point, held in a field so the wrapper keeps a
        /// reference to it while the control is connected.
        /// </summary>
        AxUUEncodeXEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection handle from CreateSink. It is null if CreateSink threw, and DetachSink relies
        /// on its try block to absorb that case.
        /// </summary>
        ConnectionPointCookie cookie;

        /// <summary>
        /// Passes the class id to AxHost, which creates the COM object later when the control's
        /// handle is built, not in this constructor.
        /// </summary>
        public AxUUEncodeX()
            : base("ce786c90-e0f1-46a5-9258-4d4495d55f6f")
        {
            // Registers AboutBox with AxHost so the host's about-box request reaches the control.
            // Calling it before the interface is attached throws.
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// DispId matches the dispatch id of the COM property. Hidden stops the designer from
        /// writing this value into generated form code, so it has to be set in code at run time
        /// once the control exists.
        /// </summary>
        [DispId(202), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvArcType ArcType
        {
            get
            {
                // Naming the property and PropertyGet in the exception tells the caller exactly
                // which access came before the control was created.
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ArcType;
            }
            // The value goes straight to the control with no checking here, so any invalid enum
            // value is left for the control to reject or accept.
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ArcType = value;
            }
        }

        /// <summary>
        /// Same guarded pass-through pattern as ArcType: the getter and setter each throw until ocx
        /// is attached, then forward unchanged.
        /// </summary>
        [DispId(203), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvCompressMethod CompressMethod
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CompressMethod;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CompressMethod = value;
            }
        }

        /// <summary>
        /// String value passed through as is, including null. The wrapper does not add a leading
        /// dot or trim it.
        /// </summary>
        [DispId(204), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual String DefaultExt
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultExt", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DefaultExt;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultExt", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DefaultExt = value;
            }
        }

        /// <summary>
        /// Int32 forwarded without any range check, so zero or negative values reach the control as
        /// given.
        /// </summary>
        [DispId(205), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Int32 KBytesPerVolume
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("KBytesPerVolume", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.KBytesPerVolume;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("KBytesPerVolume", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.KBytesPerVolume = value;
            }
        }

        /// <summary>
        /// Guarded string pass-through to the control's OutFileName.
        /// </summary>
        [DispId(206), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual String OutFileName
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OutFileName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OutFileName;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OutFileName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OutFileName = value;
            }
        }

        /// <summary>
        /// Boolean pass-through. Like the other Hidden properties, it is not saved by the designer.
        /// </summary>
        [DispId(207), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool WriteTableToFile
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("WriteTableToFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.WriteTableToFile;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("WriteTableToFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.WriteTableToFile = value;
            }
        }

        /// <summary>
        /// Guarded pass-through. Its DispId sits in the same numbering block as OutFileName.
        /// </summary>
        [DispId(208), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual String FileName
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FileName;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FileName = value;
            }
        }

        /// <summary>
        /// DispId 224 jumps out of the 201 to 208 run. It must equal the control's own id, not the
        /// next number in sequence.
        /// </summary>
        [DispId(224), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual String ArchiveFile
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ArchiveFile;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ArchiveFile = value;
            }
        }

        /// <summary>
        /// Setting this forwards a flag to the control during a run. This wrapper adds no
        /// synchronization around it.
        /// </summary>
        [DispId(253), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Cancel
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Cancel;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Cancel = value;
            }
        }

        /// <summary>
        /// DispId 201 is the lowest id here even though the property is declared after others.
        /// Declaration order does not matter; only the id does.
        /// </summary>
        [DispId(201), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ConfirmOverwrites
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ConfirmOverwrites;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ConfirmOverwrites", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ConfirmOverwrites = value;
            }
        }

        /// <summary>
        /// Guarded Boolean pass-through to the control.
        /// </summary>
        [DispId(277), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TranslateOemChar;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// Read-only: there is no setter, so assigning it does not compile. The Int32 is returned
        /// exactly as the control reports it, with no conversion to DateTime.
        /// </summary>
        [DispId(279), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Int32 ArchiveDate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ArchiveDate;
            }
        }

        /// <summary>
        /// Guarded string pass-through, declared last with the highest DispId, 298.
        /// </summary>
        [DispId(298), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual String DefaultDir
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.DefaultDir;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.DefaultDir = value;
            }
        }

        /// <summary>
        /// These events can only be invoked inside this class, and the only invokers shown are the
        /// Raise methods further down.
        /// </summary>
        public event IUUEncodeXEvents_OnBeginEventHandler OnBegin;
        public event IUUEncodeXEvents_OnDeleteFileEventHandler OnDeleteFile;
        public event IUUEncodeXEvents_OnEndEventHandler OnEnd;
        public event IUUEncodeXEvents_OnErrorEventHandler OnError;
        public event IUUEncodeXEvents_OnFileExistsEventHandler OnFileExists;
        public event IUUEncodeXEvents_OnRecurseDirEventHandler OnRecurseDir;
        public event IUUEncodeXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;
        public event IUUEncodeXEvents_OnProgressEventHandler OnProgress;
        /// <summary>
        /// Unlike the other events, activation and deactivation carry plain System.EventArgs rather
        /// than a custom argument class.
        /// </summary>
        public event System.EventHandler OnActivate;
        public event System.EventHandler OnDeactivate;
        public event IUUEncodeXEvents_OnElapsedTimeEventHandler OnElapsedTime;
        public event IUUEncodeXEvents_OnFileScanStatusEventHandler OnFileScanStatus;

        /// <summary>
        /// Returns the control's Int32 result unchanged. The wrapper attaches no meaning to the
        /// number.
        /// </summary>
        public virtual Int32 Compress()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Compress", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.Compress();
        }

        /// <summary>
        /// Forwards the archive type the caller passes. It does not use the ArcType property.
        /// </summary>
        public virtual bool IsPasswordSupported(ztvArcType arcType)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsPasswordSupported", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IsPasswordSupported(arcType);
        }

        /// <summary>
        /// Takes no argument, so whatever name comes back depends on the control's own state.
        /// </summary>
        public virtual String ArcTypeName()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ArcTypeName();
        }

        /// <summary>
        /// Guarded like the other methods, so the about box cannot be shown before AttachInterfaces
        /// has run.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }

        /// <summary>
        /// Asks the control about the given method value. It does not read the CompressMethod
        /// property.
        /// </summary>
        public virtual bool GetCompressMethodState(ztvCompressMethod cM)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCompressMethodState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCompressMethodState(cM);
        }

        /// <summary>
        /// The code is forwarded as is, and the string is returned unchanged. Any lookup happens
        /// inside the control.
        /// </summary>
        public virtual String GetZtvStr(Int32 code)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetZtvStr(code);
        }

        /// <summary>
        /// AxHost calls this to connect events. It needs ocx already set, so it depends on
        /// AttachInterfaces having run first.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster receives this wrapper so it has a way back to the Raise methods.
                eventMulticaster = new AxUUEncodeXEventMulticaster(this);
                // Subscribes the multicaster to the control's IUUEncodeXEvents connection point.
                // If ocx is null or the control lacks that point, the exception is swallowed and
                // no events arrive.
                cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(IUUEncodeXEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called by AxHost when the control is torn down, to stop event delivery.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // If CreateSink failed, cookie is null, and the resulting exception is caught here
                // like any other.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the COM object exists, and the properties and methods are usable
        /// only after it succeeds.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // An object that does not implement IUUEncodeX makes this cast throw. The catch
                // leaves ocx null, so every wrapper then raises InvalidActiveXStateException.
                ocx = (IUUEncodeX)GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// The null check skips the call when nobody has subscribed, so raising with no handlers
        /// does nothing.
        /// </summary>
        internal void RaiseOnOnBegin(object sender, IUUEncodeXEvents_OnBeginEvent e)
        {
            if (OnBegin != null)
            {
                OnBegin(sender, e);
            }
        }

        internal void RaiseOnOnDeleteFile(object sender, IUUEncodeXEvents_OnDeleteFileEvent e)
        {
            if (OnDeleteFile != null)
            {
                OnDeleteFile(sender, e);
            }
        }

        internal void RaiseOnOnEnd(object sender, IUUEncodeXEvents_OnEndEvent e)
        {
            if (OnEnd != null)
            {
                OnEnd(sender, e);
            }
        }

        internal void RaiseOnOnError(object sender, IUUEncodeXEvents_OnErrorEvent e)
        {
            if (OnError != null)
            {
                OnError(sender, e);
            }
        }

        internal void RaiseOnOnFileExists(object sender, IUUEncodeXEvents_OnFileExistsEvent e)
        {
            if (OnFileExists != null)
            {
                OnFileExists(sender, e);
            }
        }

        internal void RaiseOnOnRecurseDir(object sender, IUUEncodeXEvents_OnRecurseDirEvent e)
        {
            if (OnRecurseDir != null)
            {
                OnRecurseDir(sender, e);
            }
        }

        internal void RaiseOnOnNonWriteableArchive(object sender, IUUEncodeXEvents_OnNonWriteableArchiveEvent e)
        {
            if (OnNonWriteableArchive != null)
            {
                OnNonWriteableArchive(sender, e);
            }
        }

        internal void RaiseOnOnProgress(object sender, IUUEncodeXEvents_OnProgressEvent e)
        {
            if (OnProgress != null)
            {
                OnProgress(sender, e);
            }
        }

        /// <summary>
        /// Same subscriber check as the other Raise methods, but with standard EventArgs.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, System.EventArgs e)
        {
            if (OnActivate != null)
            {
                OnActivate(sender, e);
            }
        }

        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if (OnDeactivate != null)
            {
                OnDeactivate(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(object sender, IUUEncodeXEvents_OnElapsedTimeEvent e)
        {
            if (OnElapsedTime != null)
            {
                OnElapsedTime(sender, e);
            }
        }

        internal void RaiseOnOnFileScanStatus(object sender, IUUEncodeXEvents_OnFileScanStatusEvent e)
        {
            if (OnFileScanStatus != null)
            {
                OnFileScanStatus(sender, e);
            }
        }
    }

    /// <summary>
    /// Paremeters for the OnBegin event
    /// </summary>
    public class IUUEncodeXEvents_OnBeginEvent
    {
        /// <summary>
        /// Filled only by the constructor below. The fields are public and can be changed by any
        /// handler that receives the object.
        /// </summary>
        public String fileName;
        public Int32 count;
        public Boolean extract;

        public IUUEncodeXEvents_OnBeginEvent(String fileName, Int32 count, Boolean extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    /// <summary>
    /// Paremeters for the OnDeleteFile event
    /// </summary>
    public class IUUEncodeXEvents_OnDeleteFileEvent
    {
        public String fileName;
        public Int32 count;
        public Int32 maxCount;

        /// <summary>
        /// Copies all three arguments into fields without checking, so count may exceed maxCount if
        /// the caller passes it that way.
        /// </summary>
        public IUUEncodeXEvents_OnDeleteFileEvent(String fileName, Int32 count, Int32 maxCount)
        {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }

    /// <summary>
    /// Paremeters for the OnEnd event
    /// </summary>
    public class IUUEncodeXEvents_OnEndEvent
    {
        public String fileName;
        /// <summary>
        /// The field name keeps the casing of the event's own parameter.
        /// </summary>
        public Boolean cRC_PASS;

        public IUUEncodeXEvents_OnEndEvent(String fileName, Boolean cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    /// <summary>
    /// Paremeters for the OnError event
    /// </summary>
    public class IUUEncodeXEvents_OnErrorEvent
    {
        public String fileName;
        public String extendedMsg;
        public String volumeID;
        public Int32 eCode;

        /// <summary>
        /// Stores the error code and the three strings as given, so null strings pass through.
        /// </summary>
        public IUUEncodeXEvents_OnErrorEvent(String fileName, String extendedMsg, String volumeID, Int32 eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    /// <summary>
    /// Paremeters for the OnFileExists event
    /// </summary>
    public class IUUEncodeXEvents_OnFileExistsEvent
    {
        public String fileName;
        /// <summary>
        /// Unlike the Int32 ArchiveDate property, this argument is already a DateTime.
        /// </summary>
        public System.DateTime fileDate;
        /// <summary>
        /// Public field, so a handler can assign a different mode to this object.
        /// </summary>
        public ztvOverwriteMode overwriteMode;

        public IUUEncodeXEvents_OnFileExistsEvent(String fileName, System.DateTime fileDate, ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }

    /// <summary>
    /// Paremeters for the OnRecurseDir event
    /// </summary>
    public class IUUEncodeXEvents_OnRecurseDirEvent
    {
        public String directory;

        public IUUEncodeXEvents_OnRecurseDirEvent(String directory)
        {
            this.directory = directory;
        }
    }

    /// <summary>
    /// Paremeters for the OnNonWriteableArchive event
    /// </summary>
    public class IUUEncodeXEvents_OnNonWriteableArchiveEvent
    {
        public String archiveFile;
        public Boolean writeToFile;

        /// <summary>
        /// Stores both values as given. A handler may change writeToFile on the object it receives.
        /// </summary>
        public IUUEncodeXEvents_OnNonWriteableArchiveEvent(String archiveFile, Boolean writeToFile)
        {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }

    /// <summary>
    /// Paremeters for the OnProgress event
    /// </summary>
    public class IUUEncodeXEvents_OnProgressEvent
    {
        /// <summary>
        /// Both progress values are Int16, not Int32.
        /// </summary>
        public Int16 progressByFile;
        public Int16 progressByArchive;

        public IUUEncodeXEvents_OnProgressEvent(Int16 progressByFile, Int16 progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    /// <summary>
    /// Paremeters for the OnElapseTime event
    /// </summary>
    public class IUUEncodeXEvents_OnElapsedTimeEvent
    {
        /// <summary>
        /// Single-precision value stored as given.
        /// </summary>
        public Single elapsedTime;

        public IUUEncodeXEvents_OnElapsedTimeEvent(Single elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    /// <summary>
    /// Paremeters for the OnFileScanStatus event
    /// </summary>
    public class IUUEncodeXEvents_OnFileScanStatusEvent
    {
        public String fileName;
        public Int32 filesCount;
        /// <summary>
        /// The size arrives as a String rather than a number, so handlers must parse it themselves.
        /// </summary>
        public String filesSize;

        public IUUEncodeXEvents_OnFileScanStatusEvent(String fileName, Int32 filesCount, String filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }
}
