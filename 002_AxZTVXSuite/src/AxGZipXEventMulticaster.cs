/*
 * Bridges the IGZipXEvents callback interface to the AxGZipX wrapper: each callback packs its
 * arguments into a matching event object, or a plain EventArgs when it has none, and hands it to
 * the wrapper's RaiseOn method with the wrapper as sender. For the three callbacks with ref
 * parameters, the value is copied back out of the event object after the raise call returns, so
 * that call can change what the caller receives. The only state is the wrapper reference.
 */
using System;
using System.Runtime.InteropServices;
using ZTVXSuite;
using System.Windows.Forms;


namespace AxZTVXSuite
{
    /// <summary>
    /// ClassInterfaceType.None generates no class interface for COM, so callers reach this object
    /// only through the interfaces it implements, here IGZipXEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxGZipXEventMulticaster : ZTVXSuite.IGZipXEvents
    {
        /// <summary>
        /// Wrapper that every callback forwards to and names as the sender; it is set once in the
        /// constructor and never null-checked, so a null here throws at the first callback.
        /// </summary>
        private AxGZipX parent;

        //The constructor.
        public AxGZipXEventMulticaster(AxGZipX parent)
        {
            this.parent = parent;
        }

        public virtual void OnNonWriteableArchive(
                            string archiveFile,
                            ref bool writeToFile)
        {
            IGZipXEvents_OnNonWriteableArchiveEvent _OnNonWriteableArchiveEvent =
                new IGZipXEvents_OnNonWriteableArchiveEvent(archiveFile, writeToFile);
            parent.RaiseOnOnNonWriteableArchive(parent,
                                _OnNonWriteableArchiveEvent);
            // Copy writeToFile back from the event object; if it was changed during
            // RaiseOnOnNonWriteableArchive, that value returns through the ref parameter,
            // otherwise the original passes through unchanged.
            writeToFile = _OnNonWriteableArchiveEvent.writeToFile;
        }

        public virtual void OnProgress(short progressByFile,
                        short progressByArchive)
        {
            IGZipXEvents_OnProgressEvent _OnProgressEvent =
                new IGZipXEvents_OnProgressEvent(progressByFile, progressByArchive);
            parent.RaiseOnOnProgress(parent, _OnProgressEvent);
        }

        public virtual void OnBegin(string fileName,
            int count, ref bool extract)
        {
            IGZipXEvents_OnBeginEvent _OnBeginEvent =
                new IGZipXEvents_OnBeginEvent(fileName,count,extract);
            parent.RaiseOnOnBegin(parent, _OnBeginEvent);
            // Same write-back for extract, so a change made to the event object during the raise
            // call reaches the caller.
            extract = _OnBeginEvent.extract;
        }

        public virtual void OnEnd(string fileName,
                            bool cRC_PASS)
        {
            IGZipXEvents_OnEndEvent _OnEndEvent =
                new IGZipXEvents_OnEndEvent(fileName, cRC_PASS);
            parent.RaiseOnOnEnd(parent, _OnEndEvent);
        }

        public virtual void OnError(string fileName,
                            string extendedMsg, string volumeID,
                            int eCode)
        {
            // Error details travel one way: the event object is not read back afterwards, so
            // nothing set on it can reach the caller.
            IGZipXEvents_OnErrorEvent _OnErrorEvent =
                new IGZipXEvents_OnErrorEvent(fileName, extendedMsg,volumeID,eCode);
            parent.RaiseOnOnError(parent, _OnErrorEvent);
        }

        public virtual void OnRead(int offset,
                            int filenum)
        {
            IGZipXEvents_OnReadEvent _OnReadEvent =
                new IGZipXEvents_OnReadEvent(offset, filenum);
            parent.RaiseOnOnRead(parent, _OnReadEvent);
        }

        public virtual void OnFileExists(string fileName,
                            DateTime fileDate,
                            ref ztvOverwriteMode overwriteMode)
        {
            IGZipXEvents_OnFileExistsEvent _OnFileExistsEvent =
                new IGZipXEvents_OnFileExistsEvent(fileName, fileDate,
                    overwriteMode);
            parent.RaiseOnOnFileExists(parent, _OnFileExistsEvent);
            // Return the overwrite mode as left in the event object, so a ztvOverwriteMode chosen
            // during the raise call replaces the one passed in.
            overwriteMode = _OnFileExistsEvent.overwriteMode;
        }

        public virtual void OnRecurseDir(string directory)
        {
            IGZipXEvents_OnRecurseDirEvent _OnRecurseDirEvent =
                new IGZipXEvents_OnRecurseDirEvent(directory);
            parent.RaiseOnOnRecurseDir(parent,
                                       _OnRecurseDirEvent);
        }

        public virtual void OnActivate()
        {
            // Callbacks without arguments send an empty EventArgs rather than a dedicated event
            // class.
            System.EventArgs _OnActivateEvent =
                new System.EventArgs();

            parent.RaiseOnOnActivate(parent, _OnActivateEvent);
        }

        public virtual void OnDeactivate()
        {
            System.EventArgs _OnDeactivateEvent =
                new System.EventArgs();
                      
            parent.RaiseOnOnDeactivate(parent, _OnDeactivateEvent);
        }

        public virtual void OnElapsedTime(float elapsedTime)
        {
            IGZipXEvents_OnElapsedTimeEvent _OnElapsedTimeEvent =
                new IGZipXEvents_OnElapsedTimeEvent(elapsedTime);
            parent.RaiseOnOnElapsedTime(parent, _OnElapsedTimeEvent);
        }

        public virtual void OnDeleteFile(string fileName, int count,
            int maxCount)
        {
            IGZipXEvents_OnDeleteFileEvent _OnDeleteFileEvent =
                new IGZipXEvents_OnDeleteFileEvent(fileName, count, maxCount);
            parent.RaiseOnOnDeleteFile(parent, _OnDeleteFileEvent);
        }

        public virtual void OnFileScanStatus(string fileName, int filesCount,
            string filesSize)
        {
            // filesSize arrives as a string and is passed on unchanged, not parsed.
            IGZipXEvents_OnFileScanStatusEvent _OnFileScanStatusEvent =
                new IGZipXEvents_OnFileScanStatusEvent(fileName, filesCount, 
                    filesSize);
            parent.RaiseOnOnFileScanStatus(parent, _OnFileScanStatusEvent);
        }

        public virtual void OnExcludeFile(string fileName)
        {
            IGZipXEvents_OnExcludeFileEvent _OnExcludeFileEvent =
                new IGZipXEvents_OnExcludeFileEvent(fileName);
            parent.RaiseOnOnExcludeFile(parent, _OnExcludeFileEvent);
        }
    }
}
