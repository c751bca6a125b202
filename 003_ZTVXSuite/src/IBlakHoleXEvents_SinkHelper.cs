/*
 * Receives the callbacks of the IBlakHoleXEvents interface and hands each one to a .NET delegate
 * held in a public field. Every interface method checks its own field and calls the delegate only
 * when one is set; otherwise the call does nothing. Code outside the class fills or clears the
 * fields to choose which events are handled. For callbacks with ref parameters, the delegate can
 * change the values the component gets back.
 */
namespace ZTVXSuite {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;


    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so COM clients see this
    /// object only through the interfaces it implements. FHidden marks the type as hidden in the
    /// type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IBlakHoleXEvents_SinkHelper : IBlakHoleXEvents {
        
        /// <summary>
        /// Each delegate field backs one interface method. A null field means that event is
        /// ignored. Because these are plain fields and not events, assigning one replaces any
        /// earlier handler, while += combines handlers so that all of them run.
        /// </summary>
        public IBlakHoleXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        
        public IBlakHoleXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public IBlakHoleXEvents_OnBeginEventHandler m_OnBeginDelegate;
        
        public IBlakHoleXEvents_OnEndEventHandler m_OnEndDelegate;
        
        public IBlakHoleXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        
        public IBlakHoleXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public IBlakHoleXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        
        public IBlakHoleXEvents_OnReadEventHandler m_OnReadDelegate;
        
        public IBlakHoleXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        
        public IBlakHoleXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        
        public IBlakHoleXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        
        public IBlakHoleXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        
        public IBlakHoleXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IBlakHoleXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IBlakHoleXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        public IBlakHoleXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        
        public IBlakHoleXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        
        public IBlakHoleXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        
        /// <summary>
        /// The cookie starts at zero and is public, so code that registers this sink can store a
        /// value here. Nothing in this class reads it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The ref argument carries the handler's answer back to the component. With no delegate
        /// set, WriteToFile returns exactly as it arrived.
        /// </summary>
        public void OnNonWriteableArchive(string ArchiveFile, ref bool WriteToFile) {
            // The null test is needed because invoking a null delegate throws a
            // NullReferenceException. The same pattern repeats in every method below.
            if ((this.m_OnNonWriteableArchiveDelegate != null)) {
                this.m_OnNonWriteableArchiveDelegate(ArchiveFile, ref WriteToFile);
            }
        }
        
        /// <summary>
        /// Both progress values are 16-bit shorts passed straight through, with no scaling or range
        /// check here.
        /// </summary>
        public void OnProgress(short ProgressByFile, short ProgressByArchive) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }
        
        /// <summary>
        /// Extract is passed by ref, so the handler's choice returns to the component. With several
        /// combined handlers, each one sees the value left by the one before it, and the last value
        /// wins.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract) {
            if ((this.m_OnBeginDelegate != null)) {
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
            }
        }
        
        /// <summary>
        /// CRC_PASS is only passed on to the handler. This method makes no decision from it.
        /// </summary>
        public void OnEnd(string FileName, bool CRC_PASS) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(FileName, CRC_PASS);
            }
        }
        
        public void OnDeleteFile(string FileName, int Count, int MaxCount) {
            if ((this.m_OnDeleteFileDelegate != null)) {
                this.m_OnDeleteFileDelegate(FileName, Count, MaxCount);
            }
        }
        
        /// <summary>
        /// All four error details, including the numeric ECode, go to the handler unchanged. The
        /// component does not get a result back from this call.
        /// </summary>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode) {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }
        
        public void OnRecurseDir(string Directory) {
            if ((this.m_OnRecurseDirDelegate != null)) {
                this.m_OnRecurseDirDelegate(Directory);
            }
        }
        
        public void OnRead(int Offset, int Filenum) {
            if ((this.m_OnReadDelegate != null)) {
                this.m_OnReadDelegate(Offset, Filenum);
            }
        }
        
        /// <summary>
        /// Both NewFileName and Rename go back to the component, so a handler can supply a new name in NewFileName as well
        /// as set the flag in Rename.
        /// </summary>
        public void OnRenameDupeFile(string FileName, ref string NewFileName, ref bool Rename) {
            if ((this.m_OnRenameDupeFileDelegate != null)) {
                this.m_OnRenameDupeFileDelegate(FileName, ref NewFileName, ref Rename);
            }
        }
        
        /// <summary>
        /// Cancel works like Extract in OnBegin: a handler can set it, and the final value returns
        /// to the component. If no handler is set, the value stays as it came in.
        /// </summary>
        public void OnTmpFileMoveBegin(string Archive, string TempFileName, ref bool Cancel) {
            if ((this.m_OnTmpFileMoveBeginDelegate != null)) {
                this.m_OnTmpFileMoveBeginDelegate(Archive, TempFileName, ref Cancel);
            }
        }
        
        /// <summary>
        /// Parameterless callbacks such as this one only signal that something happened, so the
        /// handler gets no data.
        /// </summary>
        public void OnTmpFileMoveEnd() {
            if ((this.m_OnTmpFileMoveEndDelegate != null)) {
                this.m_OnTmpFileMoveEndDelegate();
            }
        }
        
        public void OnTmpFileProgress(short ProgressByFile, short ProgressByArchive) {
            if ((this.m_OnTmpFileProgressDelegate != null)) {
                this.m_OnTmpFileProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }
        
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
            }
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
            }
        }
        
        /// <summary>
        /// ElapsedTime arrives as a float and goes to the handler as it is. Its unit is not set
        /// anywhere in this class.
        /// </summary>
        public void OnElapsedTime(float ElapsedTime) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }
        
        /// <summary>
        /// Only Replace goes back to the component; the other eight values are inputs. Without a handler,
        /// Replace keeps the caller's value.
        /// </summary>
        public void OnReplaceFile(string FileName, string NewFileName, System.DateTime OldDate, System.DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace) {
            if ((this.m_OnReplaceFileDelegate != null)) {
                this.m_OnReplaceFileDelegate(FileName, NewFileName, OldDate, NewDate, FileSize, NewFileSize, Attr, NewAttr, ref Replace);
            }
        }
        
        /// <summary>
        /// FilesSize is a string and FilesCount is an int. Both are forwarded with no parsing or
        /// conversion.
        /// </summary>
        public void OnFileScanStatus(string FileName, int FilesCount, string FilesSize) {
            if ((this.m_OnFileScanStatusDelegate != null)) {
                this.m_OnFileScanStatusDelegate(FileName, FilesCount, FilesSize);
            }
        }
        
        public void OnExcludeFile(string FileName) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(FileName);
            }
        }

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. Setting
        /// every field to null and the cookie to zero is the same as the defaults. Right after
        /// construction, no event reaches any handler.
        /// </summary>
        internal IBlakHoleXEvents_SinkHelper() {
            m_dwCookie = 0;
            m_OnNonWriteableArchiveDelegate = null;
            m_OnProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnEndDelegate = null;
            m_OnDeleteFileDelegate = null;
            m_OnErrorDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnReadDelegate = null;
            m_OnRenameDupeFileDelegate = null;
            m_OnTmpFileMoveBeginDelegate = null;
            m_OnTmpFileMoveEndDelegate = null;
            m_OnTmpFileProgressDelegate = null;
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnReplaceFileDelegate = null;
            m_OnFileScanStatusDelegate = null;
            m_OnExcludeFileDelegate = null;
        }
    }
}
