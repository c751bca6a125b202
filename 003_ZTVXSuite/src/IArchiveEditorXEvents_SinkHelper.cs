/*
 * Receives the four archive-editor callbacks of IArchiveEditorXEvents and forwards each one to a
 * matching public delegate field, so .NET handlers are attached by assigning those fields. Each
 * callback checks its field for null first, so an event with no handler is dropped without error.
 */
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    /// <summary>
    /// Hidden from type-library browsers and given no generated class interface, so COM clients
    /// reach this object only through the events interface it implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IArchiveEditorXEvents_SinkHelper : IArchiveEditorXEvents
    {
        public IArchiveEditorXEvents_OnErrorEventHandler m_OnErrorDelegate;

        /// <summary>
        /// Set to zero by the constructor; nothing in this class reads or changes it afterwards.
        /// </summary>
        public int m_dwCookie;

        public IArchiveEditorXEvents_OnGetCompressedFileNameEventHandler m_OnGetCompressedFileNameDelegate;

        public IArchiveEditorXEvents_OnBatchSkipFileEventHandler m_OnBatchSkipFileDelegate;

        public IArchiveEditorXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

        internal IArchiveEditorXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnErrorDelegate = null;
            m_OnGetCompressedFileNameDelegate = null;
            m_OnBatchSkipFileDelegate = null;
            m_OnElapsedTimeDelegate = null;
        }
        
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if (m_OnErrorDelegate != null)
            {
                m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
            }
        }

        public void OnGetCompressedFileName(string FileName)
        {
            if (m_OnGetCompressedFileNameDelegate != null)
            {
                m_OnGetCompressedFileNameDelegate(FileName);
            }
        }

        /// <summary>
        /// With no handler assigned, SkipChange goes back to the caller with the value it came in
        /// with; a handler can change it through the ref to answer the source.
        /// </summary>
        public void OnBatchSkipFile(string OldFileName, string NewFileName, int Index, ref bool SkipChange)
        {
            if (m_OnBatchSkipFileDelegate != null)
            {
                m_OnBatchSkipFileDelegate(OldFileName, NewFileName, Index, ref SkipChange);
            }
        }

        public void OnElapsedTime(float ElapsedTime)
        {
            if (m_OnElapsedTimeDelegate != null)
            {
                m_OnElapsedTimeDelegate(ElapsedTime);
            }
        }
    }
}
