/*
 * Wraps the arguments of each ITarXEvents event in its own small class, one class per event name,
 * so a handler can receive a single object instead of a parameter list. Every class works the same
 * way: its constructor stores each argument in a public field of the same name and type, with no
 * checks, conversions or defaults. The classes share no state and need no call order. Fields stay
 * writable after construction, so any code holding an instance can change them.
 */
namespace AxZTVXSuite {
    
    
    /// <summary>
    /// writeToFile is a public, non-readonly field, so it can be changed after the constructor sets
    /// it; nothing in this class reads it back.
    /// </summary>
    public class ITarXEvents_OnNonWriteableArchiveEvent {
        public string archiveFile;
        public bool writeToFile;
        
        public ITarXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile) {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }

    
    /// <summary>
    /// Both progress values are stored as short exactly as passed; nothing here limits them to a
    /// smaller range, so any value from -32768 to 32767 is kept unchanged.
    /// </summary>
    public class ITarXEvents_OnProgressEvent {
        public short progressByFile;
        public short progressByArchive;
        
        public ITarXEvents_OnProgressEvent(short progressByFile, short progressByArchive) {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    /// <summary>
    /// count is stored as given; a zero or negative count is not rejected.
    /// </summary>
    public class ITarXEvents_OnBeginEvent {
        public string fileName;
        public int count;
        public bool extract;
        
        public ITarXEvents_OnBeginEvent(string fileName, int count, bool extract) {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }
    
    /// <summary>
    /// count and maxCount are stored independently, so nothing ensures count does not exceed
    /// maxCount.
    /// </summary>
    public class ITarXEvents_OnDeleteFileEvent {
        public string fileName;
        public int count;
        public int maxCount;
        
        public ITarXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount) {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }
    
    public class ITarXEvents_OnEndEvent {
        public string fileName;
        /// <summary>
        /// cRC_PASS holds whatever flag was passed; this class neither computes nor checks it.
        /// </summary>
        public bool cRC_PASS;
        
        public ITarXEvents_OnEndEvent(string fileName, bool cRC_PASS) {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }
    
    /// <summary>
    /// Any of the three strings may be null or empty; the constructor stores them without a null
    /// check.
    /// </summary>
    public class ITarXEvents_OnErrorEvent {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;
        
        public ITarXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode) {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }
    
    public class ITarXEvents_OnRecurseDirEvent {
        public string directory;
        
        public ITarXEvents_OnRecurseDirEvent(string directory) {
            this.directory = directory;
        }
    }
    
    public class ITarXEvents_OnReadEvent {
        public int offset;
        public int filenum;
        
        public ITarXEvents_OnReadEvent(int offset, int filenum) {
            this.offset = offset;
            this.filenum = filenum;
        }
    }
    
    public class ITarXEvents_OnRenameFileEvent {
        public string fileName;
        public string newFileName;
        
        public ITarXEvents_OnRenameFileEvent(string fileName, string newFileName) {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }
    
    /// <summary>
    /// rename is public and writable like the other fields, so its value can differ from the one
    /// given to the constructor.
    /// </summary>
    public class ITarXEvents_OnRenameDupeFileEvent {
        public string fileName;
        public string newFileName;
        public bool rename;
        
        public ITarXEvents_OnRenameDupeFileEvent(string fileName, string newFileName, bool rename) {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.rename = rename;
        }
    }
    
    /// <summary>
    /// cancel is stored as passed, and because it is a public field it can be changed on the
    /// instance afterwards.
    /// </summary>
    public class ITarXEvents_OnTmpFileMoveBeginEvent {
        public string archive;
        public string tempFileName;
        public bool cancel;
        
        public ITarXEvents_OnTmpFileMoveBeginEvent(string archive, string tempFileName, bool cancel) {
            this.archive = archive;
            this.tempFileName = tempFileName;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Same two short fields as ITarXEvents_OnProgressEvent, but a separate type, so the two cannot
    /// be used in place of each other where a specific type is expected.
    /// </summary>
    public class ITarXEvents_OnTmpFileProgressEvent {
        public short progressByFile;
        public short progressByArchive;
        
        public ITarXEvents_OnTmpFileProgressEvent(short progressByFile, short progressByArchive) {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
    
    public class ITarXEvents_OnElapsedTimeEvent {
        public float elapsedTime;
        
        public ITarXEvents_OnElapsedTimeEvent(float elapsedTime) {
            this.elapsedTime = elapsedTime;
        }
    }
    
    /// <summary>
    /// oldDate and newDate are System.DateTime, a value type, so each instance holds its own copy;
    /// fileSize and newFileSize are kept as text, not numbers, and are never parsed here.
    /// </summary>
    public class ITarXEvents_OnReplaceFileEvent {
        public string fileName;
        public string newFileName;
        public System.DateTime oldDate;
        public System.DateTime newDate;
        public string fileSize;
        public string newFileSize;
        public int attr;
        public int newAttr;
        public bool replace;
        
        public ITarXEvents_OnReplaceFileEvent(string fileName, string newFileName, System.DateTime oldDate, System.DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, bool replace) {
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
    /// filesSize is a string while filesCount is an int, and neither is checked against the other.
    /// </summary>
    public class ITarXEvents_OnFileScanStatusEvent {
        public string fileName;
        public int filesCount;
        public string filesSize;
        
        public ITarXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize) {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }
}
