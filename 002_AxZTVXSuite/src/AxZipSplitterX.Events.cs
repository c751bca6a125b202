/*
 * Declares one plain data class per event, each holding that event's arguments in public fields
 * that its constructor fills from parameters of the same names, in the same order. No class has
 * methods, validation or shared state, and no class refers to another. Several classes carry
 * fields such as cancel, abort, rename, replace, writeToFile or overwriteMode. Because every field
 * is public and writable, a handler can change these on the instance it receives, and any code
 * holding that same instance sees the new value afterwards. Sizes and space amounts are held as
 * strings, while progress figures are held as short.
 */
namespace AxZTVXSuite
{
    using System;
    using System.Windows.Forms;

    
    /// <summary>
    /// Holds two progress figures as short. No range is enforced, so any value from -32768 to 32767
    /// is stored as passed.
    /// </summary>
    public class IZipSplitterXEvents_OnProgressEvent
    {
        public short progressByFile;
        
        public short progressByArchive;
        
        /// <summary>
        /// Both parameters are short, so a call that passes the archive figure first still compiles
        /// and silently swaps the two fields.
        /// </summary>
        public IZipSplitterXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
    
    /// <summary>
    /// Pairs a volume's name and int id with two flags. A handler can set cancel on the received
    /// instance, and the holder of that instance reads the new value.
    /// </summary>
    public class IZipSplitterXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        
        public int volumeID;
        
        public bool fExists;
        
        public bool cancel;
        
        /// <summary>
        /// The two bool parameters sit side by side, so passing them in the wrong order compiles
        /// without any warning.
        /// </summary>
        public IZipSplitterXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Nothing checks that index is zero or more, so a negative index is stored unchanged.
    /// </summary>
    public class IZipSplitterXEvents_OnSplitNewVolumeEvent
    {
        public int index;
        
        public string newVolumeName;
        
        public IZipSplitterXEvents_OnSplitNewVolumeEvent(int index, string newVolumeName)
        {
            this.index = index;
            this.newVolumeName = newVolumeName;
        }
    }
    
    /// <summary>
    /// A handler can flip deleteToRecycleBin on the instance it receives, just as with the cancel
    /// fields elsewhere.
    /// </summary>
    public class IZipSplitterXEvents_OnSplitDeleteVolumeEvent
    {
        public string volumeName;
        
        public bool deleteToRecycleBin;
        
        public IZipSplitterXEvents_OnSplitDeleteVolumeEvent(string volumeName, bool deleteToRecycleBin)
        {
            this.volumeName = volumeName;
            this.deleteToRecycleBin = deleteToRecycleBin;
        }
    }
    
    /// <summary>
    /// Has the same layout as IZipSplitterXEvents_OnTmpFileMoveBeginEvent: archive, then
    /// tempFileName, then cancel. The two string parameters can be swapped at a call site without a
    /// compile error.
    /// </summary>
    public class IZipSplitterXEvents_OnSplitBeginEvent
    {
        public string archive;
        
        public string tempFileName;
        
        public bool cancel;
        
