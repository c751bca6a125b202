#pragma warning disable 1591

namespace AxZTVXSuite
{
    using System;
    using System.Windows.Forms;
    
    
    /// <summary>
    /// Support class for the OnBegin event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnBeginEvent
    {
        
        public string fileName;
        
        public int count;
        
        public bool extract;
        
        /// <summary>
        /// Fields are public and mutable so a handler can read and overwrite them; the constructor
        /// only copies its arguments and checks none of them, so null strings and any numbers pass
        /// through unchanged.
        /// </summary>
        public IUnZipXEvents_OnBeginEvent(string fileName, int count, bool extract)
        {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }
    
    /// <summary>
    /// Support class for the OnEnd event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnEndEvent
    {
        
        public string fileName;
        
        public bool cRC_PASS;
        
        public IUnZipXEvents_OnEndEvent(string fileName, bool cRC_PASS)
        {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }
    
    /// <summary>
    /// Support class for the OnError event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnErrorEvent
    {
        
        public string fileName;
        
        public string extendedMsg;
        
        public string volumeID;
        
        /// <summary>
        /// Error code stored as received, with no mapping to messages; extendedMsg and volumeID are
        /// separate strings and may be null.
        /// </summary>
        public int eCode;
        
        public IUnZipXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            this.fileName = fileName;
            this.extendedMsg = extendedMsg;
            this.volumeID = volumeID;
            this.eCode = eCode;
        }
    }
    
    /// <summary>
    /// Support class for the OnGetPassword event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnGetPasswordEvent
    {
        
        public string fileName;
        
        public string password;
        
        /// <summary>
        /// Plain field with no event logic of its own; whatever a handler stores here stays in this
        /// object, and nothing in this class sends it back to the caller.
        /// </summary>
        public bool tryAgain;
        
        /// <summary>
        /// Holds the password text and the tryAgain flag in the order given; the constructor
        /// neither validates nor clears the password.
        /// </summary>
        public IUnZipXEvents_OnGetPasswordEvent(string fileName, string password, bool tryAgain)
        {
            this.fileName = fileName;
            this.password = password;
            this.tryAgain = tryAgain;
        }
    }
    
    /// <summary>
    /// Support class for the OnNextVolume event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnNextVolumeEvent
    {
        
        public string volumeName;
        
        /// <summary>
        /// Here volumeID is an int, whereas the error event holds its volumeID as a string; the two
        /// are not converted to one another.
        /// </summary>
        public int volumeID;
        
        public bool fExists;
        
        /// <summary>
        /// Each cancel field starts with whatever value the raiser passed in; nothing here sets it
        /// to false first.
        /// </summary>
        public bool cancel;
        
        public IUnZipXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
        {
            this.volumeName = volumeName;
            this.volumeID = volumeID;
            this.fExists = fExists;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Support class for the OnGetZipFirstDisk event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnGetZipFirstDiskEvent
    {
        
        /// <summary>
        /// The first-disk and last-disk events carry only this flag, so a handler has no volume
        /// name to inspect.
        /// </summary>
        public bool cancel;
        
        public IUnZipXEvents_OnGetZipFirstDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Support class for the OnGetZipNextDisk event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnGetZipNextDiskEvent
    {
        
        public string volumeName;
        
        public bool cancel;
        
        public IUnZipXEvents_OnGetZipNextDiskEvent(string volumeName, bool cancel)
        {
            this.volumeName = volumeName;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Support class for the OnGetZipLastDisk event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnGetZipLastDiskEvent
    {
        
        public bool cancel;
        
        public IUnZipXEvents_OnGetZipLastDiskEvent(bool cancel)
        {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Support class for the OnFileExists event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnFileExistsEvent
    {
        
        public string fileName;
        
        /// <summary>
        /// The existing name and the proposed new name are kept in separate fields, so a handler
        /// can tell which one it is changing.
        /// </summary>
        public string newFileName;
        
        /// <summary>
        /// Held as a 32-bit signed int, so a size above int.MaxValue cannot be represented in this
        /// field.
        /// </summary>
        public int fSize;
        
        public System.DateTime fDate;
        
        /// <summary>
        /// Starts with the mode the raiser supplied; a handler may set another ztvOverwriteMode
        /// value.
        /// </summary>
        public ZTVXSuite.ztvOverwriteMode overwriteMode;
        
        public IUnZipXEvents_OnFileExistsEvent(string fileName, string newFileName, int fSize, System.DateTime fDate, ZTVXSuite.ztvOverwriteMode overwriteMode)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.fSize = fSize;
            this.fDate = fDate;
            this.overwriteMode = overwriteMode;
        }
    }
    
    /// <summary>
    /// Support class for the OnProgress event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnProgressEvent
    {
        
        /// <summary>
        /// Both progress values are 16-bit shorts stored exactly as received; the constructor does
        /// not clamp them to any range.
        /// </summary>
        public short progressByFile;
        
        public short progressByArchive;
        
        public IUnZipXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
        {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
    
    /// <summary>
    /// Support class for the OnRenameFile event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnRenameFileEvent
    {
        
        public string fileName;
        
        public string newFileName;
        
        public IUnZipXEvents_OnRenameFileEvent(string fileName, string newFileName)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
        }
    }
    
    /// <summary>
    /// Support class for the OnElapsedTime event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnElapsedTimeEvent
    {
        
        /// <summary>
        /// Single-precision float copied without rounding or unit conversion.
        /// </summary>
        public float elapsedTime;
        
        public IUnZipXEvents_OnElapsedTimeEvent(float elapsedTime)
        {
            this.elapsedTime = elapsedTime;
        }
    }
    
    /// <summary>
    /// Support class for the OnCorruptZipHeader event of the IUnZipXEvents source interface.
    /// </summary>
    public class IUnZipXEvents_OnCorruptZipHeaderEvent
    {
        
        /// <summary>
        /// Kept as a raw short and not decoded here; a handler must interpret the bits itself.
        /// </summary>
        public short headFlags;
        
        public bool cancel;
        
        public IUnZipXEvents_OnCorruptZipHeaderEvent(short headFlags, bool cancel)
        {
            this.headFlags = headFlags;
            this.cancel = cancel;
        }
    }
}
#pragma warning restore 1591
