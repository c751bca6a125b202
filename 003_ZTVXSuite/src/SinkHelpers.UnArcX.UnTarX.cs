/*
 * Two event sinks adapt the COM event interfaces IUnArcXEvents and IUnTarXEvents to managed
 * delegates. Each sink keeps one public delegate field per event, and each interface method reads
 * its field and forwards the arguments only when a handler is set. Whoever owns a sink fills in
 * those fields and keeps its m_dwCookie; the sink reads neither. By-reference arguments such as
 * Cancel, NewName and Action go to the handler unchanged, so whatever the handler writes reaches
 * the caller.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterface None exposes this object to COM only through IUnArcXEvents, with no generated
    /// class interface, and FHidden marks the type as hidden in the type library.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class IUnArcXEvents_SinkHelper : IUnArcXEvents
    {
        /// <summary>
        /// One slot per event; a null slot means nobody listens, and that event's method then does
        /// nothing.
        /// </summary>
        public IUnArcXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IUnArcXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IUnArcXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IUnArcXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public IUnArcXEvents_OnEndEventHandler m_OnEndDelegate;
        public IUnArcXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IUnArcXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        public IUnArcXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        public IUnArcXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IUnArcXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;

        /// <summary>
        /// Stored for the owner of the sink; the constructor sets it to 0.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly can create a sink; every slot starts null, the
        /// same as the field defaults.
        /// </summary>
        internal IUnArcXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }

        /// <summary>
        /// Takes no arguments and has nothing to return; it only signals the registered handler, if
        /// any.
        /// </summary>
        public void OnActivate()
        {
            if (m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
            }
        }

        public void OnDeactivate()
        {
            if (m_OnDeactivateDelegate != null)
            {
                this.m_OnDeactivateDelegate();
            }
        }

        /// <summary>
        /// Cancel is passed by reference so a handler can set it to true and the caller sees it;
        /// with no handler, Cancel keeps the value it arrived with.
        /// </summary>
        public void OnBegin([MarshalAs(UnmanagedType.BStr)] string FileName, int FileSize, ref bool Cancel)
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(FileName, FileSize, ref Cancel);
            }
        }

        /// <summary>
        /// FileName arrives as a BSTR and is marshaled to a managed string before the handler sees
        /// it.
        /// </summary>
        public void OnEnd([MarshalAs(UnmanagedType.BStr)] string FileName, bool Success)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(FileName, Success);
            }
        }

        /// <summary>
        /// All three strings and the error code go to the handler as received; the sink adds no
        /// handling of its own.
        /// </summary>
        public void OnError([MarshalAs(UnmanagedType.BStr)] string Msg, [MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr)] string SignalBlock, int ErrorCode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(Msg, FileName, SignalBlock, ErrorCode);
            }
        }

        /// <summary>
        /// NewName is marshaled In and Out, so a handler can read the proposed name and replace it,
        /// and it can also set Action; without a handler both stay exactly as the caller sent them.
        /// </summary>
        public void OnFileExists([MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewName, int FileSize, DateTime FileDate, ref ztvOverwriteMode Action)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(FileName, ref NewName, FileSize, FileDate, ref Action);
            }
        }

        /// <summary>
        /// Percentage and Pass are passed on as received, with no range check or scaling.
        /// </summary>
        public void OnProgress(short Percentage, short Pass)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(Percentage, Pass);
            }
        }

        /// <summary>
        /// As in OnFileExists, a handler can assign NewName and the new string is marshaled back;
        /// with no handler the caller's name stays as it was.
        /// </summary>
        public void OnRenameFile([MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewName)
        {
            if (this.m_OnRenameFileDelegate != null)
            {
                this.m_OnRenameFileDelegate(FileName, ref NewName);
            }
        }

        /// <summary>
        /// ETime goes to the handler as a float, unchanged.
        /// </summary>
        public void OnElapsedTime(float ETime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(ETime);
            }
        }

        /// <summary>
        /// Only notifies; there is no by-reference argument, so the handler cannot change anything
        /// for the caller.
        /// </summary>
        public void OnExcludeFile([MarshalAs(UnmanagedType.BStr)] string FileName)
        {
            if (this.m_OnExcludeFileDelegate != null)
            {
                this.m_OnExcludeFileDelegate(FileName);
            }
        }
    }

    /// <summary>
    /// Same pattern as IUnArcXEvents_SinkHelper, but for IUnTarXEvents; its slots use the
    /// IUnTarXEvents delegate types.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class IUnTarXEvents_SinkHelper : IUnTarXEvents
    {
        /// <summary>
        /// A null slot means the matching event is ignored; a registered delegate gets every
        /// argument exactly as delivered.
        /// </summary>
        public IUnTarXEvents_OnActivateEventHandler m_OnActivateDelegate;
        public IUnTarXEvents_OnBeginEventHandler m_OnBeginDelegate;
        public IUnTarXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        public IUnTarXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        public IUnTarXEvents_OnEndEventHandler m_OnEndDelegate;
        public IUnTarXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IUnTarXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        public IUnTarXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        public IUnTarXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IUnTarXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate;

        public int m_dwCookie;

        /// <summary>
        /// Sets m_dwCookie to 0 and leaves all ten slots null, so nothing is forwarded until the
        /// owner assigns delegates.
        /// </summary>
        internal IUnTarXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnBeginDelegate = null;
            this.m_OnEndDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnRenameFileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
            this.m_OnExcludeFileDelegate = null;
        }

        public void OnActivate()
        {
            if (m_OnActivateDelegate != null)
            {
                this.m_OnActivateDelegate();
            }
        }

        public void OnDeactivate()
        {
            if (m_OnDeactivateDelegate != null)
            {
                this.m_OnDeactivateDelegate();
            }
        }

        /// <summary>
        /// Forwards Percentage and Pass without changing them.
        /// </summary>
        public void OnProgress(short Percentage, short Pass)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(Percentage, Pass);
            }
        }

        /// <summary>
        /// A handler can stop the operation by setting Cancel; if no handler is set, Cancel is left
        /// as received.
        /// </summary>
        public void OnBegin([MarshalAs(UnmanagedType.BStr)] string FileName, int FileSize, ref bool Cancel)
        {
            if (this.m_OnBeginDelegate != null)
            {
                this.m_OnBeginDelegate(FileName, FileSize, ref Cancel);
            }
        }

        public void OnEnd([MarshalAs(UnmanagedType.BStr)] string FileName, bool Success)
        {
            if (this.m_OnEndDelegate != null)
            {
                this.m_OnEndDelegate(FileName, Success);
            }
        }

        public void OnError([MarshalAs(UnmanagedType.BStr)] string Msg, [MarshalAs(UnmanagedType.BStr)] string FileName, [MarshalAs(UnmanagedType.BStr)] string SignalBlock, int ErrorCode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(Msg, FileName, SignalBlock, ErrorCode);
            }
        }

        /// <summary>
        /// A handler's assignments to NewName and Action are copied back to the caller through the
        /// ref parameters.
        /// </summary>
        public void OnFileExists([MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewName, int FileSize, DateTime FileDate, ref ztvOverwriteMode Action)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(FileName, ref NewName, FileSize, FileDate, ref Action);
            }
        }

        /// <summary>
        /// The rename handler can change NewName; leaving it as is keeps the proposed name.
        /// </summary>
        public void OnRenameFile([MarshalAs(UnmanagedType.BStr)] string FileName, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string NewName)
        {
            if (this.m_OnRenameFileDelegate != null)
            {
                this.m_OnRenameFileDelegate(FileName, ref NewName);
            }
        }

        public void OnElapsedTime(float ETime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(ETime);
            }
        }

        /// <summary>
        /// Passes only the file name on; the handler has no by-reference argument to write to.
        /// </summary>
        public void OnExcludeFile([MarshalAs(UnmanagedType.BStr)] string FileName)
        {
            if (this.m_OnExcludeFileDelegate != null)
            {
                this.m_OnExcludeFileDelegate(FileName);
            }
        }
    }
}
