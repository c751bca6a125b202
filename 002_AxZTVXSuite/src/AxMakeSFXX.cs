#pragma warning disable 1591

namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Drawing.Design;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using System.Windows.Forms.Design;


    /// <summary>
    /// Holds the arguments of a begin event; the constructor copies each parameter into the public,
    /// writable field of the same name.
    /// </summary>
    public class IMakeCabXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;
        public IMakeCabXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    /// <summary>
    /// Holds the file name and the two counters of a delete-file event; count and maxCount are
    /// stored exactly as passed, with no range check.
    /// </summary>
    public class IMakeCabXEvents_OnDeleteFileEvent
    {
        public string fileName;
        public int count;
        public int maxCount;
        public IMakeCabXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount)
        {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }

    /// <summary>
    /// Holds the single directory string of a recurse-directory event.
    /// </summary>
    public class IMakeCabXEvents_OnRecurseDirEvent
    {
        public string directory;
        public IMakeCabXEvents_OnRecurseDirEvent(string directory)
        {
            this.directory = directory;
        }
    }

    /// <summary>
    /// Holds the file name and the cRC_PASS flag of an end event, copied unchanged from the
    /// constructor.
    /// </summary>
    public class IMakeCabXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;
        public IMakeCabXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    /// <summary>
    /// Holds the error-event arguments: three strings and the integer eCode, which can be passed to
    /// GetZtvStr on the wrapper to get text for a code.
    /// </summary>
    public class IMakeCabXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;
        public IMakeCabXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    /// <summary>
    /// Holds the archive path and the writeToFile flag of a non-writeable-archive event.
    /// </summary>
    public class IMakeCabXEvents_OnNonWriteableArchiveEvent
    {
        public string archiveFile;
        public bool writeToFile;
        public IMakeCabXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile)
        {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }

    /// <summary>
    /// Holds two progress values as 16-bit shorts, matching the constructor's parameter types.
    /// </summary>
    public class IMakeCabXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;
        public IMakeCabXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    /// <summary>
    /// Holds the offset and file number of a read event.
    /// </summary>
    public class IMakeCabXEvents_OnReadEvent
    {
        public int offset;
        public int filenum;
        public IMakeCabXEvents_OnReadEvent(int offset, int filenum)
        {
            this.offset = offset;
            this.filenum = filenum;
        }
    }

    /// <summary>
    /// Holds the old and new names of a rename event.
    /// </summary>
    public class IMakeCabXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;
        public IMakeCabXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }

    /// <summary>
    /// Holds the elapsed time of the cab event set as a single-precision float.
    /// </summary>
    public class IMakeCabXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;
        public IMakeCabXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    /// <summary>
    /// Holds both sides of a replace-file comparison: dates as DateTime, sizes as strings and
    /// attributes as ints, plus the replace flag; all nine values are copied in constructor order.
    /// </summary>
    public class IMakeCabXEvents_OnReplaceFileEvent
    {
        public string fileName;
        public string newFileName;
        public DateTime oldDate;
        public DateTime newDate;
        public string fileSize;
        public string newFileSize;
        public int attr;
        public int newAttr;
        public bool replace;
        public IMakeCabXEvents_OnReplaceFileEvent(string fileName, string newFileName, DateTime oldDate, DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, bool replace)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.oldDate = oldDate;
            this.newDate = newDate;
            this.fileSize = fileSize;
            this.newFileSize = newFileSize;
            this.attr = attr;
            this.newAttr = newAttr;
            this.replace = replace;
        }
    }

    /// <summary>
    /// Holds a scan-status report; filesSize is a string while filesCount is an int.
    /// </summary>
    public class IMakeCabXEvents_OnFileScanStatusEvent
    {
        public string fileName;
        public int filesCount;
        public string filesSize;
        public IMakeCabXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }

    /// <summary>
    /// Holds next-cabinet arguments; cabParameters is typed only as object, so a handler must cast
    /// it to use it.
    /// </summary>
    public class IMakeCabXEvents_OnGetNextCabinetEvent
    {
        public object cabParameters;
        public string newCabFileName;
        public int previousCabEstimatedSize;
        public bool abortCreation;
        public IMakeCabXEvents_OnGetNextCabinetEvent(object cabParameters, string newCabFileName, int previousCabEstimatedSize, bool abortCreation)
        {
            this.cabParameters = cabParameters;
            this.newCabFileName = newCabFileName;
            this.previousCabEstimatedSize = previousCabEstimatedSize;
            this.abortCreation = abortCreation;
        }
    }

    /// <summary>
    /// The GUID in ClsidAttribute is the same one passed to the AxHost base constructor; both
    /// identify the COM class that gets created and must stay in step.
    /// </summary>
    [DesignTimeVisible(true)]
    [AxHost.ClsidAttribute("{1d2eeb4e-e280-4d1b-b633-5bd6d8c394c5}")]
    public class AxMakeSFXX : AxHost
    {
        /// <summary>
        /// Set by AttachInterfaces and null until that succeeds; every forwarding member checks it
        /// first.
        /// </summary>
        private ZTVXSuite.IMakeSFXX ocx;
        /// <summary>
        /// Receives the COM events; it is created in CreateSink and handed to the connection point.
        /// </summary>
        private AxMakeSFXXEventMulticaster eventMulticaster;
        /// <summary>
        /// Returned by the connection point; DetachSink calls Disconnect on it to end event
        /// delivery.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Each handler field is a combined multicast delegate and stays null while nothing is
        /// subscribed.
        /// </summary>
        private IMakeSFXXEvents_OnErrorEventHandler onErrorHandler;
        private IMakeSFXXEvents_OnFileExistsEventHandler onFileExistsHandler;
        private IMakeSFXXEvents_OnElapsedTimeEventHandler onElapsedTimeHandler;

        /// <summary>
        /// Passes the control's CLSID to AxHost and registers AboutBox as the about-box delegate,
        /// so AxHost can show the control's own dialog through it.
        /// </summary>
        public AxMakeSFXX() : base("1d2eeb4e-e280-4d1b-b633-5bd6d8c394c5")
        {
            SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// Hidden serialization keeps the designer from writing this value into generated code,
        /// because reading it needs the live COM object behind ocx.
        /// </summary>
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [DispId(202)]
        public virtual string ArchiveFile
        {
            get
            {

                // While the COM object is not attached, the call fails with an exception naming
                // the property and whether it was a get or a set, instead of a
                // NullReferenceException.
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveFile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArchiveFile = value;
            }
        }

        /// <summary>
        /// Reads and writes go straight through to the COM object, with the same null guard as
        /// ArchiveFile; nothing is cached on the .NET side.
        /// </summary>
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [DispId(203)]
        public virtual string TargetFile
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TargetFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TargetFile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TargetFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TargetFile = value;
            }
        }

        /// <summary>
        /// A plain string pass-through to the COM property with the same DispId-tagged,
        /// hidden-serialization pattern.
        /// </summary>
        [DispId(204)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        public virtual string SfxStubDir
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SfxStubDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SfxStubDir;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SfxStubDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SfxStubDir = value;
            }
        }

        /// <summary>
        /// Cancel can be both read and written, so a caller can read the current flag as well as
        /// set it.
        /// </summary>
        [DispId(229)]
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        public virtual bool Cancel
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cancel;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Cancel = value;
            }
        }

        /// <summary>
        /// Forwards the flag to the COM object unchanged, guarded like the other properties.
        /// </summary>
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [DispId(256)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TranslateOemChar;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// ArchiveDate has only a getter, so callers can read this int from the COM object but
        /// cannot assign it here.
        /// </summary>
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [DispId(259)]
        public virtual int ArchiveDate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveDate;
            }
        }

        /// <summary>
        /// The getter and setter use ztvArcType from the interop assembly directly, so the value is
        /// not converted on the way through.
        /// </summary>
        [DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)]
        [DispId(260)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArcType;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArcType = value;
            }
        }

        /// <summary>
        /// The add and remove accessors are marked Synchronized, so they lock on this instance
        /// while updating the delegate field. Delegate.Combine with a null field returns just the
        /// new handler. Removing a handler that was never added leaves the field as it was.
        /// </summary>
        public event IMakeSFXXEvents_OnErrorEventHandler OnError
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onErrorHandler = (IMakeSFXXEvents_OnErrorEventHandler) System.Delegate.Combine(this.onErrorHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onErrorHandler = (IMakeSFXXEvents_OnErrorEventHandler) System.Delegate.Remove(this.onErrorHandler, value);
            }
        }

        /// <summary>
        /// Built the same way as OnError. Handlers receive an IMakeSFXXEvents_OnFileExistsEvent,
        /// which carries a ztvOverwriteMode field.
        /// </summary>
        public event IMakeSFXXEvents_OnFileExistsEventHandler OnFileExists
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onFileExistsHandler = (IMakeSFXXEvents_OnFileExistsEventHandler) System.Delegate.Combine(this.onFileExistsHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onFileExistsHandler = (IMakeSFXXEvents_OnFileExistsEventHandler) System.Delegate.Remove(this.onFileExistsHandler, value);
            }
        }

        /// <summary>
        /// Built the same way as OnError. Handlers receive the elapsed time as a float.
        /// </summary>
        public event IMakeSFXXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.onElapsedTimeHandler = (IMakeSFXXEvents_OnElapsedTimeEventHandler) System.Delegate.Combine(this.onElapsedTimeHandler, value);
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.onElapsedTimeHandler = (IMakeSFXXEvents_OnElapsedTimeEventHandler) System.Delegate.Remove(this.onElapsedTimeHandler, value);
            }
        }

        /// <summary>
        /// Returns the bool reported by the COM CreateSfx call without changing it; the archive,
        /// target and stub settings above have to be set on the same ocx before the call.
        /// </summary>
        public virtual bool CreateSfx()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CreateSfx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreateSfx();
        }

        /// <summary>
        /// Returns the string the COM object gives for its archive type.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ArcTypeName();
        }

        /// <summary>
        /// Also reached through the delegate registered in the constructor, so it throws the same
        /// exception if the COM object is not attached when the about box is asked for.
        /// </summary>
        public virtual void AboutBox()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>
        /// Forwards the integer code unchanged and returns the COM object's string, for example for
        /// an eCode taken from an error event.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetZtvStr(code);
        }

        /// <summary>
        /// Any exception here is swallowed. If ocx is null or the control lacks the IMakeSFXXEvents
        /// connection point, cookie stays unset and none of the three events is ever raised, with
        /// no error reported.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxMakeSFXXEventMulticaster(this);
                // The cookie ties the multicaster to this instance's COM object; it is kept in a
                // field so DetachSink can end the link later.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IMakeSFXXEvents));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Exceptions are swallowed, including the one thrown when CreateSink failed and cookie is
        /// still null, so tearing down never throws from here.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// If GetOcx returns an object that does not implement IMakeSFXX, the cast fails, the
        /// exception is swallowed and ocx stays null. Every wrapped member then throws
        /// InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (ZTVXSuite.IMakeSFXX) this.GetOcx();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Sender and arguments come from the caller and are passed on unchanged; with no
        /// subscribers the field is null, so the check skips the call.
        /// </summary>
        internal void RaiseOnOnError(object sender, IMakeSFXXEvents_OnErrorEvent e)
        {
            if (this.onErrorHandler != null)
            {
                this.onErrorHandler(sender, e);
            }
        }

        /// <summary>
        /// Same pattern as RaiseOnOnError. Every handler in the combined delegate receives the same
        /// argument object, so the overwriteMode field they all see is shared.
        /// </summary>
        internal void RaiseOnOnFileExists(object sender, IMakeSFXXEvents_OnFileExistsEvent e)
        {
            if (this.onFileExistsHandler != null)
            {
                this.onFileExistsHandler(sender, e);
            }
        }

        /// <summary>
        /// Same pattern: the call reaches every OnElapsedTime subscriber in order and does nothing
        /// when the field is null.
        /// </summary>
        internal void RaiseOnOnElapsedTime(object sender, IMakeSFXXEvents_OnElapsedTimeEvent e)
        {
            if (this.onElapsedTimeHandler != null)
            {
                this.onElapsedTimeHandler(sender, e);
            }
        }
    }

    /// <summary>
    /// Holds the arguments of the SFX error event, laid out like IMakeCabXEvents_OnErrorEvent with
    /// three strings and the integer eCode.
    /// </summary>
    public class IMakeSFXXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;
        public IMakeSFXXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    /// <summary>
    /// Holds a file-exists report: the file name, its DateTime and an overwriteMode field that a
    /// handler can set, since the field is public and writable.
    /// </summary>
    public class IMakeSFXXEvents_OnFileExistsEvent
    {
        public string fileName;
        public DateTime fileDate;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;
        public IMakeSFXXEvents_OnFileExistsEvent(string fileName, DateTime fileDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }

    /// <summary>
    /// Holds the elapsed time that AxMakeSFXX passes to its OnElapsedTime handlers.
    /// </summary>
    public class IMakeSFXXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;
        public IMakeSFXXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }
}
