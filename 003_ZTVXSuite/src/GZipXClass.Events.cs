namespace ZTVXSuite
{
    using System.Runtime.CompilerServices;

    /// <summary>
    /// The events of IGZipXEvents_Event, which GZipXClass lists; the runtime adds and removes the handlers.
    /// </summary>
    public partial class GZipXClass
    {
        public virtual extern event IGZipXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;
        public virtual extern event IGZipXEvents_OnProgressEventHandler OnProgress;
        public virtual extern event IGZipXEvents_OnBeginEventHandler OnBegin;
        public virtual extern event IGZipXEvents_OnEndEventHandler OnEnd;
        public virtual extern event IGZipXEvents_OnErrorEventHandler OnError;
        public virtual extern event IGZipXEvents_OnReadEventHandler OnRead;
        public virtual extern event IGZipXEvents_OnFileExistsEventHandler OnFileExists;
        public virtual extern event IGZipXEvents_OnRecurseDirEventHandler OnRecurseDir;
        public virtual extern event IGZipXEvents_OnActivateEventHandler OnActivate;
        public virtual extern event IGZipXEvents_OnDeactivateEventHandler OnDeactivate;
        public virtual extern event IGZipXEvents_OnElapsedTimeEventHandler OnElapsedTime;
        public virtual extern event IGZipXEvents_OnDeleteFileEventHandler OnDeleteFile;
        public virtual extern event IGZipXEvents_OnFileScanStatusEventHandler OnFileScanStatus;
        public virtual extern event IGZipXEvents_OnExcludeFileEventHandler OnExcludeFile;
    }
}
