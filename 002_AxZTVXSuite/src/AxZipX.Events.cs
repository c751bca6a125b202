/*
 * Defines plain data holders, one per event, each with public fields and a constructor that copies
 * its arguments into those fields in the same order. No type here calls another or shares state,
 * and none has methods beyond its constructor. Every field is public and not readonly, so any code
 * holding one of these objects can overwrite its values after construction. The ZTVXSuite import
 * supplies the overwrite-mode enum used by one of the types.
 */
using ZTVXSuite;
using System;

namespace AxZTVXSuite
{
    /// <summary>
    /// Has the same two short fields as IZipXEvents_OnProgressEvent, but the two are distinct
    /// types, so one cannot be passed where the other is expected.
    /// </summary>
    public class IZipXEvents_OnTmpFileProgressEvent
    {

        public short progressByFile;

        public short progressByArchive;

        public IZipXEvents_OnTmpFileProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IZipXEvents_OnTmpFileMoveBeginEvent
    {

        public string archive;

        public string tempFileName;

        /// <summary>
        /// A handler can set this after construction; the constructor only seeds the initial value
        /// passed in.
        /// </summary>
        public bool cancel;

        public IZipXEvents_OnTmpFileMoveBeginEvent(string archive, string tempFileName, bool cancel)
        {
            this.archive = archive;
            this.tempFileName = tempFileName;
            this.cancel = cancel;
        }
    }

    public class IZipXEvents_OnBeginEvent
    {

        public string fileName;

        /// <summary>
        /// Stored exactly as given with no range check, so zero or negative counts pass through
        /// unchanged.
        /// </summary>
        public int count;

        public bool extract;

        public IZipXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IZipXEvents_OnDeleteFileEvent
    {

        public string fileName;

        public int count;

        /// <summary>
        /// Paired with count, but nothing here checks that count stays at or below maxCount.
        /// </summary>
        public int maxCount;

        public IZipXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount)
        {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }

    public class IZipXEvents_OnDiskWriteProtectErrEvent
    {

        /// <summary>
        /// This single-flag shape repeats in IZipXEvents_OnDiskInDrvErrEvent, which is a separate
        /// type with its own abort field.
        /// </summary>
        public bool abort;

        public IZipXEvents_OnDiskWriteProtectErrEvent(bool abort)
        {
            this.abort = abort;
        }
    }

    public class IZipXEvents_OnDiskInDrvErrEvent
    {

        public bool abort;

        public IZipXEvents_OnDiskInDrvErrEvent(bool abort)
        {
            this.abort = abort;
        }
    }

    public class IZipXEvents_OnDiskSpanFileExistsEvent
    {

        public string fileName;

        public System.DateTime fileDate;

        /// <summary>
        /// Typed with the enum from ZTVXSuite and writable like the bool flags, so a handler can
        /// replace the mode it was constructed with.
        /// </summary>
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IZipXEvents_OnDiskSpanFileExistsEvent(string fileName, System.DateTime fileDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IZipXEvents_OnEndEvent
    {

        public string fileName;

        public bool cRC_PASS;

        public IZipXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IZipXEvents_OnErrorEvent
    {

        public string fileName;

        public string extendedMsg;

        public string volumeID;

        /// <summary>
        /// Kept as a raw int with no mapping to text here, so extendedMsg is the only message
        /// carried alongside it.
        /// </summary>
        public int eCode;

        public IZipXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IZipXEvents_OnRecurseDirEvent
    {

        public string directory;

        public IZipXEvents_OnRecurseDirEvent(string directory)
        {
            this.directory = directory;
        }
    }

    public class IZipXEvents_OnInsertDiskEvent
    {

        public string volumeName;

        public bool cancel;

        public IZipXEvents_OnInsertDiskEvent(string volumeName, bool cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }

    public class IZipXEvents_OnNonWriteableArchiveEvent
    {

        public string archiveFile;

        public bool writeToFile;

        public IZipXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile)
        {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }

    public class IZipXEvents_OnProgressEvent
    {

        public short progressByFile;

        public short progressByArchive;

        public IZipXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IZipXEvents_OnReadEvent
    {

        public int offset;

        public int filenum;

        public IZipXEvents_OnReadEvent(int offset, int filenum)
        {
            this.offset = offset;
            this.filenum = filenum;
        }
    }

    public class IZipXEvents_OnRenameDupeFileEvent
    {

        public string fileName;

        /// <summary>
        /// Neither field is readonly, so a handler can change newFileName as well as rename.
        /// </summary>
        public string newFileName;

        public bool rename;

        public IZipXEvents_OnRenameDupeFileEvent(string fileName, string newFileName, bool rename)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.rename = rename;
        }
    }

    public class IZipXEvents_OnElapsedTimeEvent
    {

        /// <summary>
        /// Stored as a float, which holds fewer significant digits than a double, so very large
        /// values are rounded.
        /// </summary>
        public float elapsedTime;

        public IZipXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IZipXEvents_OnReplaceFileEvent
    {

        public string fileName;

        public string newFileName;

        public System.DateTime oldDate;

        public System.DateTime newDate;

        /// <summary>
        /// Sizes are carried as strings rather than numbers, so a consumer must parse them before
        /// doing any arithmetic; the same holds for filesSize and the space fields further down.
        /// </summary>
        public string fileSize;

        public string newFileSize;

        public int attr;

        public int newAttr;

        public bool replace;

        /// <summary>
        /// Takes nine arguments in a fixed order, with old and new values alternating, so swapping
        /// two arguments of the same type still compiles but stores them in the wrong fields.
        /// </summary>
        public IZipXEvents_OnReplaceFileEvent(string fileName, string newFileName, System.DateTime oldDate, System.DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, bool replace)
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

    public class IZipXEvents_OnFileScanStatusEvent
    {

        public string fileName;

        public int filesCount;

        public string filesSize;

        public IZipXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }

    public class IZipXEvents_OnClearDiskEvent
    {

        public string drive;

        /// <summary>
        /// All three space values are strings, so comparing requiredSpace with freeSpace needs
        /// parsing first; a plain string comparison would order them by characters, not by size.
        /// </summary>
        public string requiredSpace;

        public string freeSpace;

        public string totalSpace;

        public bool cancel;

        public IZipXEvents_OnClearDiskEvent(string drive, string requiredSpace, string freeSpace, string totalSpace, bool cancel)
        {
            this.drive = drive;
            this.requiredSpace = requiredSpace;
            this.freeSpace = freeSpace;
            this.totalSpace = totalSpace;
            this.cancel = cancel;
        }
    }
}