        public IZipSplitterXEvents_OnSplitBeginEvent(string archive, string tempFileName, bool cancel)
        {
            this.archive = archive;
            this.tempFileName = tempFileName;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// volumesCreated is stored exactly as given, so zero or a negative count passes through
    /// unchecked.
    /// </summary>
    public class IZipSplitterXEvents_OnSplitEndEvent
    {
        public int volumesCreated;
        
        public IZipSplitterXEvents_OnSplitEndEvent(int volumesCreated)
        {
            this.volumesCreated = volumesCreated;
        }
    }
    
    /// <summary>
    /// Mirrors IZipSplitterXEvents_OnProgressEvent under the field names byFile and byArchive,
    /// again as unchecked short values.
    /// </summary>
    public class IZipSplitterXEvents_OnSplitProgressEvent
    {
        public short byFile;
        
        public short byArchive;
        
        public IZipSplitterXEvents_OnSplitProgressEvent(short byFile, short byArchive)
        {
            this.byFile = byFile;
            this.byArchive = byArchive;
        }
    }
    
    /// <summary>
    /// Holds the file name, an int count and a bool flag, all copied without checks. A null
    /// fileName is stored as null.
    /// </summary>
    public class IZipSplitterXEvents_OnBeginEvent
    {
        public string fileName;
        
        public int count;
        
        public bool extract;
        
        public IZipSplitterXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }
    
    /// <summary>
    /// Nothing checks that count is at most maxCount. Code that turns them into a ratio, such as 3
    /// of 10 giving 0.3, must guard against a maxCount of zero.
    /// </summary>
    public class IZipSplitterXEvents_OnDeleteFileEvent
    {
        public string fileName;
        
        public int count;
        
        public int maxCount;
        
        public IZipSplitterXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount)
        {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }
    
    /// <summary>
    /// The single abort flag is the only content here. It is writable by the handler.
    /// </summary>
    public class IZipSplitterXEvents_OnDiskWriteProtectErrEvent
    {
        public bool abort;
        
        public IZipSplitterXEvents_OnDiskWriteProtectErrEvent(bool abort)
        {
            this.abort = abort;
        }
    }
    
    /// <summary>
    /// Has the same shape as the write-protect class, holding only a writable abort flag.
    /// </summary>
    public class IZipSplitterXEvents_OnDiskInDrvErrEvent
    {
        public bool abort;
        
        public IZipSplitterXEvents_OnDiskInDrvErrEvent(bool abort)
        {
            this.abort = abort;
        }
    }
    
    /// <summary>
    /// overwriteMode uses an enum declared in the ZTVXSuite namespace, and a handler may assign any
    /// member of it.
    /// </summary>
    public class IZipSplitterXEvents_OnDiskSpanFileExistsEvent
    {
        public string fileName;
        
        public DateTime fileDate;
        
        public ZTVXSuite.ztvOverwriteMode overwriteMode;
        
        public IZipSplitterXEvents_OnDiskSpanFileExistsEvent(string fileName, DateTime fileDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }
    
    /// <summary>
    /// The file name and the cRC_PASS flag are stored as given.
    /// </summary>
    public class IZipSplitterXEvents_OnEndEvent
    {
        public string fileName;
        
        public bool cRC_PASS;
        
        public IZipSplitterXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }
    
    /// <summary>
    /// volumeID is a string here but an int in IZipSplitterXEvents_OnNextVolumeEvent, so the two
    /// cannot be compared without conversion.
    /// </summary>
    public class IZipSplitterXEvents_OnErrorEvent
    {
        public string fileName;
        
        public string extendedMsg;
        
        public string volumeID;
        
        public int eCode;
        
        public IZipSplitterXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }
    
    /// <summary>
    /// Holds only the directory string, with null accepted.
    /// </summary>
    public class IZipSplitterXEvents_OnRecurseDirEvent
    {
        public string directory;
        
        public IZipSplitterXEvents_OnRecurseDirEvent(string directory)
        {
            this.directory = directory;
        }
    }
    
    /// <summary>
    /// A handler can set cancel on the received instance.
    /// </summary>
    public class IZipSplitterXEvents_OnInsertDiskEvent
    {
        public string volumeName;
        
        public bool cancel;
        
        public IZipSplitterXEvents_OnInsertDiskEvent(string volumeName, bool cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// writeToFile is a public bool, so a handler can change it on the instance it receives.
    /// </summary>
    public class IZipSplitterXEvents_OnNonWriteableArchiveEvent
    {
        public string archiveFile;
        
        public bool writeToFile;
        
        public IZipSplitterXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile)
        {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }
    
    /// <summary>
    /// offset and filenum are both int. Swapping them at a call site compiles, and offset cannot
    /// exceed 2,147,483,647.
    /// </summary>
    public class IZipSplitterXEvents_OnReadEvent
    {
        public int offset;
        
        public int filenum;
        
        public IZipSplitterXEvents_OnReadEvent(int offset, int filenum)
        {
            this.offset = offset;
            this.filenum = filenum;
        }
    }
    
    /// <summary>
    /// newFileName and rename are both writable, so a handler can supply a different name as well
    /// as the decision.
    /// </summary>
    public class IZipSplitterXEvents_OnRenameDupeFileEvent
    {
        public string fileName;
        
        public string newFileName;
        
        public bool rename;
        
        public IZipSplitterXEvents_OnRenameDupeFileEvent(string fileName, string newFileName, bool rename)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.rename = rename;
        }
    }
    
    /// <summary>
    /// elapsedTime is a float, which holds about seven significant digits.
    /// </summary>
    public class IZipSplitterXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;
        
        public IZipSplitterXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }
    
    public class IZipSplitterXEvents_OnTmpFileMoveBeginEvent
    {
        public string archive;
        
        public string tempFileName;
        
        public bool cancel;
        
        public IZipSplitterXEvents_OnTmpFileMoveBeginEvent(string archive, string tempFileName, bool cancel)
        {
            this.archive = archive;
            this.tempFileName = tempFileName;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// The drive and all three space amounts are strings. Comparing requiredSpace with freeSpace
    /// therefore needs parsing first, because an ordinal string comparison puts "900" after "1000".
    /// </summary>
    public class IZipSplitterXEvents_OnClearDiskEvent
    {
        public string drive;
        
        public string requiredSpace;
        
        public string freeSpace;
        
        public string totalSpace;
        
        public bool cancel;
        
        public IZipSplitterXEvents_OnClearDiskEvent(string drive, string requiredSpace, string freeSpace, string totalSpace, bool cancel)
        {
            this.drive = drive;
            this.requiredSpace = requiredSpace;
            this.freeSpace = freeSpace;
            this.totalSpace = totalSpace;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// filesCount is an int but filesSize is a string, so a total size is carried as text.
    /// </summary>
    public class IZipSplitterXEvents_OnFileScanStatusEvent
    {
        public string fileName;
        
        public int filesCount;
        
        public string filesSize;
        
        public IZipSplitterXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }
    
    /// <summary>
    /// Holds old and new values in same-typed pairs (string/string, DateTime/DateTime, int/int),
    /// followed by the writable replace flag.
    /// </summary>
    public class IZipSplitterXEvents_OnReplaceFileEvent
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
        
        /// <summary>
        /// Swapping the values inside any pair compiles, because each pair shares one type. For
        /// example, passing newDate before oldDate silently reverses the two dates.
        /// </summary>
        public IZipSplitterXEvents_OnReplaceFileEvent(string fileName, string newFileName, DateTime oldDate, DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, bool replace)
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
}
