/*
 * Receives the fourteen GZip callbacks this class implements and relays each one, with its
 * arguments unchanged, to a matching public delegate field. Callers attach a handler by assigning
 * that field, and the constructor starts every field at null and the cookie at zero. Each callback
 * tests its own field and invokes it only if set, so events without a handler are ignored.
 * Callbacks with ref parameters let a handler send a decision back to whatever raised the event.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    /// <summary>
    /// No class interface is generated and the type is hidden in type libraries, so it is used only
    /// through the events interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IGZipXEvents_SinkHelper : IGZipXEvents
    {
        public IGZipXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;

        public IGZipXEvents_OnProgressEventHandler m_OnProgressDelegate;

        public IGZipXEvents_OnBeginEventHandler m_OnBeginDelegate;

        public IGZipXEvents_OnEndEventHandler m_OnEndDelegate;

        public IGZipXEvents_OnErrorEventHandler m_OnErrorDelegate;

        public IGZipXEvents_OnReadEventHandler m_OnReadDelegate;

        public IGZipXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;

        public IGZipXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;

        public IGZipXEvents_OnActivateEventHandler m_OnActivateDelegate;

        public IGZipXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;

        public IGZipXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

        public IGZipXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;

        public IGZipXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;

        public IGZipXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

        /// <summary>
        /// Zero after construction; no member of this class reads or writes it later.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly creates sinks; the explicit nulls match the
        /// fields' default values anyway.
        /// </summary>
        internal IGZipXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnNonWriteableArchiveDelegate = null;
            m_OnProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnEndDelegate = null;
            m_OnErrorDelegate = null;
            m_OnReadDelegate = null;
            m_OnFileExistsDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnDeleteFileDelegate = null;
            m_OnFileScanStatusDelegate = null;
            m_OnExcludeFileDelegate = null;
        }

        /// <summary>
        /// WriteToFile keeps its incoming value if no handler is set; a handler may change it to
        /// send its choice back.
        /// </summary>
        public void OnNonWriteableArchive(string ArchiveFile, ref bool WriteToFile)
        {
            if (m_OnNonWriteableArchiveDelegate != null)
            {
                m_OnNonWriteableArchiveDelegate(ArchiveFile, ref WriteToFile);
            }
        }

        /// <summary>
        /// Both progress values arrive as 16-bit shorts and are passed on as they are, without
        /// range checks.
        /// </summary>
        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if (m_OnProgressDelegate != null)
            {
                m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
            }
        }

        /// <summary>
        /// Extract is a ref flag the handler may change for this file; with no handler it returns
        /// unchanged, and Count is forwarded without checks.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract)
        {
            if (m_OnBeginDelegate != null)
            {
                m_OnBeginDelegate(FileName, Count, ref Extract);
            }
        }

        public void OnEnd(string FileName, bool CRC_PASS)
        {
            if (m_OnEndDelegate != null)
            {
                m_OnEndDelegate(FileName, CRC_PASS);
            }
        }

        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if (m_OnErrorDelegate != null)
            {
                m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }

        public void OnRead(int Offset, int Filenum)
        {
            if (m_OnReadDelegate != null)
            {
                m_OnReadDelegate(Offset, Filenum);
            }
        }

        /// <summary>
        /// OverwriteMode is passed by reference, so a handler's ztvOverwriteMode choice reaches the
        /// caller; with no handler it stays as passed in.
        /// </summary>
        public void OnFileExists(string FileName, DateTime FileDate, ref ztvOverwriteMode OverwriteMode)
        {
            if (m_OnFileExistsDelegate != null)
            {
                m_OnFileExistsDelegate(FileName, FileDate, ref OverwriteMode);
            }
        }

        public void OnRecurseDir(string Directory)
        {
            if (m_OnRecurseDirDelegate != null)
            {
                m_OnRecurseDirDelegate(Directory);
            }
        }

        /// <summary>
        /// Activate and Deactivate carry no data; they only notify the handler, if one is assigned.
        /// </summary>
        public void OnActivate()
        {
            if (m_OnActivateDelegate != null)
            {
                m_OnActivateDelegate();
            }
        }

        public void OnDeactivate()
        {
            if (m_OnDeactivateDelegate != null)
            {
                m_OnDeactivateDelegate();
            }
        }

        public void OnElapsedTime(float ElapsedTime)
        {
            if (m_OnElapsedTimeDelegate != null)
            {
                m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }

        public void OnDeleteFile(string FileName, int Count, int MaxCount)
        {
            if (m_OnDeleteFileDelegate != null)
            {
                m_OnDeleteFileDelegate(FileName, Count, MaxCount);
            }
        }

        /// <summary>
        /// FilesSize arrives as a string rather than a number and is forwarded without parsing.
        /// </summary>
        public void OnFileScanStatus(string FileName, int FilesCount, string FilesSize)
        {
            if (m_OnFileScanStatusDelegate != null)
            {
                m_OnFileScanStatusDelegate(FileName, FilesCount, FilesSize);
            }
        }

        /// <summary>
        /// Like every other callback here, this one simply returns when its delegate is null.
        /// </summary>
        public void OnExcludeFile(string FileName)
        {
            if (m_OnExcludeFileDelegate != null)
            {
                m_OnExcludeFileDelegate(FileName);
            }
        }
    }
}
