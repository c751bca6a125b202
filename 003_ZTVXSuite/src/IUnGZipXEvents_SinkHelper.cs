/*
 * Forwards each callback of the IUnGZipXEvents interface to a matching public delegate field, so a
 * caller subscribes to an event by assigning that field. Each callback method checks only its own
 * field and does nothing when that field is null, so any subset of the twelve events can be wired.
 * The int field is set only by the constructor here and is left for outside code to read or
 * change.
 */
namespace ZTVXSuite
{
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM clients
    /// see this object only through the interfaces it implements; FHidden marks the type as hidden
    /// in the type library.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class IUnGZipXEvents_SinkHelper : IUnGZipXEvents
    {
        /// <summary>
        /// Delegate fields can hold several handlers combined with +=; assigning with = replaces
        /// any handler already there.
        /// </summary>
        public IUnGZipXEvents_OnActivateEventHandler m_OnActivateDelegate;
      
        public IUnGZipXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
      
        public IUnGZipXEvents_OnProgressEventHandler m_OnProgressDelegate;
      
        public IUnGZipXEvents_OnBeginEventHandler m_OnBeginDelegate;
      
        public IUnGZipXEvents_OnChangeArchiveEventHandler m_OnChangeArchiveDelegate;

        public IUnGZipXEvents_OnEndEventHandler m_OnEndDelegate;

        public IUnGZipXEvents_OnErrorEventHandler m_OnErrorDelegate;

        public IUnGZipXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;

        public IUnGZipXEvents_OnNestedTarFileEventHandler m_OnNestedTarFileDelegate;

        public IUnGZipXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;

        public IUnGZipXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

        public IUnGZipXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

        public int m_dwCookie;

        public void OnActivate()
        {
            if (m_OnActivateDelegate != null)
                m_OnActivateDelegate();
        }

        public void OnDeactivate()
        {
            if (m_OnDeactivateDelegate != null)
                m_OnDeactivateDelegate();
        }

        public void OnProgress(short fileProgress, short archiveProgress)
        {
            if (m_OnProgressDelegate != null)
                m_OnProgressDelegate(fileProgress, archiveProgress);
        }

        /// <summary>
        /// With no handler set, skip goes back to the caller exactly as it arrived; with several
        /// handlers combined, each receives the value left by the one before, and the last one's
        /// value is returned.
        /// </summary>
        public void OnBegin(string fileName, int count, ref bool skip)
        {
            if (m_OnBeginDelegate != null)
                m_OnBeginDelegate(fileName, count, ref skip);
        }

        public void OnChangeArchive(string archiveName, int count)
        {
            if (m_OnChangeArchiveDelegate != null)
                m_OnChangeArchiveDelegate(archiveName, count);
        }

        public void OnEnd(string fileName, bool success)
        {
            if (m_OnEndDelegate != null)
                m_OnEndDelegate(fileName, success);
        }

        public void OnError(string fileName, string extendedInfo, string volumeName, int errorCode)
        {
            if (m_OnErrorDelegate != null)
                m_OnErrorDelegate(fileName, extendedInfo, volumeName, errorCode);
        }

        /// <summary>
        /// newFileName and overwriteMode are ref parameters, so a handler answers the existing-file
        /// case by writing to them; with no handler both go back unchanged.
        /// </summary>
        public void OnFileExists(string fileName, ref string newFileName, int fileSize, System.DateTime fileDate, ref ztvOverwriteMode overwriteMode)
        {
            if (m_OnFileExistsDelegate != null)
                m_OnFileExistsDelegate(fileName, ref newFileName, fileSize, fileDate, ref overwriteMode);
        }

        public void OnNestedTarFile(string fileName, ref bool extract)
        {
            if (m_OnNestedTarFileDelegate != null)
                m_OnNestedTarFileDelegate(fileName, ref extract);
        }

        public void OnRenameFile(string fileName, ref string newFileName)
        {
            if (m_OnRenameFileDelegate != null)
                m_OnRenameFileDelegate(fileName, ref newFileName);
        }

        public void OnElapsedTime(float elapsedTime)
        {
            if (m_OnElapsedTimeDelegate != null)
                m_OnElapsedTimeDelegate(elapsedTime);
        }

        public void OnExcludeFile(string fileName)
        {
            if (m_OnExcludeFileDelegate != null)
                m_OnExcludeFileDelegate(fileName);
        }

        /// <summary>
        /// Being internal, the sink can be created only by code in this assembly; it starts with
        /// the int field at zero and no handlers, so every callback is a no-op until a field is
        /// assigned.
        /// </summary>
        internal IUnGZipXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnProgressDelegate = null;
            m_OnBeginDelegate = null;
            m_OnChangeArchiveDelegate = null;
            m_OnEndDelegate = null;
            m_OnErrorDelegate = null;
            m_OnFileExistsDelegate = null;
            m_OnNestedTarFileDelegate = null;
            m_OnRenameFileDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnExcludeFileDelegate = null;
            return;
        }
    }
}
