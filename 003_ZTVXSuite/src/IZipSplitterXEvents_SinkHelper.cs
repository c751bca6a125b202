using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    /// <summary>
    /// One sink instance receives the COM component's event calls and forwards each to the delegate
    /// stored for it. With ClassInterfaceType.None, COM reaches these methods only through the
    /// IZipSplitterXEvents interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IZipSplitterXEvents_SinkHelper : IZipSplitterXEvents
    {
        /// <summary>
        /// Each field holds the handler for one event, and a null field means that event is
        /// ignored. The fields are public so the code that attaches handlers can set and clear them
        /// directly.
        /// </summary>
        public IZipSplitterXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IZipSplitterXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IZipSplitterXEvents_OnSplitNewVolumeEventHandler m_OnSplitNewVolumeDelegate;
        public IZipSplitterXEvents_OnSplitDeleteVolumeEventHandler m_OnSplitDeleteVolumeDelegate;
        public IZipSplitterXEvents_OnSplitBeginEventHandler m_OnSplitBeginDelegate;
        public IZipSplitterXEvents_OnSplitEndEventHandler m_OnSplitEndDelegate;
        public IZipSplitterXEvents_OnSplitProgressEventHandler m_OnSplitProgressDelegate;
        public IZipSplitterXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IZipSplitterXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        public IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler m_OnDiskWriteProtectErrDelegate;
        public IZipSplitterXEvents_OnDiskInDrvErrEventHandler m_OnDiskInDrvErrDelegate;
        public IZipSplitterXEvents_OnDiskSpanFileExistsEventHandler m_OnDiskSpanFileExistsDelegate;
        public IZipSplitterXEvents_OnEndEventHandler m_OnEndDelegate;
        public IZipSplitterXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IZipSplitterXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        public IZipSplitterXEvents_OnInsertDiskEventHandler m_OnInsertDiskDelegate;
        public IZipSplitterXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        public IZipSplitterXEvents_OnReadEventHandler m_OnReadDelegate;
        public IZipSplitterXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        public IZipSplitterXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IZipSplitterXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IZipSplitterXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public IZipSplitterXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        public IZipSplitterXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        public IZipSplitterXEvents_OnClearDiskEventHandler m_OnClearDiskDelegate;
        public IZipSplitterXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        public IZipSplitterXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        public IZipSplitterXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        /// <summary>
        /// This holds the cookie for the sink's connection. It starts at 0 and must keep the issued
        /// value for as long as the sink is attached, because that value is what identifies this
        /// connection when it is detached.
        /// </summary>
        public int m_dwCookie;
        #region IZipSplitterXEvents_Event Members
        /// <summary>
        /// Every forwarding method below checks its field for null before the call. When no handler
        /// is attached, the event is dropped and any ref argument goes back to the component
        /// unchanged.
        /// </summary>
        public void OnProgress(short a, short b)
        {
            if (m_OnProgressDelegate != null)
            {
                m_OnProgressDelegate(a, b);
            }
        }

        /// <summary>
        /// The ref parameters a and d are passed straight through to the handler. Whatever the
        /// handler assigns is what the component reads back once this method returns.
        /// </summary>
        public void OnNextVolume(ref string a, int b, bool c, ref bool d)
        {
            if (m_OnNextVolumeDelegate != null)
            {
                m_OnNextVolumeDelegate(ref a, b, c, ref d);
            }
        }

        public void OnSplitNewVolume(int a, string b)
        {
            if (m_OnSplitNewVolumeDelegate != null)
            {
                m_OnSplitNewVolumeDelegate(a, b);
            }
        }

        /// <summary>
        /// If no handler is attached, b keeps the value the component passed in. Any decision
        /// carried by b then comes from the component's own default.
        /// </summary>
        public void OnSplitDeleteVolume(string a, ref bool b)
        {
            if (m_OnSplitDeleteVolumeDelegate != null)
            {
                m_OnSplitDeleteVolumeDelegate(a, ref b);
            }
        }

        public void OnSplitBegin(string a, string b, ref bool c)
        {
            if (m_OnSplitBeginDelegate != null)
            {
                m_OnSplitBeginDelegate(a, b, ref c);
            }
        }

        public void OnSplitEnd(int a)
        {
            if (m_OnSplitEndDelegate != null)
            {
                m_OnSplitEndDelegate(a);
            }
        }

        public void OnSplitProgress(short a, short b)
        {
            if (m_OnSplitProgressDelegate != null)
            {
                m_OnSplitProgressDelegate(a, b);
            }
        }

        public void OnBegin(string a, int b, ref bool c)
        {
            if (m_OnBeginDelegate != null)
            {
                m_OnBeginDelegate(a, b, ref c);
            }
        }

        public void OnDeleteFile(string a, int b, int c)
        {
            if (m_OnDeleteFileDelegate != null)
            {
                m_OnDeleteFileDelegate(a, b, c);
            }
        }

        /// <summary>
        /// This event has no data beyond the ref flag, so the handler's only effect on the
        /// component is the value it leaves in a.
        /// </summary>
        public void OnDiskWriteProtectErr(ref bool a)
        {
            if (m_OnDiskWriteProtectErrDelegate != null)
            {
                m_OnDiskWriteProtectErrDelegate(ref a);
            }
        }

        public void OnDiskInDrvErr(ref bool a)
        {
            if (m_OnDiskInDrvErrDelegate != null)
            {
                m_OnDiskInDrvErrDelegate(ref a);
            }
        }

        /// <summary>
        /// The handler can change the overwrite mode through c. If no handler is attached, the mode
        /// the component supplied is returned unchanged.
        /// </summary>
        public void OnDiskSpanFileExists(string a, DateTime b, ref ztvOverwriteMode c)
        {
            if (m_OnDiskSpanFileExistsDelegate != null)
            {
                m_OnDiskSpanFileExistsDelegate(a, b, ref c);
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

        public void OnRecurseDir(string a)
        {
            if (m_OnRecurseDirDelegate != null)
            {
                m_OnRecurseDirDelegate(a);
            }
        }

        public void OnInsertDisk(string a, ref bool b)
        {
            if (m_OnInsertDiskDelegate != null)
            {
                m_OnInsertDiskDelegate(a, ref b);
            }
        }

        public void OnNonWriteableArchive(string a, ref bool b)
        {
            if (m_OnNonWriteableArchiveDelegate != null)
            {
                m_OnNonWriteableArchiveDelegate(a, ref b);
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
        /// Both the name in b and the flag in c go back to the component. A handler must leave both
        /// with valid values, because they are passed back as they stand after the call.
        /// </summary>
        public void OnRenameDupeFile(string a, ref string b, ref bool c)
        {
            if (m_OnRenameDupeFileDelegate != null)
            {
                m_OnRenameDupeFileDelegate(a, ref b, ref c);
            }
        }

        /// <summary>
        /// This and the other parameterless events carry nothing back to the component. A null
        /// handler therefore has no effect on what the component does.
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

        public void OnTmpFileMoveBegin(string a, string b, ref bool c)
        {
            if (m_OnTmpFileMoveBeginDelegate != null)
            {
                m_OnTmpFileMoveBeginDelegate(a, b, ref c);
            }
        }

        public void OnTmpFileMoveEnd()
        {
            if (m_OnTmpFileMoveEndDelegate != null)
            {
                m_OnTmpFileMoveEndDelegate();
            }
        }

        /// <summary>
        /// Only e goes back to the component. The four strings are input only, and changes the
        /// handler makes to them are not returned.
        /// </summary>
        public void OnClearDisk(string a, string b, string c, string d, ref bool e)
        {
            if (m_OnClearDiskDelegate != null)
            {
                m_OnClearDiskDelegate(a, b, c, d, ref e);
            }
        }

        public void OnFileScanStatus(string a, int b, string c)
        {
            if (m_OnFileScanStatusDelegate != null)
            {
                m_OnFileScanStatusDelegate(a, b, c);
            }
        }

        /// <summary>
        /// Of the nine arguments, only i is returned to the component. The two DateTime values and
        /// the two ints are passed through as received.
        /// </summary>
        public void OnReplaceFile(string a, string b, DateTime c, DateTime d, string e, string f, int g, int h, ref bool i)
        {
            if (m_OnReplaceFileDelegate != null)
            {
                m_OnReplaceFileDelegate(a, b, c, d, e, f, g, h, ref i);
            }
        }

        public void OnExcludeFile(string a)
        {
            if (m_OnExcludeFileDelegate != null)
            {
                m_OnExcludeFileDelegate(a);
            }
        }

        #endregion

        #region Sink Helper Constructor

        /// <summary>
        /// The constructor is internal, so the sink can only be created inside this assembly. It
        /// starts with a zero cookie and no handlers, which means every event is ignored until a
        /// delegate is assigned.
        /// </summary>
        internal IZipSplitterXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnProgressDelegate = null;
            m_OnNextVolumeDelegate = null;
            m_OnSplitNewVolumeDelegate = null;
            m_OnSplitDeleteVolumeDelegate = null;
            m_OnSplitBeginDelegate = null;
            m_OnSplitEndDelegate = null;
            m_OnSplitProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnDeleteFileDelegate = null;
            m_OnDiskWriteProtectErrDelegate = null;
            m_OnDiskInDrvErrDelegate = null;
            m_OnDiskSpanFileExistsDelegate = null;
            m_OnEndDelegate = null;
            m_OnErrorDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnInsertDiskDelegate = null;
            m_OnNonWriteableArchiveDelegate = null;
            m_OnReadDelegate = null;
            m_OnRenameDupeFileDelegate = null;
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnTmpFileMoveBeginDelegate = null;
            m_OnTmpFileMoveEndDelegate = null;
            m_OnClearDiskDelegate = null;
            m_OnFileScanStatusDelegate = null;
            m_OnReplaceFileDelegate = null;
            m_OnExcludeFileDelegate = null;
        }
        #endregion
    }
}
