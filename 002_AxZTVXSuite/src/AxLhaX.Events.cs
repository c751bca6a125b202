/*
 * Defines plain data holders, one per event kind, each carrying a fixed set of values. Every
 * constructor copies its arguments into the same-named public fields in order, with no checks or
 * conversion, and does nothing else. The classes share no state and do not refer to one another,
 * so any of them can be built at any time. The fields are public and not read-only, so whoever
 * holds an instance can change any value after construction, including the bool flags.
 */
using System;

namespace AxZTVXSuite
{
    public class ILhaXEvents_OnBeginEvent
    {
        /// <summary>
        /// Strings are stored as given; a null fileName stays null because nothing here checks it.
        /// </summary>
        public string fileName;
        public int count;
        public bool extract;

        public ILhaXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class ILhaXEvents_OnDeleteFileEvent
    {
        public string fileName;
        public int count;
        /// <summary>
        /// maxCount sits beside count with no check between them, so count may be larger than
        /// maxCount or be negative.
        /// </summary>
        public int maxCount;

        public ILhaXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount)
        {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }

    public class ILhaXEvents_OnEndEvent
    {
        public string fileName;
        /// <summary>
        /// cRC_PASS is whatever bool the caller passed; nothing in this class computes or verifies
        /// a checksum.
        /// </summary>
        public bool cRC_PASS;

        public ILhaXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class ILhaXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        /// <summary>
        /// eCode is kept as a raw int with no mapping to a message, and extendedMsg and volumeID
        /// are independent strings that may be null.
        /// </summary>
        public int eCode;

        public ILhaXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class ILhaXEvents_OnNonWriteableArchiveEvent
    {
        public string archiveFile;
        /// <summary>
        /// writeToFile starts as the constructor value and stays writable afterwards like every
        /// other field here.
        /// </summary>
        public bool writeToFile;

        public ILhaXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile)
        {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }

    public class ILhaXEvents_OnRecurseDirEvent
    {
        public string directory;
        
        public ILhaXEvents_OnRecurseDirEvent(string directory)
        {
            this.directory = directory;
        }
    }

    public class ILhaXEvents_OnProgressEvent
    {
        /// <summary>
        /// Both progress values are shorts taken unchecked, so anything from -32768 to 32767 is
        /// kept unchanged, with no clamping to a percentage.
        /// </summary>
        public short progressByFile;
        public short progressByArchive;

        public ILhaXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class ILhaXEvents_OnReadEvent
    {
        public int offset;
        public int filenum;

        public ILhaXEvents_OnReadEvent(int offset, int filenum)
        {
            this.offset = offset;
            this.filenum = filenum;
        }
    }

    public class ILhaXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public ILhaXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }

    public class ILhaXEvents_OnRenameDupeFileEvent
    {
        public string fileName;
        public string newFileName;
        public bool rename;

        public ILhaXEvents_OnRenameDupeFileEvent(string fileName, string newFileName, bool rename)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.rename = rename;
        }
    }

    public class ILhaXEvents_OnTmpFileMoveBeginEvent
    {
        public string archive;
        public string tempFileName;
        /// <summary>
        /// cancel holds the value passed in until some holder of the instance assigns it again.
        /// </summary>
        public bool cancel;

        public ILhaXEvents_OnTmpFileMoveBeginEvent(string archive, string tempFileName, bool cancel)
        {
            this.archive = archive;
            this.tempFileName = tempFileName;
            this.cancel = cancel;
        }
    }

    /// <summary>
    /// This class has the same shape as the progress holder above but is a separate type, so an
    /// instance of one cannot be passed where the other is expected.
    /// </summary>
    public class ILhaXEvents_OnTmpFileProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public ILhaXEvents_OnTmpFileProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class ILhaXEvents_OnElapsedTimeEvent
    {
        /// <summary>
        /// elapsedTime is a float, and the code states no unit for it.
        /// </summary>
        public float elapsedTime;

        public ILhaXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class ILhaXEvents_OnReplaceFileEvent
    {
        public string fileName;
        public string newFileName;
        /// <summary>
        /// DateTime is a value type, so oldDate and newDate are copies, and later changes to the
        /// caller's variables do not reach this object.
        /// </summary>
        public DateTime oldDate;
        public DateTime newDate;
        /// <summary>
        /// Sizes are kept as strings, so ordering or arithmetic needs parsing by the reader;
        /// compared as text, "10" sorts before "9".
        /// </summary>
        public string fileSize;
        public string newFileSize;
        public int attr;
        public int newAttr;
        public bool replace;

        public ILhaXEvents_OnReplaceFileEvent(
            string fileName, string newFileName, DateTime oldDate, DateTime newDate,
            string fileSize, string newFileSize, int attr, int newAttr, bool replace)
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

    public class ILhaXEvents_OnFileScanStatusEvent
    {
        public string fileName;
        public int filesCount;
        /// <summary>
        /// filesSize is likewise a string rather than a number, while filesCount is an int.
        /// </summary>
        public string filesSize;

        public ILhaXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }
}
