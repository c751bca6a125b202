/*
 * Bridges the ITarXEvents callback interface to events on an AxTarX instance. Each callback packs
 * its arguments into a matching event-data object, or a plain System.EventArgs when there are
 * none, and passes it to the parent's RaiseOnOn method for that event, with the parent as sender.
 * For callbacks with ref parameters, the event-data fields are copied back into those parameters
 * after the raise returns, so the caller receives the handlers' decision. The only state is the
 * parent reference set in the constructor, which every callback uses.
 */
using ZTVXSuite;

namespace AxZTVXSuite
{
    /// <summary>
    /// Provides a managed event multicaster for the TarXEvents events.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(
        System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxTarXEventMulticaster : ITarXEvents
    {
        /// <summary>
        /// Stores a reference to the AxTarX parent class.
        /// </summary>
        private AxTarX parent;

        /// <summary>
        /// Constructor which saves the parent reference.
        /// </summary>
        /// <param name="parent">the AxTarX parent class</param>
        public AxTarXEventMulticaster(AxTarX parent)
        {
            // The parent must be non-null. Every callback dereferences it without a check, so a
            // null here only fails, with a NullReferenceException, on the first event.
            this.parent = parent;
        }

        /// <summary>
        /// The ref flag goes out in the event data and comes back from it. For example, if
        /// writeToFile arrives false and a handler sets args.writeToFile to true, the caller sees
        /// true.
        /// </summary>
        public virtual void OnNonWriteableArchive(string archiveFile, ref bool writeToFile)
        {
            ITarXEvents_OnNonWriteableArchiveEvent args = new ITarXEvents_OnNonWriteableArchiveEvent(archiveFile, writeToFile);
            parent.RaiseOnOnNonWriteableArchive(parent, args);
            // This copy-back must follow the raise call; moving it earlier or dropping it would
            // discard the handlers' choice.
            writeToFile = args.writeToFile;
        }

        /// <summary>
        /// Both short values are passed through as received, with no scaling or range check here.
        /// </summary>
        public virtual void OnProgress(short progressByFile, short progressByArchive)
        {
            ITarXEvents_OnProgressEvent args = new ITarXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, args);
        }

        public virtual void OnBegin(string fileName, int count, ref bool extract)
        {
            ITarXEvents_OnBeginEvent args = new ITarXEvents_OnBeginEvent(fileName, count, extract);
            parent.RaiseOnOnBegin(parent, args);
            // args.extract still holds the incoming value unless it is changed during the raise,
            // so an unhandled event returns the original choice.
            extract = args.extract;
        }

        public virtual void OnDeleteFile(string fileName, int count, int maxCount)
        {
            ITarXEvents_OnDeleteFileEvent args = new ITarXEvents_OnDeleteFileEvent(fileName, count, maxCount);
            parent.RaiseOnOnDeleteFile(parent, args);
        }

        public virtual void OnEnd(string fileName, bool cRC_PASS)
        {
            ITarXEvents_OnEndEvent args = new ITarXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, args);
        }

        public virtual void OnError(string fileName, string extendedMsg, string volumeID, int eCode)
        {
            ITarXEvents_OnErrorEvent args = new ITarXEvents_OnErrorEvent(fileName, extendedMsg, volumeID, eCode);
            parent.RaiseOnOnError(parent, args);
        }

        public virtual void OnRecurseDir(string directory)
        {
            ITarXEvents_OnRecurseDirEvent args = new ITarXEvents_OnRecurseDirEvent(directory);
            parent.RaiseOnOnRecurseDir(parent, args);
        }

        public virtual void OnRead(int offset, int filenum)
        {
            ITarXEvents_OnReadEvent args = new ITarXEvents_OnReadEvent(offset, filenum);
            parent.RaiseOnOnRead(parent, args);
        }

        public virtual void OnRenameFile(string fileName, ref string newFileName)
        {
            ITarXEvents_OnRenameFileEvent args = new ITarXEvents_OnRenameFileEvent(fileName, newFileName);
            parent.RaiseOnOnRenameFile(parent, args);
            // If newFileName is left untouched, the caller gets back the same string it passed in.
            newFileName = args.newFileName;
        }

        public virtual void OnRenameDupeFile(string fileName, ref string newFileName, ref bool rename)
        {
            ITarXEvents_OnRenameDupeFileEvent args = new ITarXEvents_OnRenameDupeFileEvent(fileName, newFileName, rename);
            parent.RaiseOnOnRenameDupeFile(parent, args);
            // Both values come from the same args object, so one handler call can change the name,
            // the flag, or both.
            newFileName = args.newFileName;
            rename = args.rename;
        }

        public virtual void OnTmpFileMoveBegin(string archive, string tempFileName, ref bool cancel)
        {
            ITarXEvents_OnTmpFileMoveBeginEvent args = new ITarXEvents_OnTmpFileMoveBeginEvent(archive, tempFileName, cancel);
            parent.RaiseOnOnTmpFileMoveBegin(parent, args);
            // cancel is written back only after the raise has fully returned.
            cancel = args.cancel;
        }

        public virtual void OnTmpFileMoveEnd()
        {
            // No data goes with this event, so a new System.EventArgs takes the place of a
            // dedicated class. OnActivate and OnDeactivate do the same.
            System.EventArgs args = new System.EventArgs();
            parent.RaiseOnOnTmpFileMoveEnd(parent, args);
        }

        public virtual void OnTmpFileProgress(short progressByFile, short progressByArchive)
        {
            ITarXEvents_OnTmpFileProgressEvent args = new ITarXEvents_OnTmpFileProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnTmpFileProgress(parent, args);
        }

        public virtual void OnActivate()
        {
            System.EventArgs args = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, args);
        }

        public virtual void OnDeactivate()
        {
            System.EventArgs args = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, args);
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            ITarXEvents_OnElapsedTimeEvent args = new ITarXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, args);
        }

        /// <summary>
        /// Dates, sizes and attributes only travel to handlers; replace is the single value
        /// returned to the caller.
        /// </summary>
        public virtual void OnReplaceFile(string fileName, string newFileName, System.DateTime oldDate, System.DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, ref bool replace)
        {
            ITarXEvents_OnReplaceFileEvent args = new ITarXEvents_OnReplaceFileEvent(fileName, newFileName, oldDate, newDate, fileSize, newFileSize, attr, newAttr, replace);
            parent.RaiseOnOnReplaceFile(parent, args);
            replace = args.replace;
        }

        public virtual void OnFileScanStatus(string fileName, int filesCount, string filesSize)
        {
            // filesSize arrives as a string and is passed on without parsing.
            ITarXEvents_OnFileScanStatusEvent args = new ITarXEvents_OnFileScanStatusEvent(fileName, filesCount, filesSize);
            parent.RaiseOnOnFileScanStatus(parent, args);
        }

        public virtual void OnExcludeFile(string fileName)
        {
            ITarXEvents_OnExcludeFileEvent args = new ITarXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, args);
        }
    }
}
