/*
 * Routes event callbacks from a component that calls the ILhaXEvents interface to .NET delegates
 * stored in public fields of one helper object. Each interface method checks its matching delegate
 * field; when a handler is set it calls it with the same arguments and returns, and when the field
 * is null the call does nothing. By-reference arguments are how a handler answers the component,
 * and with no handler they go back unchanged. Code elsewhere in the assembly creates the helper
 * and assigns or clears the fields, since the constructor is internal and the fields are public.
 */
namespace ZTVXSuite {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// FHidden marks the type as hidden in a type library. ClassInterfaceType.None stops COM
    /// interop from generating a class interface, so COM clients reach the object only through the
    /// ILhaXEvents interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class ILhaXEvents_SinkHelper : ZTVXSuite.ILhaXEvents {
        
        /// <summary>
        /// Each m_On...Delegate field holds the handler for one event method below, and a null
        /// field makes that event a no-op. The fields are public and have no locking, so callers
        /// set or combine delegates on them directly.
        /// </summary>
        public ZTVXSuite.ILhaXEvents_OnBeginEventHandler m_OnBeginDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnEndEventHandler m_OnEndDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnReadEventHandler m_OnReadDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        
        public ZTVXSuite.ILhaXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        
        /// <summary>
        /// Set to 0 by the constructor. No method in this class reads or changes it afterwards, so
        /// any other value is written from outside the class.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// If several handlers are combined into m_OnBeginDelegate, they run in order on the same
        /// Extract variable. Each handler sees the value left by the one before it, and the last
        /// write is the one the component gets back.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract) {
            if ((this.m_OnBeginDelegate != null)) {
                // The handler gets Extract by reference, so whatever it stores there goes back to the
                // component. With no handler, Extract keeps the value the component passed in.
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
                return;
            }
        }
        
        /// <summary>
        /// Count and MaxCount are forwarded exactly as the component sends them. No range check or
        /// ratio is worked out here.
        /// </summary>
        public void OnDeleteFile(string FileName, int Count, int MaxCount) {
            if ((this.m_OnDeleteFileDelegate != null)) {
                this.m_OnDeleteFileDelegate(FileName, Count, MaxCount);
                return;
            }
        }
        
        /// <summary>
        /// CRC_PASS is handed to the handler unchanged. Nothing is sent back from this event.
        /// </summary>
        public void OnEnd(string FileName, bool CRC_PASS) {
            if ((this.m_OnEndDelegate != null)) {
                this.m_OnEndDelegate(FileName, CRC_PASS);
                return;
            }
        }
        
        /// <summary>
        /// All four values, including the numeric ECode, go to the handler as given. An error event
        /// with no handler is silently dropped, and nothing here throws or logs it.
        /// </summary>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode) {
            if ((this.m_OnErrorDelegate != null)) {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
                return;
            }
        }
        
        /// <summary>
        /// When no handler is set, WriteToFile goes back to the component unchanged, so the component's own
        /// default decides what happens with the non-writeable archive.
        /// </summary>
        public void OnNonWriteableArchive(string ArchiveFile, ref bool WriteToFile) {
            if ((this.m_OnNonWriteableArchiveDelegate != null)) {
                this.m_OnNonWriteableArchiveDelegate(ArchiveFile, ref WriteToFile);
                return;
            }
        }
        
        /// <summary>
        /// Directory is passed as received, with no path handling.
        /// </summary>
        public void OnRecurseDir(string Directory) {
            if ((this.m_OnRecurseDirDelegate != null)) {
                this.m_OnRecurseDirDelegate(Directory);
                return;
            }
        }
        
        /// <summary>
        /// Both progress values arrive as 16-bit shorts and are forwarded without scaling or
        /// clamping. Whatever range the component uses is the range the handler sees.
        /// </summary>
        public void OnProgress(short ProgressByFile, short ProgressByArchive) {
            if ((this.m_OnProgressDelegate != null)) {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
                return;
            }
        }
        
        /// <summary>
        /// Offset and Filenum are plain ints passed through. Nothing here tracks or accumulates
        /// them between calls.
        /// </summary>
        public void OnRead(int Offset, int Filenum) {
            if ((this.m_OnReadDelegate != null)) {
                this.m_OnReadDelegate(Offset, Filenum);
                return;
            }
        }
        
        /// <summary>
        /// The handler may overwrite NewFileName, and the component receives the new name. Without a handler
        /// the component gets NewFileName exactly as it sent it.
        /// </summary>
        public void OnRenameFile(string FileName, ref string NewFileName) {
            if ((this.m_OnRenameFileDelegate != null)) {
                this.m_OnRenameFileDelegate(FileName, ref NewFileName);
                return;
            }
        }
        
        /// <summary>
        /// Both NewFileName and Rename are by reference, so a handler can supply a different name for the
        /// duplicate and set the flag. Each value goes back to the component as the handler left
        /// it.
        /// </summary>
        public void OnRenameDupeFile(string FileName, ref string NewFileName, ref bool Rename) {
            if ((this.m_OnRenameDupeFileDelegate != null)) {
                this.m_OnRenameDupeFileDelegate(FileName, ref NewFileName, ref Rename);
                return;
            }
        }
        
        /// <summary>
        /// Cancel is passed by reference so the handler's choice reaches the component. If no handler is
        /// registered, the component's value is left as it was.
        /// </summary>
        public void OnTmpFileMoveBegin(string Archive, string TempFileName, ref bool Cancel) {
            if ((this.m_OnTmpFileMoveBeginDelegate != null)) {
                this.m_OnTmpFileMoveBeginDelegate(Archive, TempFileName, ref Cancel);
                return;
            }
        }
        
        /// <summary>
        /// This event has no arguments, so a handler can only react to the call itself and can send
        /// nothing back.
        /// </summary>
        public void OnTmpFileMoveEnd() {
            if ((this.m_OnTmpFileMoveEndDelegate != null)) {
                this.m_OnTmpFileMoveEndDelegate();
                return;
            }
        }
        
        /// <summary>
        /// Like OnProgress, this forwards two shorts unchanged to a separate handler field. A
        /// handler set on m_OnProgressDelegate does not receive these calls.
        /// </summary>
        public void OnTmpFileProgress(short ProgressByFile, short ProgressByArchive) {
            if ((this.m_OnTmpFileProgressDelegate != null)) {
                this.m_OnTmpFileProgressDelegate(ProgressByFile, ProgressByArchive);
                return;
            }
        }
        
        /// <summary>
        /// Parameterless notification, forwarded only when a handler is set.
        /// </summary>
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// Parameterless notification, the counterpart of OnActivate, with its own handler field.
        /// </summary>
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// ElapsedTime is a float passed through as is. No unit conversion or rounding happens
        /// here.
        /// </summary>
        public void OnElapsedTime(float ElapsedTime) {
            if ((this.m_OnElapsedTimeDelegate != null)) {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
                return;
            }
        }
        
        /// <summary>
        /// Only Replace is by reference, so it is the one value a handler can send back. The other eight
        /// arguments, including both DateTime values, reach the handler read-only.
        /// </summary>
        public void OnReplaceFile(string FileName, string NewFileName, System.DateTime OldDate, System.DateTime NewDate, string FileSize, string NewFileSize, int Attr, int NewAttr, ref bool Replace) {
            if ((this.m_OnReplaceFileDelegate != null)) {
                this.m_OnReplaceFileDelegate(FileName, NewFileName, OldDate, NewDate, FileSize, NewFileSize, Attr, NewAttr, ref Replace);
                return;
            }
        }
        
        /// <summary>
        /// FilesCount is an int but FilesSize arrives as a string. It is forwarded unparsed, so any
        /// number formatting is left to the handler.
        /// </summary>
        public void OnFileScanStatus(string FileName, int FilesCount, string FilesSize) {
            if ((this.m_OnFileScanStatusDelegate != null)) {
                this.m_OnFileScanStatusDelegate(FileName, FilesCount, FilesSize);
                return;
            }
        }
        
        /// <summary>
        /// FileName is forwarded unchanged, and there is no way to reply from this event.
        /// </summary>
        public void OnExcludeFile(string FileName) {
            if ((this.m_OnExcludeFileDelegate != null)) {
                this.m_OnExcludeFileDelegate(FileName);
                return;
            }
        }
        
        /// <summary>
        /// Because the constructor is internal, only code in this assembly can create the helper.
        /// It writes 0 and null explicitly, which are the values these fields would hold by default
        /// anyway, so a new helper ignores every event until a delegate is assigned.
        /// </summary>
        internal ILhaXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnBeginDelegate = null;
            this.m_OnDeleteFileDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnNonWriteableArchiveDelegate = null;
            this.m_OnRecurseDirDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnReadDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnRenameDupeFileDelegate = null;
            this.m_OnTmpFileMoveBeginDelegate = null;
            this.m_OnTmpFileMoveEndDelegate = null;
            this.m_OnTmpFileProgressDelegate = null;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnReplaceFileDelegate = null;
            this.m_OnFileScanStatusDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }
    }
}
