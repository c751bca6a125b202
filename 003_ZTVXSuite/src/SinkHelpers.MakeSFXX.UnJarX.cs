/*
 * Routes event callbacks from the MakeSFXX and UnJarX event interfaces to public delegate fields
 * that other code assigns. Each class implements one event interface, and each interface method
 * checks its matching delegate field and, when one is set, calls it with the same arguments. Ref
 * parameters pass straight through, so a handler's changes reach whoever raised the event. When a
 * field is null the call does nothing and ref values come back exactly as they went in. Apart from
 * the delegates, each class holds only an int cookie that starts at zero and is not read here.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None keeps COM interop from generating a class interface, so COM sees the
    /// object only through the event interface it implements; FHidden hides the type in type
    /// library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IMakeSFXXEvents_SinkHelper : IMakeSFXXEvents
    {
        /// <summary>
        /// Public so code outside the class can assign or combine handlers; while a field stays
        /// null its callback is a no-op.
        /// </summary>
        public IMakeSFXXEvents_OnErrorEventHandler m_OnErrorDelegate;

        public IMakeSFXXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;

        public IMakeSFXXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

        /// <summary>
        /// Set to zero by the constructor; nothing in this class reads or changes it afterwards.
        /// </summary>
        public int m_dwCookie;

        public void OnError(string fileName, string extendedInfo, string volumeName, int errorCode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(fileName, extendedInfo, volumeName, errorCode);
            }
        }

        /// <summary>
        /// A handler may replace overwriteMode and the new value returns to the caller; with no
        /// handler the caller's own value comes back unchanged. Unlike the UnJarX version, this
        /// callback offers no new file name and no file size.
        /// </summary>
        public void OnFileExists(string fileName, DateTime fileDate, ref ztvOverwriteMode overwriteMode)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(fileName, fileDate, ref overwriteMode);
            }
        }

        public void OnElapsedTime(float elapsedTime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(elapsedTime);
            }
        }

        internal IMakeSFXXEvents_SinkHelper()
        {
            // Field defaults already give these values; the assignments just make the starting
            // state explicit.
            this.m_dwCookie = 0;
            this.m_OnErrorDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class IUnJarXEvents_SinkHelper : IUnJarXEvents
    {
        public IUnJarXEvents_OnActivateEventHandler m_OnActivateDelegate;

        public IUnJarXEvents_OnBeginEventHandler m_OnBeginDelegate;

        public IUnJarXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;

        public IUnJarXEvents_OnEndEventHandler m_OnEndDelegate;

        public IUnJarXEvents_OnErrorEventHandler m_OnErrorDelegate;

        public IUnJarXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;

        public IUnJarXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;

        public IUnJarXEvents_OnGetZipFirstDiskEventHandler m_OnGetZipFirstDiskDelegate;

        public IUnJarXEvents_OnGetZipNextDiskEventHandler m_OnGetZipNextDiskDelegate;

        public IUnJarXEvents_OnGetZipLastDiskEventHandler m_OnGetZipLastDiskDelegate;

        public IUnJarXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;

        public IUnJarXEvents_OnProgressEventHandler m_OnProgressDelegate;

        public IUnJarXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;

        public IUnJarXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

        public IUnJarXEvents_OnCorruptZipHeaderEventHandler m_OnCorruptZipHeaderDelegate;

        public IUnJarXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

        public int m_dwCookie;

        public void OnActivate()
        {
            if (this.m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
            }
        }

        /// <summary>
        /// cancel is passed by ref so a handler can set it to stop the run; with no handler a
        /// caller's false stays false.
        /// </summary>
        public void OnBegin(string fileName, int count, ref bool cancel)
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(fileName, count, ref cancel);
            }
        }

        public void OnDeactivate()
        {
            if (this.m_OnDeactivateDelegate != null)
            {
                this.m_OnDeactivateDelegate();
            }
        }

        /// <summary>
        /// crcPass is an input only; the handler gets the check result but cannot change it.
        /// </summary>
        public void OnEnd(string fileName, bool crcPass)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(fileName, crcPass);
            }
        }

        public void OnError(string fileName, string extendedInfo, string volumeName, int errorCode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(fileName, extendedInfo, volumeName, errorCode);
            }
        }

        /// <summary>
        /// Both password and tryAgain are ref, so a handler can supply a password and ask for
        /// another attempt; without a handler both keep the caller's values.
        /// </summary>
        public void OnGetPassword(string fileName, ref string password, ref bool tryAgain)
        {
            if (this.m_OnGetPasswordDelegate != null)
            {
                this.m_OnGetPasswordDelegate(fileName, ref password, ref tryAgain);
            }
        }

        /// <summary>
        /// volumeName is ref so a handler can name a different volume; volumeId and exists are
        /// inputs the handler only reads.
        /// </summary>
        public void OnNextVolume(ref string volumeName, int volumeId, bool exists, ref bool cancel)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref volumeName, volumeId, exists, ref cancel);
            }
        }

        public void OnGetZipFirstDisk(ref bool cancel)
        {
            if (this.m_OnGetZipFirstDiskDelegate != null)
            {
                this.m_OnGetZipFirstDiskDelegate(ref cancel);
            }
        }

        public void OnGetZipNextDisk(string volumeName, ref bool cancel)
        {
            if (this.m_OnGetZipNextDiskDelegate != null)
            {
                this.m_OnGetZipNextDiskDelegate(volumeName, ref cancel);
            }
        }

        public void OnGetZipLastDisk(ref bool cancel)
        {
            if (this.m_OnGetZipLastDiskDelegate != null)
            {
                this.m_OnGetZipLastDiskDelegate(ref cancel);
            }
        }

        /// <summary>
        /// newFileName and overwriteMode are ref outputs a handler may set, while fileSize and
        /// fileDate are read-only facts about the file.
        /// </summary>
        public void OnFileExists(string fileName, ref string newFileName, int fileSize, DateTime fileDate, ref ztvOverwriteMode overwriteMode)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(fileName, ref newFileName, fileSize, fileDate, ref overwriteMode);
            }
        }

        /// <summary>
        /// Both progress values are shorts passed on as received; this class neither scales nor
        /// checks their range.
        /// </summary>
        public void OnProgress(short byFile, short byArchive)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(byFile, byArchive);
            }
        }

        public void OnRenameFile(string fileName, ref string newFileName)
        {
            if (this.m_OnRenameFileDelegate != null)
            {
                this.m_OnRenameFileDelegate(fileName, ref newFileName);
            }
        }

        public void OnElapsedTime(float elapsedTime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(elapsedTime);
            }
        }

        /// <summary>
        /// extract is ref: the handler decides whether to go on despite the corrupt header, and
        /// with no handler the caller's value stands.
        /// </summary>
        public void OnCorruptZipHeader(short headerType, ref bool extract)
        {
            if (this.m_OnCorruptZipHeaderDelegate != null)
            {
                this.m_OnCorruptZipHeaderDelegate(headerType, ref extract);
            }
        }

        public void OnExcludeFile(string fileName)
        {
            if (this.m_OnExcludeFileDelegate != null)
            {
                this.m_OnExcludeFileDelegate(fileName);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink; all sixteen delegates start
        /// null, making every callback a no-op until assigned.
        /// </summary>
        internal IUnJarXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnGetZipFirstDiskDelegate = null;
            this.m_OnGetZipNextDiskDelegate = null;
            this.m_OnGetZipLastDiskDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnCorruptZipHeaderDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }
    }
}
