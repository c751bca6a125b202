namespace AxZTVXSuite
{
	/// <summary>
	/// Event class for IBlakHoleXEvents_OnNonWriteableArchiveEvent
	/// </summary>
	public class IBlakHoleXEvents_OnNonWriteableArchiveEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnNonWriteableArchiveEvent constructor
		/// </summary>
		/// <param name='archiveFile'>System.String </param>
		/// <param name='writeToFile'>System.Boolean </param>
		public IBlakHoleXEvents_OnNonWriteableArchiveEvent(string archiveFile, bool writeToFile)
		{
			this.archiveFile = archiveFile;
			// writeToFile is only an initial value. The public field can be set by a handler, and
			// this class keeps no record of whether it was changed.
			this.writeToFile = writeToFile;
		}

		/// <summary>System.String archiveFile</summary>
		public string archiveFile;

		/// <summary>System.Boolean writeToFile</summary>
		public bool writeToFile;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnProgressEvent
	/// </summary>
	public class IBlakHoleXEvents_OnProgressEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnProgressEvent constructor
		/// </summary>
		/// <param name='progressByFile'>System.Int16 </param>
		/// <param name='progressByArchive'>System.Int16 </param>
		public IBlakHoleXEvents_OnProgressEvent(short progressByFile, short progressByArchive)
		{
			// Both progress values are Int16 and are stored without clamping. Any value from
			// -32768 to 32767 passes through, so a progress bar must bound them itself.
			this.progressByFile = progressByFile;
			this.progressByArchive = progressByArchive;
		}

		/// <summary>System.Int16 progressByFile</summary>
		public short progressByFile;

		/// <summary>System.Int16 progressByArchive</summary>
		public short progressByArchive;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnBeginEvent
	/// </summary>
	public class IBlakHoleXEvents_OnBeginEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnBeginEvent constructor
		/// </summary>
		/// <param name='fileName'>System.String </param>
		/// <param name='count'>System.Int32 </param>
		/// <param name='extract'>System.Boolean </param>
		public IBlakHoleXEvents_OnBeginEvent(string fileName, int count, bool extract)
		{
			this.fileName = fileName;
			// count is stored as passed and may be zero or negative. extract is a plain flag
			// copied alongside it.
			this.count = count;
			this.extract = extract;
		}

		/// <summary>System.String fileName</summary>
		public string fileName;

		/// <summary>System.Int32 count</summary>
		public int count;

		/// <summary>System.Boolean extract</summary>
		public bool extract;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnEndEvent
	/// </summary>
	public class IBlakHoleXEvents_OnEndEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnEndEvent constructor
		/// </summary>
		/// <param name='fileName'>System.String </param>
		/// <param name='cRC_PASS'>System.Boolean </param>
		public IBlakHoleXEvents_OnEndEvent(string fileName, bool cRC_PASS)
		{
			this.fileName = fileName;
			// cRC_PASS is copied as given. This class does no check of its own.
			this.cRC_PASS = cRC_PASS;
		}

		/// <summary>System.String fileName</summary>
		public string fileName;

		/// <summary>System.Boolean cRC_PASS</summary>
		public bool cRC_PASS;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnDeleteFileEvent
	/// </summary>
	public class IBlakHoleXEvents_OnDeleteFileEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnDeleteFileEvent constructor
		/// </summary>
		/// <param name='fileName'>System.String </param>
		/// <param name='count'>System.Int32 </param>
		/// <param name='maxCount'>System.Int32 </param>
		public IBlakHoleXEvents_OnDeleteFileEvent(string fileName, int count, int maxCount)
		{
			this.fileName = fileName;
			// count and maxCount are not checked against each other. count may exceed maxCount,
			// and maxCount may be zero, so a ratio such as count / maxCount must guard against
			// division by zero.
			this.count = count;
			this.maxCount = maxCount;
		}

		/// <summary>System.String fileName</summary>
		public string fileName;

		/// <summary>System.Int32 count</summary>
		public int count;

		/// <summary>System.Int32 maxCount</summary>
		public int maxCount;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnErrorEvent
	/// </summary>
	public class IBlakHoleXEvents_OnErrorEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnErrorEvent constructor
		/// </summary>
		/// <param name='fileName'>System.String </param>
		/// <param name='extendedMsg'>System.String </param>
		/// <param name='volumeID'>System.String </param>
		/// <param name='eCode'>System.Int32 </param>
		public IBlakHoleXEvents_OnErrorEvent(string fileName, string extendedMsg, string volumeID, int eCode)
		{
			this.fileName = fileName;
			this.extendedMsg = extendedMsg;
			this.volumeID = volumeID;
			// eCode is kept as a raw Int32 with no mapping. The three strings may each be null or
			// empty, since none is checked.
			this.eCode = eCode;
		}

		/// <summary>System.String fileName</summary>
		public string fileName;

		/// <summary>System.String extendedMsg</summary>
		public string extendedMsg;

		/// <summary>System.String volumeID</summary>
		public string volumeID;

		/// <summary>System.Int32 eCode</summary>
		public int eCode;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnRecurseDirEvent
	/// </summary>
	public class IBlakHoleXEvents_OnRecurseDirEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnRecurseDirEvent constructor
		/// </summary>
		/// <param name='directory'>System.String </param>
		public IBlakHoleXEvents_OnRecurseDirEvent(string directory)
		{
			// directory is stored without validation and may be null or empty.
			this.directory = directory;
		}

		/// <summary>System.String directory</summary>
		public string directory;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnReadEvent
	/// </summary>
	public class IBlakHoleXEvents_OnReadEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnReadEvent constructor
		/// </summary>
		/// <param name='offset'>System.Int32 </param>
		/// <param name='filenum'>System.Int32 </param>
		public IBlakHoleXEvents_OnReadEvent(int offset, int filenum)
		{
			// offset and filenum are Int32 values copied verbatim, so no sign or range is enforced
			// here.
			this.offset = offset;
			this.filenum = filenum;
		}

		/// <summary>System.Int32 offset</summary>
		public int offset;

		/// <summary>System.Int32 filenum</summary>
		public int filenum;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnRenameDupeFileEvent
	/// </summary>
	public class IBlakHoleXEvents_OnRenameDupeFileEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnRenameDupeFileEvent constructor
		/// </summary>
		/// <param name='fileName'>System.String </param>
		/// <param name='newFileName'>System.String </param>
		/// <param name='rename'>System.Boolean </param>
		public IBlakHoleXEvents_OnRenameDupeFileEvent(string fileName, string newFileName, bool rename)
		{
			this.fileName = fileName;
			this.newFileName = newFileName;
			// rename is copied unchanged and can be reassigned by a handler. newFileName is also
			// writable and is not checked against fileName, so the two may be equal or null.
			this.rename = rename;
		}

		/// <summary>System.String fileName</summary>
		public string fileName;

		/// <summary>System.String newFileName</summary>
		public string newFileName;

		/// <summary>System.Boolean rename</summary>
		public bool rename;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnTmpFileMoveBeginEvent
	/// </summary>
	public class IBlakHoleXEvents_OnTmpFileMoveBeginEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnTmpFileMoveBeginEvent constructor
		/// </summary>
		/// <param name='archive'>System.String </param>
		/// <param name='tempFileName'>System.String </param>
		/// <param name='cancel'>System.Boolean </param>
		public IBlakHoleXEvents_OnTmpFileMoveBeginEvent(string archive, string tempFileName, bool cancel)
		{
			this.archive = archive;
			this.tempFileName = tempFileName;
			// The constructor only sets the starting value of cancel; the field is public and
			// writable, so a handler can overwrite it after construction. Nothing here reads it
			// back.
			this.cancel = cancel;
		}

		/// <summary>System.String archive</summary>
		public string archive;

		/// <summary>System.String tempFileName</summary>
		public string tempFileName;

		/// <summary>System.Boolean cancel</summary>
		public bool cancel;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnTmpFileProgressEvent
	/// </summary>
	public class IBlakHoleXEvents_OnTmpFileProgressEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnTmpFileProgressEvent constructor
		/// </summary>
		/// <param name='progressByFile'>System.Int16 </param>
		/// <param name='progressByArchive'>System.Int16 </param>
		public IBlakHoleXEvents_OnTmpFileProgressEvent(short progressByFile, short progressByArchive)
		{
			// These values are stored without range checks, just as in the main progress event. A
			// display must clamp them before use.
			this.progressByFile = progressByFile;
			this.progressByArchive = progressByArchive;
		}

		/// <summary>System.Int16 progressByFile</summary>
		public short progressByFile;

		/// <summary>System.Int16 progressByArchive</summary>
		public short progressByArchive;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnElapsedTimeEvent
	/// </summary>
	public class IBlakHoleXEvents_OnElapsedTimeEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnElapsedTimeEvent constructor
		/// </summary>
		/// <param name='elapsedTime'>System.Single </param>
		public IBlakHoleXEvents_OnElapsedTimeEvent(float elapsedTime)
		{
			// elapsedTime is a float copied as given. NaN, infinity or negative values are not
			// filtered.
			this.elapsedTime = elapsedTime;
		}

		/// <summary>System.Single elapsedTime</summary>
		public float elapsedTime;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnReplaceFileEvent
	/// </summary>
	public class IBlakHoleXEvents_OnReplaceFileEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnReplaceFileEvent constructor
		/// </summary>
		/// <param name='fileName'>System.String </param>
		/// <param name='newFileName'>System.String </param>
		/// <param name='oldDate'>System.DateTime </param>
		/// <param name='newDate'>System.DateTime </param>
		/// <param name='fileSize'>System.String </param>
		/// <param name='newFileSize'>System.String </param>
		/// <param name='attr'>System.Int32 </param>
		/// <param name='newAttr'>System.Int32 </param>
		/// <param name='replace'>System.Boolean </param>
		public IBlakHoleXEvents_OnReplaceFileEvent(string fileName, string newFileName, System.DateTime oldDate, System.DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, bool replace)
		{
			this.fileName = fileName;
			this.newFileName = newFileName;
			// Both DateTime values are structs copied by value. Their Kind is not normalized, so
			// comparing oldDate with newDate assumes both use the same kind.
			this.oldDate = oldDate;
			this.newDate = newDate;
			// Both sizes are kept as strings exactly as passed, with no parsing. Code that
			// compares them must convert them itself and must handle null or text that is not a
			// number.
			this.fileSize = fileSize;
			this.newFileSize = newFileSize;
			// attr and newAttr are raw Int32 values with no validation. Any bit pattern is kept.
			this.attr = attr;
			this.newAttr = newAttr;
			// replace is stored as given and stays a public writable field, so a handler can
			// change the decision after construction. The old and new values above are only copied
			// in.
			this.replace = replace;
		}

		/// <summary>System.String fileName</summary>
		public string fileName;

		/// <summary>System.String newFileName</summary>
		public string newFileName;

		/// <summary>System.DateTime oldDate</summary>
		public System.DateTime oldDate;

		/// <summary>System.DateTime newDate</summary>
		public System.DateTime newDate;

		/// <summary>System.String fileSize</summary>
		public string fileSize;

		/// <summary>System.String newFileSize</summary>
		public string newFileSize;

		/// <summary>System.Int32 attr</summary>
		public int attr;

		/// <summary>System.Int32 newAttr</summary>
		public int newAttr;

		/// <summary>System.Boolean replace</summary>
		public bool replace;		
	}

	/// <summary>
	/// Event class for IBlakHoleXEvents_OnFileScanStatusEvent
	/// </summary>
	public class IBlakHoleXEvents_OnFileScanStatusEvent
	{
		/// <summary>
		/// IBlakHoleXEvents_OnFileScanStatusEvent constructor
		/// </summary>
		/// <param name='fileName'>System.String </param>
		/// <param name='filesCount'>System.Int32 </param>
		/// <param name='filesSize'>System.String </param>
		public IBlakHoleXEvents_OnFileScanStatusEvent(string fileName, int filesCount, string filesSize)
		{
			// fileName may be null. filesCount is not checked against filesSize.
			this.fileName = fileName;
			this.filesCount = filesCount;
			// filesSize is a string, unlike the int filesCount. It is stored without conversion,
			// so any numeric use needs its own parsing.
			this.filesSize = filesSize;
		}

		/// <summary>System.String fileName</summary>
		public string fileName;

		/// <summary>System.Int32 filesCount</summary>
		public int filesCount;

		/// <summary>System.String filesSize</summary>
		public string filesSize;		
	}
}
