/*
 * Holds the arguments for the IZipTVXEvents events, one class per event, each carrying that
 * event's values as public fields. Each constructor takes one parameter per field, in declaration
 * order, and copies it into the field of the same name. The fields are plain mutable fields, not
 * properties, so code holding an instance can read or overwrite them after construction. Six of
 * the ten classes carry a bool cancel field beside their data. Each class is marked
 * ComVisible(false), which keeps it out of COM type-library exports.
 */
namespace AxZTVXSuite
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///OnErrorEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnErrorEvent
    {
        
        public string fileName;
        
        public string extendedMsg;
        
        /// <summary>
        /// volumeID is a string here, while OnNextVolumeEvent holds its volumeID as an int, so the
        /// two cannot be compared without converting one of them.
        /// </summary>
        public string volumeID;
        
        public int eCode;
        
		public IZipTVXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
		{
			// The this. prefix is needed because each parameter shadows the field of the same
			// name; a bare fileName = fileName would assign the parameter to itself and leave the
			// field null.
			this.fileName = fileName;
			this.extendedMsg = extendedMsg;
			this.volumeID = volumeID;
			this.eCode = eCode;
		}
    }
    
    /// <summary>
    ///OnGetZipFirstDiskEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnGetZipFirstDiskEvent
    {
        
        public bool cancel;
        
		public IZipTVXEvents_OnGetZipFirstDiskEvent(bool cancel)
		{
			this.cancel = cancel;
		}
    }
    
    /// <summary>
    ///OnGetZipNextDiskEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnGetZipNextDiskEvent
    {
        
        public string volumeName;
        
        public bool cancel;
        
		public IZipTVXEvents_OnGetZipNextDiskEvent(string volumeName, bool cancel)
		{
			this.volumeName = volumeName;
			this.cancel = cancel;
		}
    }
    
    /// <summary>
    ///OnGetZipLastDiskEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnGetZipLastDiskEvent
    {
        
        public bool cancel;
        
		public IZipTVXEvents_OnGetZipLastDiskEvent(bool cancel)
		{
			this.cancel = cancel;
		}
    }
    
    /// <summary>
    ///OnInsertDiskEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnInsertDiskEvent
    {
        
        public string volumeName;
        
        public bool cancel;
        
		public IZipTVXEvents_OnInsertDiskEvent(string volumeName, bool cancel)
		{
			this.volumeName = volumeName;
			this.cancel = cancel;
		}
    }
    
    /// <summary>
    ///OnNextVolumeEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnNextVolumeEvent
    {
        
        public string volumeName;
        
        public int volumeID;
        
        /// <summary>
        /// fExists is stored exactly as passed; this class does not check the file system itself.
        /// </summary>
        public bool fExists;
        
        public bool cancel;
        
		public IZipTVXEvents_OnNextVolumeEvent(string volumeName, int volumeID, bool fExists, bool cancel)
		{
			this.volumeName = volumeName;
			this.volumeID = volumeID;
			this.fExists = fExists;
			this.cancel = cancel;
		}
    }
    
    /// <summary>
    ///OnReadEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnReadEvent
    {
        
        public int offset;
        
        public int filenum;
        
		public IZipTVXEvents_OnReadEvent(int offset, int filenum)
		{
			this.offset = offset;
			this.filenum = filenum;
		}
    }
    
    /// <summary>
    ///OnElapsedTimeEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnElapsedTimeEvent
    {
        
        /// <summary>
        /// Single-precision float, which keeps about seven significant digits.
        /// </summary>
        public float elapsedTime;
        
		public IZipTVXEvents_OnElapsedTimeEvent(float elapsedTime)
		{
			this.elapsedTime = elapsedTime;
		}
    }
    
    /// <summary>
    ///OnTotalsEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnTotalsEvent
    {
        
        /// <summary>
        /// Both sizes arrive as strings rather than numbers, so they must be parsed before any
        /// arithmetic; ratio and numFiles are already int.
        /// </summary>
        public string unpackSize;
        
        public string packSize;
        
        public int ratio;
        
        public int numFiles;
        
		public IZipTVXEvents_OnTotalsEvent(string unpackSize, string packSize, int ratio, int numFiles)
		{
			this.unpackSize = unpackSize;
			this.packSize = packSize;
			this.ratio = ratio;
			this.numFiles = numFiles;
		}
    }
    
    /// <summary>
    ///OnCorruptZipHeaderEvent delegate.
    ///</summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class IZipTVXEvents_OnCorruptZipHeaderEvent
    {
        
        /// <summary>
        /// headFlags is a signed 16-bit short, so a value with the top bit set, such as 0x8000,
        /// reads as -32768.
        /// </summary>
        public short headFlags;
        
        public bool cancel;
        
		public IZipTVXEvents_OnCorruptZipHeaderEvent(short headFlags, bool cancel)
		{
			this.headFlags = headFlags;
			this.cancel = cancel;
		}
    }
}
