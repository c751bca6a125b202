namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Implements the native component's event interface. With ClassInterfaceType.None, COM callers
    /// reach it only through IUnArjXEvents and no class interface is generated. Every method
    /// follows one rule: with no delegate assigned, the call returns at once and by-reference
    /// arguments go back to the native caller unchanged. Exceptions thrown by handlers are not
    /// caught here.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IUnArjXEvents_SinkHelper : IUnArjXEvents
    {
        /// <summary>
        /// Zero until set from outside; nothing in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;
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
        /// Internal, so only this assembly creates sinks. Every event is ignored until a delegate
        /// field is assigned.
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

        public void OnActivate()
        {
            if (this.m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
                return;
            }
        }

        /// <summary>
        /// c is by reference, so whatever the handler leaves in it is what the native component
        /// reads after the call returns.
        /// </summary>
        public void OnBegin(string a, int b, ref bool c)
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(a, b, ref c);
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

        public void OnEnd(string a, bool b)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(a, b);
                return;
            }
        }

        public void OnError(string a, string b, string c, int d)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(a, b, c, d);
                return;
            }
        }

        /// <summary>
        /// b and e go back to the native caller. With combined delegates, each handler sees the
        /// value the previous one left, and the last write wins.
        /// </summary>
        public void OnFileExists(string a, ref string b, int c, DateTime d, ref ztvOverwriteMode e)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(a, ref b, c, d, ref e);
                return;
            }
        }

        /// <summary>
        /// Both b and c go back by reference; without a handler they stay as the component passed
        /// them.
        /// </summary>
        public void OnGetPassword(string a, ref string b, ref bool c)
        {
            if (this.m_OnGetPasswordDelegate != null)
            {
                this.m_OnGetPasswordDelegate(a, ref b, ref c);
                return;
            }
        }

        public void OnProgress(short a, short b)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// a and d are written back to the component; if no handler is set, both stay as passed in.
        /// </summary>
        public void OnNextVolume(ref string a, int b, bool c, ref bool d)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref a, b, c, ref d);
                return;
            }
        }

        /// <summary>
        /// b returns to the component with the handler's value, or unchanged without a handler.
        /// </summary>
        public void OnRenameFile(string a, ref string b)
        {
            if (this.m_OnRenameFileDelegate != null)
            {
                this.m_OnRenameFileDelegate(a, ref b);
                return;
            }
        }

        public void OnElapsedTime(float a)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(a);
                return;
            }
        }

        public void OnExcludeFile(string a)
        {
            if (this.m_OnExcludeFileDelegate != null)
            {
                this.m_OnExcludeFileDelegate(a);
                return;
            }
        }
    }

    /// <summary>
    /// Same pattern as IUnArjXEvents_SinkHelper: an unassigned delegate drops the event and leaves
    /// by-reference values as the component sent them.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IArchiveSplitterXEvents_SinkHelper : IArchiveSplitterXEvents
    {
        public int m_dwCookie;
        public IArchiveSplitterXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IArchiveSplitterXEvents_OnSplitDeleteVolumeEventHandler m_OnSplitDeleteVolumeDelegate;
        public IArchiveSplitterXEvents_OnEndEventHandler m_OnEndDelegate;
        public IArchiveSplitterXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IArchiveSplitterXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        public IArchiveSplitterXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IArchiveSplitterXEvents_OnSplitNewVolumeEventHandler m_OnSplitNewVolumeDelegate;
        public IArchiveSplitterXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;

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

        public void OnBegin()
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate();
                return;
            }
        }

        /// <summary>
        /// b flows back to the component after the handler runs.
        /// </summary>
        public void OnSplitDeleteVolume(string a, ref bool b)
        {
            if (this.m_OnSplitDeleteVolumeDelegate != null)
            {
                this.m_OnSplitDeleteVolumeDelegate(a, ref b);
                return;
            }
        }

        public void OnEnd(int a)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(a);
                return;
            }
        }

        public void OnError(string a, string b, string c, int d)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(a, b, c, d);
                return;
            }
        }

        /// <summary>
        /// As with OnSplitDeleteVolume, the handler's value of b is what the component reads.
        /// </summary>
        public void OnFileExists(string a, ref bool b)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(a, ref b);
                return;
            }
        }

        public void OnProgress(short a, short b)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(a, b);
                return;
            }
        }

        public void OnSplitNewVolume(int a, string b)
        {
            if (this.m_OnSplitNewVolumeDelegate != null)
            {
                this.m_OnSplitNewVolumeDelegate(a, b);
                return;
            }
        }

        public void OnElapsedTime(float a)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(a);
                return;
            }
        }
    }
}
