#pragma warning disable 1591

namespace ZTVXSuite
{
    /// <summary>
    /// Receives the component's event calls and forwards each one to the handler stored in the
    /// matching public field. A field left null makes that event a no-op, so the component sees a
    /// normal return whatever it sent.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class ITarXEvents_SinkHelper : ITarXEvents
    {
        /// <summary>
        /// The bool is passed by reference so a handler can send a decision back to the component.
        /// With no handler, the value goes back exactly as the component sent it.
        /// </summary>
        public void OnNonWriteableArchive (string a, ref bool b)
        {
            // The field is read twice, once in the test and once in the call. Clearing it from
            // another thread in between would throw NullReferenceException.
            if (m_OnNonWriteableArchiveDelegate != null) m_OnNonWriteableArchiveDelegate (a, ref b);
        }

        public void OnProgress (short a, short b)
        {
            if (m_OnProgressDelegate != null) m_OnProgressDelegate (a, b);
        }

        /// <summary>
        /// The ref bool lets a handler answer the component before the work begins. If nothing is
        /// attached, the caller's own value is returned unchanged.
        /// </summary>
        public void OnBegin (string a, int b, ref bool c)
        {
            if (m_OnBeginDelegate != null) m_OnBeginDelegate (a, b, ref c);
        }

        public void OnDeleteFile (string a, int b, int c)
        {
            if (m_OnDeleteFileDelegate != null) m_OnDeleteFileDelegate (a, b, c);
        }

        public void OnEnd (string a, bool b)
        {
            if (m_OnEndDelegate != null) m_OnEndDelegate (a, b);
        }

        public void OnError (string a, string b, string c, int d)
        {
            if (m_OnErrorDelegate != null) m_OnErrorDelegate (a, b, c, d);
        }

        public void OnRecurseDir (string a)
        {
            if (m_OnRecurseDirDelegate != null) m_OnRecurseDirDelegate (a);
        }

        public void OnRead (int a, int b)
        {
            if (m_OnReadDelegate != null) m_OnReadDelegate (a, b);
        }

        /// <summary>
        /// Only a handler can change the new name. Without one, the name goes back exactly as it
        /// arrived.
        /// </summary>
        public void OnRenameFile (string a, ref string b)
        {
            if (m_OnRenameFileDelegate != null) m_OnRenameFileDelegate (a, ref b);
        }

        /// <summary>
        /// Both the name and the flag are returned to the component. With no handler, both are
        /// returned unchanged.
        /// </summary>
        public void OnRenameDupeFile (string a, ref string b, ref bool c)
        {
            if (m_OnRenameDupeFileDelegate != null) m_OnRenameDupeFileDelegate (a, ref b, ref c);
        }

        public void OnTmpFileMoveBegin (string a, string b, ref bool c)
        {
            if (m_OnTmpFileMoveBeginDelegate != null) m_OnTmpFileMoveBeginDelegate (a, b, ref c);
        }

        public void OnTmpFileMoveEnd ()
        {
            if (m_OnTmpFileMoveEndDelegate != null) m_OnTmpFileMoveEndDelegate ();
        }

        public void OnTmpFileProgress (short a, short b)
        {
            if (m_OnTmpFileProgressDelegate != null) m_OnTmpFileProgressDelegate (a, b);
        }

        public void OnActivate ()
        {
            if (m_OnActivateDelegate != null) m_OnActivateDelegate ();
        }

        public void OnDeactivate ()
        {
            if (m_OnDeactivateDelegate != null) m_OnDeactivateDelegate ();
        }

        public void OnElapsedTime (float a)
        {
            if (m_OnElapsedTimeDelegate != null) m_OnElapsedTimeDelegate (a);
        }

        /// <summary>
        /// Only the final bool is passed back, so a handler's answer travels through it alone. The
        /// other arguments are inputs and nothing changes them.
        /// </summary>
        public void OnReplaceFile (string a, string b, System.DateTime c, System.DateTime d, string e, string f, int g, int h, ref bool i)
        {
            if (m_OnReplaceFileDelegate != null) m_OnReplaceFileDelegate (a, b, c, d, e, f, g, h, ref i);
        }

        public void OnFileScanStatus (string a, int b, string c)
        {
            if (m_OnFileScanStatusDelegate != null) m_OnFileScanStatusDelegate (a, b, c);
        }

        public void OnExcludeFile (string a)
        {
            if (m_OnExcludeFileDelegate != null) m_OnExcludeFileDelegate (a);
        }

        public ITarXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        public ITarXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public ITarXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public ITarXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        public ITarXEvents_OnEndEventHandler m_OnEndDelegate;
        public ITarXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public ITarXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        public ITarXEvents_OnReadEventHandler m_OnReadDelegate;
        public ITarXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
        public ITarXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        public ITarXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        public ITarXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        public ITarXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        public ITarXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public ITarXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public ITarXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public ITarXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        public ITarXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        public ITarXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

        /// <summary>
        /// Holds the cookie for this sink's connection. It is zero until a connection is made and
        /// is the value needed later to disconnect.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. Every
        /// handler and the cookie start null or zero.
        /// </summary>
        internal ITarXEvents_SinkHelper ()
        {
            m_dwCookie = 0;
            m_OnNonWriteableArchiveDelegate = null;
            m_OnProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnDeleteFileDelegate = null;
            m_OnEndDelegate = null;
            m_OnErrorDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnReadDelegate = null;
            m_OnRenameFileDelegate = null;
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
