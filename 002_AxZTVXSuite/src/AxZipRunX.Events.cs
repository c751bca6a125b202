/*
 * Plain argument objects for the ZipRunX events: each class only stores its constructor arguments
 * in public, writable fields. An event sink builds one object per control callback and hands it to
 * every subscribed handler. For some callbacks it then copies chosen fields back to the control,
 * so a handler answers by assigning to those fields.
 */
namespace AxZTVXSuite
{
    /// <summary>
    /// extract is copied back by both sinks, so setting it in a handler reaches the control. A
    /// changed count is copied back only by the sink that takes count by reference.
    /// </summary>
    public class IZipRunXEvents_OnExtractBeginEvent
    {
        public int count;
        public string fileName;
        public bool extract;

        public IZipRunXEvents_OnExtractBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }

    public class IZipRunXEvents_OnExtractEndEvent
    {
        public string fileName;
        public bool cRC_PASS;

        public IZipRunXEvents_OnExtractEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }

    /// <summary>
    /// Both sinks copy newFileName and overwriteMode back after the handlers run, so a handler can
    /// reply with another target name or mode.
    /// </summary>
    public class IZipRunXEvents_OnExtractFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IZipRunXEvents_OnExtractFileExistsEvent(string fileName, string newFileName, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.overwriteMode = overwriteMode;
        }
    }

    /// <summary>
    /// Both sinks return cancel, but only one returns volumeName; volumeID and fExists are inputs
    /// only.
    /// </summary>
    public class IZipRunXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IZipRunXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }

    public class IZipRunXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IZipRunXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }

    /// <summary>
    /// eCode is written back only by the sink that takes it by reference; the other sink drops any
    /// change.
    /// </summary>
    public class IZipRunXEvents_OnErrorEvent
    {
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IZipRunXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }

    public class IZipRunXEvents_OnExtractProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IZipRunXEvents_OnExtractProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }

    public class IZipRunXEvents_OnElapsedTimeEvent
    {
        public float elapsedTime;

        public IZipRunXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }
}
