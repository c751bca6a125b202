/*
 * Receives extraction-related callbacks through the IZipRunXEvents interface and forwards each one
 * to a matching public delegate field. Each of the thirteen interface methods checks only its own
 * field and, when it is set, calls it with the same arguments, ref parameters included. Whatever
 * code assigns these fields therefore decides what every event does, and an unassigned field turns
 * that event into a silent no-op. The methods share no state beyond their own fields, so they can
 * arrive in any order. The constructor can only be called inside this assembly.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// FHidden keeps the type out of type library browsers, and ClassInterfaceType.None stops a
    /// class interface from being generated, so COM callers reach the object only through
    /// IZipRunXEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IZipRunXEvents_SinkHelper : IZipRunXEvents
    {
        /// <summary>
        /// These fields are public so the owning code can assign or combine handlers directly. A
        /// field holding several handlers calls them in order, and for ref parameters each handler
        /// sees the value the previous one left, so the last assignment is what returns.
        /// </summary>
        public IZipRunXEvents_OnExtractActivateEventHandler m_OnExtractActivateDelegate;
        public IZipRunXEvents_OnExtractDeactivateEventHandler m_OnExtractDeactivateDelegate;
        public IZipRunXEvents_OnExtractBeginEventHandler m_OnExtractBeginDelegate;
        public IZipRunXEvents_OnExtractEndEventHandler m_OnExtractEndDelegate;
        public IZipRunXEvents_OnExtractFileExistsEventHandler m_OnExtractFileExistsDelegate;
        public IZipRunXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IZipRunXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        public IZipRunXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IZipRunXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IZipRunXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IZipRunXEvents_OnExtractProgressEventHandler m_OnExtractProgressDelegate;
        public IZipRunXEvents_OnRemoveTempfileEventHandler m_OnRemoveTempfileDelegate;
        public IZipRunXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public int m_dwCookie;

        public void OnExtractActivate()
        {
            // The null check is the whole default behaviour: with no handler the method returns at
            // once, and nothing is raised back to the caller.
            if (this.m_OnExtractActivateDelegate != null)
            {
                this.m_OnExtractActivateDelegate();
                return;
            }
        }

        public void OnExtractDeactivate()
        {
            if (this.m_OnExtractDeactivateDelegate != null)
            {
                this.m_OnExtractDeactivateDelegate();
                return;
            }
        }

        /// <summary>
        /// Extract is passed by ref, so a handler's assignment to it is what the native component reads
        /// back after this call returns.
        /// </summary>
        public void OnExtractBegin(string FileName, int Count, ref bool Extract)
        {
            if (this.m_OnExtractBeginDelegate != null)
            {
                this.m_OnExtractBeginDelegate(FileName, Count, ref Extract);
                return;
            }
        }

        /// <summary>
        /// CRC_PASS and FileName are passed in only, so a handler can report the result but cannot
        /// change anything the caller sees.
        /// </summary>
        public void OnExtractEnd(string FileName, bool CRC_PASS)
        {
            if (this.m_OnExtractEndDelegate != null)
            {
                this.m_OnExtractEndDelegate(FileName, CRC_PASS);
                return;
            }
        }

        /// <summary>
        /// With no handler attached, NewFileName and OverwriteMode go back to the native component exactly as it passed
        /// them in, so its own defaults apply. The same holds for every ref parameter in this
        /// class.
        /// </summary>
        public void OnExtractFileExists(string FileName, ref string NewFileName, ref ztvOverwriteMode OverwriteMode)
        {
            if (this.m_OnExtractFileExistsDelegate != null)
            {
                this.m_OnExtractFileExistsDelegate(FileName, ref NewFileName, ref OverwriteMode);
                return;
            }
        }

        /// <summary>
        /// VolumeName and Cancel are ref and are returned to the caller after the handler runs. VolumeID and fExists are
        /// passed in only.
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
        /// Password and TryAgain are ref. A handler that sets them hands its values back to the native component.
        /// Without a handler they stay as received.
        /// </summary>
        public void OnGetPassword(string FileName, ref string Password, ref bool TryAgain)
        {
            if (this.m_OnGetPasswordDelegate != null)
            {
                this.m_OnGetPasswordDelegate(FileName, ref Password, ref TryAgain);
                return;
            }
        }

        public void OnActivate()
        {
            if (this.m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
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
        /// The four values go to the handler unchanged and no exception is thrown here, so an error
        /// reaches managed code only if m_OnErrorDelegate is assigned.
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
        /// Both progress values are handed over exactly as received as shorts, with no scaling or
        /// clamping, so any range they have comes from the caller.
        /// </summary>
        public void OnExtractProgress(short ProgressByFile, short ProgressByArchive)
        {
            if (this.m_OnExtractProgressDelegate != null)
            {
                this.m_OnExtractProgressDelegate(ProgressByFile, ProgressByArchive);
                return;
            }
        }

        /// <summary>
        /// Only the file name is forwarded, and the handler cannot send anything back.
        /// </summary>
        public void OnRemoveTempfile(string FileName)
        {
            if (this.m_OnRemoveTempfileDelegate != null)
            {
                this.m_OnRemoveTempfileDelegate(FileName);
                return;
            }
        }

        /// <summary>
        /// The elapsed time arrives as a float and is passed on unchanged, so any units are the
        /// caller's.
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
        /// Being internal, only code in this assembly can create a sink, which is then expected to
        /// fill in the delegate fields it needs.
        /// </summary>
        internal IZipRunXEvents_SinkHelper()
        {
            // These assignments match the runtime defaults for int and delegate fields, so every
            // event starts out as a no-op until a handler is set.
            this.m_dwCookie = 0;
            this.m_OnExtractActivateDelegate = null;
            this.m_OnExtractDeactivateDelegate = null;
            this.m_OnExtractBeginDelegate = null;
            this.m_OnExtractEndDelegate = null;
            this.m_OnExtractFileExistsDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnExtractProgressDelegate = null;
            this.m_OnRemoveTempfileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }
    }
}
