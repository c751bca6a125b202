namespace AxZTVXSuite
{
    using System;
    using StdVCL;
    using ZTVXSuite;

    public class IArc2ArcXEvents_OnCompressBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IArc2ArcXEvents_OnCompressBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IArc2ArcXEvents_OnCompressEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IArc2ArcXEvents_OnCompressEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IArc2ArcXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IArc2ArcXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IArc2ArcXEvents_OnExtractBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IArc2ArcXEvents_OnExtractBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IArc2ArcXEvents_OnExtractEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IArc2ArcXEvents_OnExtractEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IArchiveSplitterXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IArchiveSplitterXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IArchiveSplitterXEvents_OnEndEvent
    {
        public int volumesCreated;

        public IArchiveSplitterXEvents_OnEndEvent(int volumesCreated)
        {
            this.volumesCreated = volumesCreated;
        }
    }

    public class IArchiveSplitterXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IArchiveSplitterXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IArchiveSplitterXEvents_OnFileExistsEvent
    {
        public string splitArchiveFile;
        public bool overwrite;

        public IArchiveSplitterXEvents_OnFileExistsEvent(string splitArchiveFile, bool overwrite)
        {
            this.splitArchiveFile = splitArchiveFile;
            this.overwrite = overwrite;
        }
    }

    public class IArchiveSplitterXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IArchiveSplitterXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IArchiveSplitterXEvents_OnSplitDeleteVolumeEvent
    {
        public string volumeName;
        public bool deleteToRecycleBin;

        public IArchiveSplitterXEvents_OnSplitDeleteVolumeEvent(string volumeName, bool deleteToRecycleBin)
        {
            this.volumeName = volumeName;
            this.deleteToRecycleBin = deleteToRecycleBin;
        }
    }

    public class IArchiveSplitterXEvents_OnSplitNewVolumeEvent
    {
        public int index;
        public string newVolumeName;

        public IArchiveSplitterXEvents_OnSplitNewVolumeEvent(int index, string newVolumeName)
        {
            this.index = index;
            this.newVolumeName = newVolumeName;
        }
    }

    public class IFileScanXEvents_OnFinishedEvent
    {
        public int filesCount;
        public string filesSize;

        public IFileScanXEvents_OnFinishedEvent(int filesCount, string filesSize)
        {
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }

    public class IFileScanXEvents_OnListFoundFilesEvent
    {
        public string fileName;
        public string attr;
        public string size;
        public System.DateTime dateTime;
        public string fullPath;

        public IFileScanXEvents_OnListFoundFilesEvent(string fileName, string attr, string size, System.DateTime dateTime, string fullPath)
        {
            this.fileName = fileName;
            this.attr = attr;
            this.size = size;
            this.dateTime = dateTime;
            this.fullPath = fullPath;
        }
    }

    public class IFileScanXEvents_OnRecurseDirEvent
    {
        public string directory;

        public IFileScanXEvents_OnRecurseDirEvent(string directory)
        {
            this.directory = directory;
        }
    }

    public class IFileScanXEvents_OnRootDirChangeEvent
    {
        public string dir;

        public IFileScanXEvents_OnRootDirChangeEvent(string dir)
        {
            this.dir = dir;
        }
    }

    public class IFileScanXEvents_OnScanFileEvent
    {
        public string fileName;
        public int filesCount;
        public string filesSize;

        public IFileScanXEvents_OnScanFileEvent(string fileName, int filesCount, string filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }

    public class IFindFileXEvents_OnChangeDirEvent
    {
        public string dir;

        public IFindFileXEvents_OnChangeDirEvent(string dir)
        {
            this.dir = dir;
        }
    }

    public class IFindFileXEvents_OnCurrentArchiveEvent
    {
        public string archiveFile;

        public IFindFileXEvents_OnCurrentArchiveEvent(string archiveFile)
        {
            this.archiveFile = archiveFile;
        }
    }

    public class IFindFileXEvents_OnCurrentDirEvent
    {
        public string dir;

        public IFindFileXEvents_OnCurrentDirEvent(string dir)
        {
            this.dir = dir;
        }
    }

    public class IFindFileXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IFindFileXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IFindFileXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IFindFileXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IFindFileXEvents_OnExtractBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IFindFileXEvents_OnExtractBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IFindFileXEvents_OnExtractEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IFindFileXEvents_OnExtractEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IFindFileXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IFindFileXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    public class IFindFileXEvents_OnGetZipFirstDiskEvent
    {
        public bool cancel;

        public IFindFileXEvents_OnGetZipFirstDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class IFindFileXEvents_OnGetZipLastDiskEvent
    {
        public bool cancel;

        public IFindFileXEvents_OnGetZipLastDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class IFindFileXEvents_OnGetZipNextDiskEvent
    {
        public string volumeName;
        public bool cancel;

        public IFindFileXEvents_OnGetZipNextDiskEvent(string volumeName, bool cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }

    public class IFindFileXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IFindFileXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IGZipXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IGZipXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IGZipXEvents_OnDeleteFileEvent
    {
        public string fileName;
        public int count;
        public int maxCount;

        public IGZipXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount)
        {
            this.fileName = fileName;
            this.count = count;
            this.maxCount = maxCount;
        }
    }

    public class IGZipXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IGZipXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IGZipXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IGZipXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IGZipXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IGZipXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IGZipXEvents_OnFileExistsEvent
    {
        public string fileName;
        public DateTime fileDate;
        public ztvOverwriteMode overwriteMode;

        public IGZipXEvents_OnFileExistsEvent(string fileName, DateTime fileDate, ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IGZipXEvents_OnFileScanStatusEvent
    {
        public string fileName;
        public int filesCount;
        public string filesSize;

        public IGZipXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize)
        {
            this.fileName = fileName;
            this.filesCount = filesCount;
            this.filesSize = filesSize;
        }
    }

    public class IGZipXEvents_OnNonWriteableArchiveEvent
    {
        public string archiveFile;
        public bool writeToFile;

        public IGZipXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile)
        {
            this.archiveFile = archiveFile;
            this.writeToFile = writeToFile;
        }
    }

    public class IGZipXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IGZipXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IGZipXEvents_OnReadEvent
    {
        public int offset;
        public int filenum;

        public IGZipXEvents_OnReadEvent(int offset, int filenum)
        {
            this.offset = offset;
            this.filenum = filenum;
        }
    }

    public class IGZipXEvents_OnRecurseDirEvent
    {
        public string directory;

        public IGZipXEvents_OnRecurseDirEvent(string directory)
        {
            this.directory = directory;
        }
    }

    public class IMakeCabXEvents_OnExcludeFileEvent
    {
        public string name;

        public IMakeCabXEvents_OnExcludeFileEvent(string name)
        {
            this.name = name;
        }
    }

    public class IRegArchiveXEvents_OnAssociationEvent
    {
        public string appname;
        public bool cancel;

        public IRegArchiveXEvents_OnAssociationEvent(string appname, bool cancel)
        {
            this.appname = appname;
            this.cancel = cancel;
        }
    }

    public class ITurboSearchXEvents_OnChangeDirEvent
    {
        public string dir;

        public ITurboSearchXEvents_OnChangeDirEvent(string dir)
        {
            this.dir = dir;
        }
    }

    public class ITurboSearchXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public ITurboSearchXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class ITurboSearchXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public ITurboSearchXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class ITurboSearchXEvents_OnFinishEvent
    {
        public int files;
        public int matches;
        public int bytes;

        public ITurboSearchXEvents_OnFinishEvent(int files, int matches, int bytes)
        {
            this.files = files;
            this.matches = matches;
            this.bytes = bytes;
        }
    }

    public class ITurboSearchXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public ITurboSearchXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    public class ITurboSearchXEvents_OnGetZipFirstDiskEvent
    {
        public bool cancel;

        public ITurboSearchXEvents_OnGetZipFirstDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class ITurboSearchXEvents_OnGetZipLastDiskEvent
    {
        public bool cancel;

        public ITurboSearchXEvents_OnGetZipLastDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class ITurboSearchXEvents_OnGetZipNextDiskEvent
    {
        public string volumeName;
        public bool cancel;

        public ITurboSearchXEvents_OnGetZipNextDiskEvent(string volumeName, bool cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }

    public class ITurboSearchXEvents_OnMatchEvent
    {
        public string fileName;
        public int offset;

        public ITurboSearchXEvents_OnMatchEvent(string fileName, int offset)
        {
            this.fileName = fileName;
            this.offset = offset;
        }
    }

    public class ITurboSearchXEvents_OnMatchInFileEvent
    {
        public string searchFile;

        public ITurboSearchXEvents_OnMatchInFileEvent(string searchFile)
        {
            this.searchFile = searchFile;
        }
    }

    public class ITurboSearchXEvents_OnNestedTarFileEvent
    {
        public string fileName;
        public bool doUnTar;

        public ITurboSearchXEvents_OnNestedTarFileEvent(string fileName, bool doUnTar)
        {
            this.fileName = fileName;
            this.doUnTar = doUnTar;
        }
    }

    public class ITurboSearchXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public ITurboSearchXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class ITurboSearchXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public ITurboSearchXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class ITurboSearchXEvents_OnSearchBeginEvent
    {
        public string fileName;
        public int count;
        public bool searchThisFile;

        public ITurboSearchXEvents_OnSearchBeginEvent(string fileName, int count, bool searchThisFile)
        {
            this.fileName = fileName;
            this.count = count;
            this.searchThisFile = searchThisFile;
        }
    }

    public class ITurboSearchXEvents_OnSearchEndEvent
    {
        public int matches;

        public ITurboSearchXEvents_OnSearchEndEvent(int matches)
        {
            this.matches = matches;
        }
    }

    public class IUUDecodeXEvents_OnBeginEvent
    {
        public System.String fileName;
        public System.Int32 count;
        public System.Boolean extract;

        public IUUDecodeXEvents_OnBeginEvent(System.String fileName, System.Int32 count, System.Boolean extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUUDecodeXEvents_OnElapsedTimeEvent
    {
        public System.Single elapsedTime;

        public IUUDecodeXEvents_OnElapsedTimeEvent(System.Single elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IUUDecodeXEvents_OnEndEvent
    {
        public System.String fileName;
        public System.Boolean cRC_PASS;

        public IUUDecodeXEvents_OnEndEvent(System.String fileName, System.Boolean cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUUDecodeXEvents_OnErrorEvent
    {
        public System.String fileName;
        public System.String extendedMsg;
        public System.String volumeID;
        public System.Int32 eCode;

        public IUUDecodeXEvents_OnErrorEvent(System.String fileName, System.String extendedMsg, System.String volumeID, System.Int32 eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUUDecodeXEvents_OnFileExistsEvent
    {
        public System.String fileName;
        public System.String newFileName;
        public System.Int32 fSize;
        public System.DateTime fDate;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IUUDecodeXEvents_OnFileExistsEvent(System.String fileName, System.String newFileName, System.Int32 fSize, System.DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IUUDecodeXEvents_OnNextVolumeEvent
    {
        public System.String volumeName;
        public System.Int32 volumeID;
        public System.Boolean fExists;
        public System.Boolean cancel;

        public IUUDecodeXEvents_OnNextVolumeEvent(System.String volumeName, System.Int32 volumeID, System.Boolean fExists, System.Boolean cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class IUUDecodeXEvents_OnProgressEvent
    {
        public System.Int16 progressByFile;
        public System.Int16 progressByArchive;

        public IUUDecodeXEvents_OnProgressEvent(System.Int16 progressByFile, System.Int16 progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IUnAceXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnAceXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnAceXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IUnAceXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IUnAceXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IUnAceXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUnAceXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnAceXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUnAceXEvents_OnExcludeFileEvent
    {
        public string fileName;

        public IUnAceXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    public class IUnAceXEvents_OnFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        public int fSize;
        public DateTime fDate;
        public ztvOverwriteMode overwriteMode;

        public IUnAceXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, DateTime fDate, ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IUnAceXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IUnAceXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    public class IUnAceXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IUnAceXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class IUnAceXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IUnAceXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IUnAceXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public IUnAceXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }

    public class IUnArcXEvents_OnExcludeFileEvent
    {
        public string fileName;

        public IUnArcXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    public class IUnArjXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnArjXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnArjXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IUnArjXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUnArjXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnArjXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUnArjXEvents_OnFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        public int fSize;
        public System.DateTime fDate;
        public ztvOverwriteMode overwriteMode;

        public IUnArjXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, System.DateTime fDate, ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IUnBhXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnBhXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnBhXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IUnBhXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IUnBhXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IUnBhXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUnBhXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnBhXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUnBhXEvents_OnExcludeFileEvent
    {
        public string fileName;

        public IUnBhXEvents_OnExcludeFileEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    public class IUnBhXEvents_OnFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        public int fSize;
        public System.DateTime fDate;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IUnBhXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, System.DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IUnBhXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IUnBhXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    public class IUnBhXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IUnBhXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IUnBhXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public IUnBhXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }

    public class IUnCabXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnCabXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnCabXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IUnCabXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IUnCabXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IUnCabXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUnCabXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnCabXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUnCabXEvents_OnFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        public int fSize;
        public System.DateTime fDate;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IUnCabXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, System.DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IUnCabXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IUnCabXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class IUnCabXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IUnCabXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IUnCabXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public IUnCabXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }

    public class IUnGZipXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnGZipXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnGZipXEvents_OnChangeArchiveEvent
    {
        public string archiveName;
        public int arcType;

        public IUnGZipXEvents_OnChangeArchiveEvent(string archiveName, int arcType)
        {
            this.archiveName = archiveName;
            this.arcType = arcType;
        }
    }

    public class IUnGZipXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IUnGZipXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IUnJarXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnJarXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnJarXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IUnJarXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUnLhaXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnLhaXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnLhaXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IUnLhaXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IUnLhaXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IUnLhaXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUnLhaXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnLhaXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUnLhaXEvents_OnFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        public int fSize;
        public System.DateTime fDate;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IUnLhaXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, System.DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IUnLhaXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IUnLhaXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IUnLhaXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public IUnLhaXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }

    public class IUnRarXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IUnRarXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IUnRarXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IUnRarXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IUnRarXEvents_OnEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IUnRarXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    public class IUnRarXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnRarXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUnRarXEvents_OnFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        public int fSize;
        public DateTime fDate;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IUnRarXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IUnRarXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IUnRarXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    public class IUnRarXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IUnRarXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class IUnRarXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IUnRarXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IUnRarXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public IUnRarXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }

    public class IUnSFXXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IUnSFXXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IUnSFXXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnSFXXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IUnSFXXEvents_OnFileExistsEvent
    {
        public string fileName;
        public DateTime fileDate;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IUnSFXXEvents_OnFileExistsEvent(string fileName, DateTime fileDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IZipCheckXEvents_OnBeginEvent
    {
        public string fileName;
        public int count;
        public bool extract;

        public IZipCheckXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IZipCheckXEvents_OnChangeArchiveEvent
    {
        public string archiveName;
        public ZTVXSuite.ztvArcType arcType;

        public IZipCheckXEvents_OnChangeArchiveEvent(string archiveName, ZTVXSuite.ztvArcType arcType)
        {
            this.archiveName = archiveName;
            this.arcType = arcType;
        }
    }

    public class IZipCheckXEvents_OnCorruptZipHeaderEvent
    {
        public short headFlags;
        public bool cancel;

        public IZipCheckXEvents_OnCorruptZipHeaderEvent(short headFlags, bool cancel)
        {
            this.headFlags = headFlags;
            this.cancel = cancel;
        }
    }

    public class IZipCheckXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IZipCheckXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IZipCheckXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IZipCheckXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IZipCheckXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IZipCheckXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    public class IZipCheckXEvents_OnGetZipFirstDiskEvent
    {
        public bool cancel;

        public IZipCheckXEvents_OnGetZipFirstDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class IZipCheckXEvents_OnGetZipLastDiskEvent
    {
        public bool cancel;

        public IZipCheckXEvents_OnGetZipLastDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class IZipCheckXEvents_OnGetZipNextDiskEvent
    {
        public string volumeName;
        public bool cancel;

        public IZipCheckXEvents_OnGetZipNextDiskEvent(string volumeName, bool cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }

    public class IZipCheckXEvents_OnNestedTarFileEvent
    {
        public string fileName;
        public bool doUnTar;

        public IZipCheckXEvents_OnNestedTarFileEvent(string fileName, bool doUnTar)
        {
            this.fileName = fileName;
            this.doUnTar = doUnTar;
        }
    }

    public class IZipCheckXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IZipCheckXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class IZipCheckXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IZipCheckXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IZipCheckXEvents_OnStatusEvent
    {
        public string fileName;
        public bool passFail;

        public IZipCheckXEvents_OnStatusEvent(string fileName, bool passFail)
        {
            this.fileName = fileName;
            this.passFail = passFail;
        }
    }

    public class IZipSearchXEvents_OnChangeDirEvent
    {
        public string dir;

        public IZipSearchXEvents_OnChangeDirEvent(string dir)
        {
            this.dir = dir;
        }
    }

    public class IZipSearchXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IZipSearchXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IZipSearchXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IZipSearchXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IZipSearchXEvents_OnFinishEvent
    {
        public int files;
        public int matches;
        public int bytes;

        public IZipSearchXEvents_OnFinishEvent(int files, int matches, int bytes)
        {
            this.files = files;
            this.matches = matches;
            this.bytes = bytes;
        }
    }

    public class IZipSearchXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IZipSearchXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    public class IZipSearchXEvents_OnGetZipFirstDiskEvent
    {
        public bool cancel;

        public IZipSearchXEvents_OnGetZipFirstDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class IZipSearchXEvents_OnGetZipLastDiskEvent
    {
        public bool cancel;

        public IZipSearchXEvents_OnGetZipLastDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }

    public class IZipSearchXEvents_OnGetZipNextDiskEvent
    {
        public string volumeName;
        public bool cancel;

        public IZipSearchXEvents_OnGetZipNextDiskEvent(string volumeName, bool cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }

    public class IZipSearchXEvents_OnMatchEvent
    {
        public string fileName;
        public int offset;

        public IZipSearchXEvents_OnMatchEvent(string fileName, int offset)
        {
            this.fileName = fileName;
            this.offset = offset;
        }
    }

    public class IZipSearchXEvents_OnMatchInFileEvent
    {
        public string searchFile;

        public IZipSearchXEvents_OnMatchInFileEvent(string searchFile)
        {
            this.searchFile = searchFile;
        }
    }

    public class IZipSearchXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IZipSearchXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class IZipSearchXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IZipSearchXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IZipSearchXEvents_OnSearchBeginEvent
    {
        public string fileName;
        public int count;
        public bool searchThisFile;

        public IZipSearchXEvents_OnSearchBeginEvent(string fileName, int count, bool searchThisFile)
        {
            this.fileName = fileName;
            this.count = count;
            this.searchThisFile = searchThisFile;
        }
    }

    public class IZipSearchXEvents_OnSearchEndEvent
    {
        public int matches;

        public IZipSearchXEvents_OnSearchEndEvent(int matches)
        {
            this.matches = matches;
        }
    }

    public class IZipSplitGlueXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IZipSplitGlueXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }

    public class IZipSplitGlueXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IZipSplitGlueXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IZipSplitGlueXEvents_OnFileExistsEvent
    {
        public string fileName;
        public System.DateTime fileDate;
        public ztvOverwriteMode overwriteMode;

        public IZipSplitGlueXEvents_OnFileExistsEvent(string fileName, System.DateTime fileDate, ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.fileDate = fileDate;
            this.overwriteMode = overwriteMode;
        }
    }

    public class IZipSplitGlueXEvents_OnGetFileCountEvent
    {
        public int totalFileCnt;

        public IZipSplitGlueXEvents_OnGetFileCountEvent(int totalFileCnt)
        {
            this.totalFileCnt = totalFileCnt;
        }
    }

    public class IZipSplitGlueXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IZipSplitGlueXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

}
