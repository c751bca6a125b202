using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    /// <summary>
    /// Event sink for gzip events; every method is a null-checked forward, so unset handlers make
    /// the event a no-op.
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
        /// Cookie from the connection point advise, zero until connected; keep it to unadvise this
        /// sink later.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// All handlers start null, so events raised before any handler is assigned are dropped
        /// silently.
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
        /// The ref flag goes to the handler and back, letting it change what the COM side does;
        /// with no handler the caller's value stays as passed.
        /// </summary>
        public void OnNonWriteableArchive(string a, ref bool b)
        {
            if (m_OnNonWriteableArchiveDelegate != null)
            {
                m_OnNonWriteableArchiveDelegate(a, ref b);
            }
        }

        public void OnProgress(short a, short b)
        {
            if (m_OnProgressDelegate != null)
            {
                m_OnProgressDelegate(a, b);
            }
        }

        /// <summary>
        /// The ref flag is the only way a handler can answer this event; without a handler it
        /// returns as the caller set it.
        /// </summary>
        public void OnBegin(string a, int b, ref bool c)
        {
            if (m_OnBeginDelegate != null)
            {
                m_OnBeginDelegate(a, b, ref c);
            }
        }

        public void OnEnd(string a, bool b)
        {
            if (m_OnEndDelegate != null)
            {
                m_OnEndDelegate(a, b);
            }
        }

        public void OnError(string a, string b, string c, int d)
        {
            if (m_OnErrorDelegate != null)
            {
                m_OnErrorDelegate(a, b, c, d);
            }
        }

        public void OnRead(int a, int b)
        {
            if (m_OnReadDelegate != null)
            {
                m_OnReadDelegate(a, b);
            }
        }

        /// <summary>
        /// The handler may change the overwrite mode through the ref parameter; with no handler the
        /// mode the COM side passed in is kept.
        /// </summary>
        public void OnFileExists(string a, DateTime b, ref ztvOverwriteMode c)
        {
            if (m_OnFileExistsDelegate != null)
            {
                m_OnFileExistsDelegate(a, b, ref c);
            }
        }

        public void OnRecurseDir(string a)
        {
            if (m_OnRecurseDirDelegate != null)
            {
                m_OnRecurseDirDelegate(a);
            }
        }

        /// <summary>
        /// Takes no arguments, so the delegate is called with none.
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

        public void OnElapsedTime(float a)
        {
            if (m_OnElapsedTimeDelegate != null)
            {
                m_OnElapsedTimeDelegate(a);
            }
        }

        public void OnDeleteFile(string a, int b, int c)
        {
            if (m_OnDeleteFileDelegate != null)
            {
                m_OnDeleteFileDelegate(a, b, c);
            }
        }

        public void OnFileScanStatus(string a, int b, string c)
        {
            if (m_OnFileScanStatusDelegate != null)
            {
                m_OnFileScanStatusDelegate(a, b, c);
            }
        }

        public void OnExcludeFile(string a)
        {
            if (m_OnExcludeFileDelegate != null)
            {
                m_OnExcludeFileDelegate(a);
            }
        }
    }
}
