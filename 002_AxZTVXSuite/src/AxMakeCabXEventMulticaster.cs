// Event sink of the MakeCabX control: turns each callback into the wrapper's event.
namespace AxZTVXSuite
{
    using System;
    using ZTVXSuite;

    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxMakeCabXEventMulticaster : ZTVXSuite.IMakeCabXEvents
    {
        private AxMakeCabX parent;

        public AxMakeCabXEventMulticaster(AxMakeCabX parent)
        {
            this.parent = parent;
        }

        public virtual void OnActivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnActivate(parent, e);
        }

        public virtual void OnBegin(string comment, int uncompressedSize, ref bool cancel)
        {
            IMakeCabXEvents_OnBeginEvent e = new IMakeCabXEvents_OnBeginEvent(comment, uncompressedSize, cancel);
            parent.RaiseOnOnBegin(parent, e);
            cancel = e.extract;
        }

        public virtual void OnDeactivate()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnDeactivate(parent, e);
        }

        public virtual void OnDeleteFile(string name, int totalSourceSize, int filesAdded)
        {
            IMakeCabXEvents_OnDeleteFileEvent e = new IMakeCabXEvents_OnDeleteFileEvent(name, totalSourceSize, filesAdded);
            parent.RaiseOnOnDeleteFile(parent, e);
        }

        public virtual void OnRecurseDir(string name)
        {
            IMakeCabXEvents_OnRecurseDirEvent e = new IMakeCabXEvents_OnRecurseDirEvent(name);
            parent.RaiseOnOnRecurseDir(parent, e);
        }

        public virtual void OnEnd(string comment, bool succeeded)
        {
            IMakeCabXEvents_OnEndEvent e = new IMakeCabXEvents_OnEndEvent(comment, succeeded);
            parent.RaiseOnOnEnd(parent, e);
        }

        public virtual void OnError(string operation, string fileName, string comment, int errorNum)
        {
            IMakeCabXEvents_OnErrorEvent e = new IMakeCabXEvents_OnErrorEvent(operation, fileName, comment, errorNum);
            parent.RaiseOnOnError(parent, e);
        }

        public virtual void OnNonWriteableArchive(string arcFileName, ref bool cancel)
        {
            IMakeCabXEvents_OnNonWriteableArchiveEvent e = new IMakeCabXEvents_OnNonWriteableArchiveEvent(arcFileName, cancel);
            parent.RaiseOnOnNonWriteableArchive(parent, e);
            cancel = e.writeToFile;
        }

        public virtual void OnProgress(short count, short maxCount)
        {
            IMakeCabXEvents_OnProgressEvent e = new IMakeCabXEvents_OnProgressEvent(count, maxCount);
            parent.RaiseOnOnProgress(parent, e);
        }

        public virtual void OnRead(int progressPos, int uncompressedSize)
        {
            IMakeCabXEvents_OnReadEvent e = new IMakeCabXEvents_OnReadEvent(progressPos, uncompressedSize);
            parent.RaiseOnOnRead(parent, e);
        }

        public virtual void OnRenameFile(string name, ref string newName)
        {
            IMakeCabXEvents_OnRenameFileEvent e = new IMakeCabXEvents_OnRenameFileEvent(name, newName);
            parent.RaiseOnOnRenameFile(parent, e);
            newName = e.newFileName;
        }

        public virtual void OnElapsedTime(float time)
        {
            IMakeCabXEvents_OnElapsedTimeEvent e = new IMakeCabXEvents_OnElapsedTimeEvent(time);
            parent.RaiseOnOnElapsedTime(parent, e);
        }

        public virtual void OnReplaceFile(string name, string newName, DateTime date, DateTime newDate, string comment, string newComment, int size, int newSize, ref bool replace)
        {
            IMakeCabXEvents_OnReplaceFileEvent e = new IMakeCabXEvents_OnReplaceFileEvent(name, newName, date, newDate, comment, newComment, size, newSize, replace);
            parent.RaiseOnOnReplaceFile(parent, e);
            replace = e.replace;
        }

        public virtual void OnFileScanStatus(string fullName, int newSize, string status)
        {
            IMakeCabXEvents_OnFileScanStatusEvent e = new IMakeCabXEvents_OnFileScanStatusEvent(fullName, newSize, status);
            parent.RaiseOnOnFileScanStatus(parent, e);
        }

        public virtual void OnGetNextCabinet(object sender, string cabFileName, int cabFileSequence, ref bool cancel)
        {
            IMakeCabXEvents_OnGetNextCabinetEvent e = new IMakeCabXEvents_OnGetNextCabinetEvent(sender, cabFileName, cabFileSequence, cancel);
            parent.RaiseOnOnGetNextCabinet(parent, e);
            cancel = e.abortCreation;
        }

        public virtual void OnExcludeFile(string name)
        {
            IMakeCabXEvents_OnExcludeFileEvent e = new IMakeCabXEvents_OnExcludeFileEvent(name);
            parent.RaiseOnOnExcludeFile(parent, e);
        }

    }
}
