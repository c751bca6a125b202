/*
 * Two sealed classes receive event calls through the interfaces they implement and pass each one
 * to a matching public delegate field. Each event method checks its field for null, invokes the
 * delegate with the same arguments when one is set, and otherwise returns doing nothing. Code
 * outside these classes fills the fields, so wiring up a handler means assigning the field for
 * that event. By-reference parameters let a handler's changes travel back to whoever raised the
 * event. The two classes share no state, and no method depends on another having been called
 * first.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None keeps COM from generating a class interface, so callers reach the
    /// object only through the interfaces it implements; FHidden marks the type as hidden in type
    /// library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IUnArjXEvents_SinkHelper : IUnArjXEvents
    {
        /// <summary>
        /// Starts at 0, and no method in this class reads or changes it, so any other value is set
        /// by code outside the class.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Each delegate field serves exactly one event method of the same name; leaving a field
        /// null turns that event into a no-op rather than an error.
        /// </summary>
        public IUnArjXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IUnArjXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IUnArjXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IUnArjXEvents_OnEndEventHandler m_OnEndDelegate;
        public IUnArjXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IUnArjXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        public IUnArjXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        public IUnArjXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IUnArjXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IUnArjXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;
        public IUnArjXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public IUnArjXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;

        /// <summary>
        /// Only code in the same assembly can construct a sink; the explicit null and 0 assignments
        /// give the same values the runtime would assign by default.
        /// </summary>
        internal IUnArjXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }

        /// <summary>
        /// Each handler runs synchronously inside this call, so the caller waits until it finishes,
        /// and an exception thrown by the handler leaves this method and reaches the caller.
        /// </summary>
        public void OnActivate()
        {
            if (this.m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
                return;
            }
        }

        /// <summary>
        /// Extract is by reference, so whatever the handler leaves in it is what the native component
        /// reads after the call returns.
        /// </summary>
        public void OnBegin(string FileName, int Count, ref bool Extract)
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
                return;
            }
        }

        public void OnDeactivate()
        {
            if (this.m_OnDeactivateDelegate != null)
            {
                this.m_OnDeactivateDelegate();
                return;
            }
        }

        /// <summary>
        /// CRC_PASS is forwarded as received; nothing here checks it or reacts to a failed value.
        /// </summary>
        public void OnEnd(string FileName, bool CRC_PASS)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(FileName, CRC_PASS);
                return;
            }
        }

        /// <summary>
        /// No handling depends on ECode here; all four values reach the handler unchanged, and
        /// without a handler the error is silently dropped.
        /// </summary>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
                return;
            }
        }

        /// <summary>
        /// NewFileName and OverwriteMode go back to the native caller. With combined delegates, each handler sees the
        /// value the previous one left, and the last write wins.
        /// </summary>
        public void OnFileExists(string FileName, ref string NewFileName, int FSize, DateTime FDate, ref ztvOverwriteMode OverwriteMode)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(FileName, ref NewFileName, FSize, FDate, ref OverwriteMode);
                return;
            }
        }

        /// <summary>
        /// Both Password and TryAgain go back by reference; without a handler they stay as the component passed
        /// them.
        /// </summary>
        public void OnGetPassword(string FileName, ref string Password, ref bool TryAgain)
        {
            if (this.m_OnGetPasswordDelegate != null)
            {
                this.m_OnGetPasswordDelegate(FileName, ref Password, ref TryAgain);
                return;
            }
        }

        /// <summary>
        /// Both progress values arrive as short and are forwarded without range checks or scaling.
        /// </summary>
        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
                return;
            }
        }

        /// <summary>
        /// VolumeName and Cancel are written back to the component; if no handler is set, both stay as passed in.
        /// </summary>
        public void OnNextVolume(ref string VolumeName, int VolumeID, bool fExists, ref bool Cancel)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref VolumeName, VolumeID, fExists, ref Cancel);
                return;
            }
        }

        /// <summary>
        /// NewFileName returns to the component with the handler's value, or unchanged without a handler.
        /// </summary>
        public void OnRenameFile(string FileName, ref string NewFileName)
        {
            if (this.m_OnRenameFileDelegate != null)
            {
                this.m_OnRenameFileDelegate(FileName, ref NewFileName);
                return;
            }
        }

        /// <summary>
        /// The float is forwarded as received; any unit interpretation is left to the handler.
        /// </summary>
        public void OnElapsedTime(float ElapsedTime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
                return;
            }
        }

        /// <summary>
        /// Unlike OnBegin or OnRenameFile, nothing is passed by reference, so a handler can observe
        /// the excluded file but cannot send a value back through this call.
        /// </summary>
        public void OnExcludeFile(string FileName)
        {
            if (this.m_OnExcludeFileDelegate != null)
            {
                this.m_OnExcludeFileDelegate(FileName);
                return;
            }
        }
    }

    /// <summary>
    /// Follows the same dispatch pattern as the UnArjX sink but has its own eight delegate fields,
    /// so handlers assigned on one sink never fire for events raised on the other.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IArchiveSplitterXEvents_SinkHelper : IArchiveSplitterXEvents
    {
        /// <summary>
        /// Like the UnArjX sink's field, it starts at 0 and none of this class's methods touch it
        /// afterwards.
        /// </summary>
        public int m_dwCookie;
        public IArchiveSplitterXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IArchiveSplitterXEvents_OnSplitDeleteVolumeEventHandler m_OnSplitDeleteVolumeDelegate;
        public IArchiveSplitterXEvents_OnEndEventHandler m_OnEndDelegate;
        public IArchiveSplitterXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IArchiveSplitterXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        public IArchiveSplitterXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IArchiveSplitterXEvents_OnSplitNewVolumeEventHandler m_OnSplitNewVolumeDelegate;
        public IArchiveSplitterXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

        /// <summary>
        /// Same default-valued initialisation as the other sink; every event is a no-op until its
        /// field is assigned.
        /// </summary>
        internal IArchiveSplitterXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnBeginDelegate = null;
            this.m_OnSplitDeleteVolumeDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnSplitNewVolumeDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }

        /// <summary>
        /// This OnBegin takes no arguments and has no by-reference output, so unlike the UnArjX
        /// OnBegin it cannot tell the caller to skip anything.
        /// </summary>
        public void OnBegin()
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate();
                return;
            }
        }

        /// <summary>
        /// DeleteToRecycleBin flows back to the component after the handler runs.
        /// </summary>
        public void OnSplitDeleteVolume(string VolumeName, ref bool DeleteToRecycleBin)
        {
            if (this.m_OnSplitDeleteVolumeDelegate != null)
            {
                this.m_OnSplitDeleteVolumeDelegate(VolumeName, ref DeleteToRecycleBin);
                return;
            }
        }

        /// <summary>
        /// VolumesCreated is passed straight through; a handler sees whatever count the caller
        /// supplies, including 0.
        /// </summary>
        public void OnEnd(int VolumesCreated)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(VolumesCreated);
                return;
            }
        }

        /// <summary>
        /// Same signature and behaviour as the UnArjX OnError, but it invokes this sink's own
        /// delegate field.
        /// </summary>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
                return;
            }
        }

        /// <summary>
        /// As with OnSplitDeleteVolume, the handler's value of Overwrite is what the component reads.
        /// </summary>
        public void OnFileExists(string SplitArchiveFile, ref bool Overwrite)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(SplitArchiveFile, ref Overwrite);
                return;
            }
        }

        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
                return;
            }
        }

        /// <summary>
        /// Index and NewVolumeName are passed by value, so a handler changing them has no effect on
        /// the caller, in contrast to OnSplitDeleteVolume and OnFileExists.
        /// </summary>
        public void OnSplitNewVolume(int Index, string NewVolumeName)
        {
            if (this.m_OnSplitNewVolumeDelegate != null)
            {
                this.m_OnSplitNewVolumeDelegate(Index, NewVolumeName);
                return;
            }
        }

        /// <summary>
        /// Forwards the elapsed time unchanged, exactly as the UnArjX sink does; with no handler
        /// the value is discarded.
        /// </summary>
        public void OnElapsedTime(float ElapsedTime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
                return;
            }
        }
    }
}
