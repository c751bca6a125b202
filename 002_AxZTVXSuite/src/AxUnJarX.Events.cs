/*
 * Defines eleven separate classes, one per event kind, that each bundle that event's values into
 * public fields. Every constructor copies its arguments into the same-named fields in order, with
 * no checks, so null strings and any numeric values are stored unchanged. The classes share no
 * state and need no call order. The fields stay public and writable after construction, so any
 * code holding an instance can read or replace them.
 */
namespace AxZTVXSuite
{
    public class IUnJarXEvents_OnErrorEvent
    {
        /// <summary>
        /// volumeID is a string here, while the next-volume event stores a field of the same name
        /// as an int.
        /// </summary>
        public string fileName;
        public string extendedMsg;
        public string volumeID;
        public int eCode;

        public IUnJarXEvents_OnErrorEvent(System.String fileName,
                                          System.String extendedMsg,
                                          System.String volumeID,
                                          System.Int32 eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    };

    /// <summary>
    /// Holds a file name with a password and a retry flag; since both are writable fields, code
    /// holding the instance can set a password or flip tryAgain after construction.
    /// </summary>
    public class IUnJarXEvents_OnGetPasswordEvent
    {
        public string fileName;
        public string password;
        public bool tryAgain;

        public IUnJarXEvents_OnGetPasswordEvent(System.String fileName,
                                                System.String password,
                                                System.Boolean tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    };

    public class IUnJarXEvents_OnNextVolumeEvent
    {
        public string volumeName;
        /// <summary>
        /// Stored as Int32, unlike the string volumeID in the error event, so values cannot be
        /// moved between the two classes without conversion.
        /// </summary>
        public int volumeID;
        public bool fExists;
        public bool cancel;

        public IUnJarXEvents_OnNextVolumeEvent(System.String volumeName,
                                               System.Int32 volumeID,
                                               System.Boolean fExists,
                                               System.Boolean cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    };

    /// <summary>
    /// Holds only a cancel flag, which starts at whatever value the constructor received.
    /// </summary>
    public class IUnJarXEvents_OnGetZipFirstDiskEvent
    {
        public bool cancel;

        public IUnJarXEvents_OnGetZipFirstDiskEvent(System.Boolean cancel)
        {
            this.cancel = cancel;
        }
    };

    public class IUnJarXEvents_OnGetZipNextDiskEvent
    {
        public string volumeName;
        public bool cancel;

        public IUnJarXEvents_OnGetZipNextDiskEvent(System.String volumeName,
                                                   System.Boolean cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    };

    /// <summary>
    /// Same shape as the first-disk event: a single cancel flag copied from the constructor.
    /// </summary>
    public class IUnJarXEvents_OnGetZipLastDiskEvent
    {
        public bool cancel;

        public IUnJarXEvents_OnGetZipLastDiskEvent(System.Boolean cancel)
        {
            this.cancel = cancel;
        }
    };

    public class IUnJarXEvents_OnFileExistsEvent
    {
        public string fileName;
        public string newFileName;
        /// <summary>
        /// A 32-bit int, so sizes above Int32.MaxValue (2,147,483,647) cannot be held in this
        /// field.
        /// </summary>
        public int fSize;
        public System.DateTime fDate;
        /// <summary>
        /// The enum type lives in the ZTVXSuite namespace rather than AxZTVXSuite, so this file
        /// depends on that namespace being available.
        /// </summary>
        public ZTVXSuite.ztvOverwriteMode overwriteMode;

        public IUnJarXEvents_OnFileExistsEvent(System.String fileName,
                                               System.String newFileName,
                                               System.Int32 fSize,
                                               System.DateTime fDate,
                                               ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    };

    /// <summary>
    /// Both progress values are 16-bit shorts with a range of -32768 to 32767; the constructor
    /// stores them as given without clamping.
    /// </summary>
    public class IUnJarXEvents_OnProgressEvent
    {
        public short progressByFile;
        public short progressByArchive;

        public IUnJarXEvents_OnProgressEvent(System.Int16 progressByFile,
                                             System.Int16 progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    };

    public class IUnJarXEvents_OnRenameFileEvent
    {
        public string fileName;
        public string newFileName;

        public IUnJarXEvents_OnRenameFileEvent(System.String fileName,
                                               System.String newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    };

    public class IUnJarXEvents_OnElapsedTimeEvent
    {
        /// <summary>
        /// Single-precision float, so it keeps about seven significant digits of whatever value is
        /// passed in.
        /// </summary>
        public float elapsedTime;

        public IUnJarXEvents_OnElapsedTimeEvent(System.Single elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    };

    public class IUnJarXEvents_OnCorruptZipHeaderEvent
    {
        /// <summary>
        /// The flags are stored as a raw short and are not interpreted anywhere in this class.
        /// </summary>
        public short headFlags;
        public bool cancel;

        public IUnJarXEvents_OnCorruptZipHeaderEvent(System.Int16 headFlags,
                                                     System.Boolean cancel)
        {
            this.headFlags = headFlags;
            this.cancel = cancel;
        }
    };
}
