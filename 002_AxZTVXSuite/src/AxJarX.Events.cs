/*
 * Defines one plain carrier class per IJarXEvents event, each holding that event's arguments in
 * public fields that its constructor fills from parameters of the same names and order. The
 * classes have no other members, no behavior and no shared state, so every instance stands alone.
 * The compiler warning for public members without XML documentation is turned off here and turned
 * back on after the namespace closes, so only these declarations are affected.
 */
#pragma warning disable 1591

namespace AxZTVXSuite {
    /// <summary>
    /// Groups one error report: the file, the volume, the extra message text and the numeric code.
    /// The constructor copies the values without checks, so null strings stay null.
    /// </summary>
    public class IJarXEvents_OnErrorEvent {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;
        public IJarXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode) {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }
    
    /// <summary>
    /// Both values are short, so each must fit between -32768 and 32767. A larger int has to be
    /// narrowed with a cast before it can be passed in.
    /// </summary>
    public class IJarXEvents_OnTmpFileProgressEvent {
        public short progressByFile;
        public short progressByArchive;
        public IJarXEvents_OnTmpFileProgressEvent(short progressByFile, short progressByArchive) {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
    
    public class IJarXEvents_OnTmpFileMoveBeginEvent {
        public string archive;
        public string tempFileName;
        /// <summary>
        /// cancel is a public, writable field, and the constructor sets only its starting value.
        /// Any code holding the instance can assign it afterwards.
        /// </summary>
        public bool cancel;
        public IJarXEvents_OnTmpFileMoveBeginEvent(string archive, string tempFileName, bool cancel) {
            this.archive = archive;
            this.tempFileName = tempFileName;
            this.cancel = cancel;
        }
    }

    public class IJarXEvents_OnBeginEvent {
        public string fileName;
        public int count;
        /// <summary>
        /// The extract flag is carried next to the count, so one event type serves both directions
        /// of work.
        /// </summary>
        public bool extract;
        public IJarXEvents_OnBeginEvent(string fileName, int count, bool extract) {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }
    
    public class IJarXEvents_OnDeleteFileEvent {
        public string fileName;
        public int count;
        public int maxCount;
        public IJarXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount) {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }

    public class IJarXEvents_OnDiskWriteProtectErrEvent {
        /// <summary>
        /// A one-field wrapper, so a handler receives an object whose abort field it can assign
        /// instead of a bare bool.
        /// </summary>
        public bool abort;
        public IJarXEvents_OnDiskWriteProtectErrEvent(bool abort) {
            this.abort = abort;
        }
    }
    
    /// <summary>
    /// Has the same shape as OnDiskWriteProtectErrEvent but is a separate type, so each event keeps
    /// its own signature.
    /// </summary>
    public class IJarXEvents_OnDiskInDrvErrEvent {
        public bool abort;
        public IJarXEvents_OnDiskInDrvErrEvent(bool abort) {
            this.abort = abort;
        }
    }
    
    public class IJarXEvents_OnDiskSpanFileExistsEvent {
        public string fileName;
        public System.DateTime fileDate;
        /// <summary>
        /// Holds the ZTVXSuite.ztvOverwriteMode enum rather than a raw int, so only values of that
        /// enum type can be stored without a cast.
        /// </summary>
        public ZTVXSuite.ztvOverwriteMode overwriteMode;
        public IJarXEvents_OnDiskSpanFileExistsEvent(string fileName, System.DateTime fileDate, ZTVXSuite.ztvOverwriteMode overwriteMode) {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IJarXEvents_OnEndEvent {
        public string fileName;
        /// <summary>
        /// The field name keeps its odd casing exactly as it is written here.
        /// </summary>
        public bool cRC_PASS;
        public IJarXEvents_OnEndEvent(string fileName, bool cRC_PASS) {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }
    
    public class IJarXEvents_OnRecurseDirEvent {
        public string directory;
        public IJarXEvents_OnRecurseDirEvent(string directory) {
            this.directory = directory;
        }
    }
    
    public class IJarXEvents_OnInsertDiskEvent {
        public string volumeName;
        public bool cancel;
        public IJarXEvents_OnInsertDiskEvent(string volumeName, bool cancel) {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }

    public class IJarXEvents_OnNonWriteableArchiveEvent {
        public string archiveFile;
        public bool writeToFile;
        public IJarXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile) {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }
    
    /// <summary>
    /// Holds the same two short fields as OnTmpFileProgressEvent, but the two types are distinct
    /// and cannot be passed in place of each other.
    /// </summary>
    public class IJarXEvents_OnProgressEvent {
        public short progressByFile;
        public short progressByArchive;
        public IJarXEvents_OnProgressEvent(short progressByFile, short progressByArchive) {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    /// <summary>
    /// offset is an int, so offsets beyond 2147483647 cannot be held.
    /// </summary>
    public class IJarXEvents_OnReadEvent {
        public int offset;
        public int filenum;
        public IJarXEvents_OnReadEvent(int offset, int filenum) {
            this.offset = offset;
            this.filenum = filenum;
        }
    }
    
    public class IJarXEvents_OnRenameDupeFileEvent {
        public string fileName;
        public string newFileName;
        /// <summary>
        /// rename, like cancel elsewhere, is public and writable after construction.
        /// </summary>
        public bool rename;
        public IJarXEvents_OnRenameDupeFileEvent(string fileName, string newFileName, bool rename) {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.rename = rename;
        }
    }

    public class IJarXEvents_OnElapsedTimeEvent {
        /// <summary>
        /// Single-precision float, so very large values lose their fine detail.
        /// </summary>
        public float elapsedTime;
        public IJarXEvents_OnElapsedTimeEvent(float elapsedTime) {
            this.elapsedTime = elapsedTime;
        }
    }
    
    public class IJarXEvents_OnReplaceFileEvent {
        public string fileName;
        public string newFileName;
        public System.DateTime oldDate;
        public System.DateTime newDate;
        /// <summary>
        /// The sizes are carried as text. Comparing them as strings puts "9" after "10", so parse
        /// them before ordering or doing arithmetic.
        /// </summary>
        public string fileSize;
        public string newFileSize;
        public int attr;
        public int newAttr;
        /// <summary>
        /// replace is public and writable, starting at the value passed to the constructor.
        /// </summary>
        public bool replace;
        public IJarXEvents_OnReplaceFileEvent(string fileName, string newFileName, System.DateTime oldDate, System.DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, bool replace) {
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

    public class IJarXEvents_OnFileScanStatusEvent {
        public string fileName;
        public int filesCount;
        /// <summary>
        /// filesSize is a string while filesCount is an int, so only the count can be used as a
        /// number directly.
        /// </summary>
        public string filesSize;
        public IJarXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize) {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }
    
    public class IJarXEvents_OnClearDiskEvent {
        public string drive;
        /// <summary>
        /// The three space amounts are strings. To check required against free space, for example
        /// "500" against "1200", both must be parsed first.
        /// </summary>
        public string requiredSpace;
        public string freeSpace;
        public string totalSpace;
        /// <summary>
        /// cancel is the only field in this class that is not an amount or a drive name.
        /// </summary>
        public bool cancel;
        public IJarXEvents_OnClearDiskEvent(string drive, string requiredSpace, string freeSpace, string totalSpace, bool cancel) {
            this.drive = drive;
            this.requiredSpace = requiredSpace;
            this.freeSpace = freeSpace;
            this.totalSpace = totalSpace;
            this.cancel = cancel;
        }
    }
}
#pragma warning restore 1591
