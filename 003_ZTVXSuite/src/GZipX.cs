using System;
using System.Collections;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security;
using System.Runtime.CompilerServices;
using System.Threading;

namespace ZTVXSuite
{
#if GZIPX_VARIANT // a variant of the GZipX types that the provider, sink helper and wrappers do not fit
    /// <summary>
    /// Runtime-created wrapper for the component's class. It carries the same Guid as GZipX_Class,
    /// and its extern members are dispatched by the runtime to the COM object.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("64A4EEE2-EFE8-4CDE-9413-5C3826647B4D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class GZipX : IGZipX, GZipX_Class
    {
        /// <summary>
        /// The body is supplied by the runtime. DispId 1 must match IGZipX.GetRelativePathToFile.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [SecurityCritical]
        [SecuritySafeCritical]
        [DispId(1)]
        public virtual extern string GetRelativePathToFile([In] string bstrFolder, [In] string bstrFile);
    }
#endif
    /// <summary>
    /// ComEventInterface ties the source interface IGZipXEvents to IGZipXEvents_EventProvider, so
    /// subscribing to these events on the COM object goes through that provider.
    /// </summary>
    [EditorBrowsable(EditorBrowsableState.Never)]
    [ComEventInterface(typeof(IGZipXEvents), typeof(IGZipXEvents_EventProvider))]
    [ComVisible(false)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IGZipXEvents_Event
    {
        event IGZipXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;
        event IGZipXEvents_OnProgressEventHandler OnProgress;
        event IGZipXEvents_OnBeginEventHandler OnBegin;
        event IGZipXEvents_OnEndEventHandler OnEnd;
        event IGZipXEvents_OnErrorEventHandler OnError;
        event IGZipXEvents_OnReadEventHandler OnRead;
        event IGZipXEvents_OnFileExistsEventHandler OnFileExists;
        event IGZipXEvents_OnRecurseDirEventHandler OnRecurseDir;
        event IGZipXEvents_OnActivateEventHandler OnActivate;
        event IGZipXEvents_OnDeactivateEventHandler OnDeactivate;
        event IGZipXEvents_OnElapsedTimeEventHandler OnElapsedTime;
        event IGZipXEvents_OnDeleteFileEventHandler OnDeleteFile;
        event IGZipXEvents_OnFileScanStatusEventHandler OnFileScanStatus;
        event IGZipXEvents_OnExcludeFileEventHandler OnExcludeFile;
    }
    /// <summary>
    /// Coclass interface that shares the GZipX Guid. It adds no members beyond IGZipX.
    /// </summary>
    [ComVisible(false)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("64A4EEE2-EFE8-4CDE-9413-5C3826647B4D")]
    public interface GZipX_Class : IGZipX
    {
    }
#if GZIPX_VARIANT // a variant of the GZipX types that the provider, sink helper and wrappers do not fit
    /// <summary>
    /// Dual interface of the component. Its Guid and DispIds are what the component is called by,
    /// so they must stay as they are.
    /// </summary>
    [Guid("1CBE324E-E1AD-426C-87B9-880CA665ABFC")]
    [TypeLibType(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComVisible(true)]
    public partial interface IGZipX
    {
        /// <summary>
        /// Both strings are marshaled as BSTR, and the folder comes before the file.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [DispId(1)]
        [SecurityCritical]
        string GetRelativePathToFile([MarshalAs(UnmanagedType.BStr), In] string bstrFolder, [MarshalAs(UnmanagedType.BStr), In] string bstrFile);
    }
    /// <summary>
    /// Dispatch source interface that the component calls on each advised sink. Calls arrive by
    /// DispId, so changing a DispId stops that event from reaching its handlers.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FRestricted)]
    [Guid("183F4C32-E5A3-45CF-9F8B-8C6D666617AF")]
    [ComImport]
    [ComVisible(false)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IGZipXEvents
    {
        [DispId(1)]
        void OnNonWriteableArchive([MarshalAs(UnmanagedType.BStr), In] string Folder);
        [DispId(2)]
        void OnProgress([In] double Value);
        [DispId(3)]
        void OnBegin([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [DispId(4)]
        void OnEnd([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// Number is passed through as a plain int, with its description as a separate BSTR.
        /// </summary>
        [DispId(5)]
        void OnError([MarshalAs(UnmanagedType.BStr), In] string File, [In] int Number, [MarshalAs(UnmanagedType.BStr), In] string Description);
        [DispId(6)]
        void OnRead([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// The handler must assign Response. The enum's numeric value is what the component
        /// receives.
        /// </summary>
        [DispId(7)]
        void OnFileExists([MarshalAs(UnmanagedType.BStr), In] string FileName, out IGZipXEvents_OnFileExistsEventOverwrite Response);
        [DispId(8)]
        void OnRecurseDir([MarshalAs(UnmanagedType.BStr), In] string Folder);
        [DispId(9)]
        void OnActivate();
        [DispId(10)]
        void OnDeactivate();
        [DispId(11)]
        void OnElapsedTime([MarshalAs(UnmanagedType.BStr), In] string Status);
        [DispId(12)]
        void OnDeleteFile([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// Operation comes in and Response goes back out, both as the numeric values of their
        /// enums.
        /// </summary>
        [DispId(13)]
        void OnFileScanStatus([MarshalAs(UnmanagedType.BStr), In] string Filename, [MarshalAs(UnmanagedType.BStr), In] string ArchiveName, [In] IGZipXEvents_OnFileScanStatusEventOperation Operation, out IGZipXEvents_OnFileScanStatusEventResponse Response);
        /// <summary>
        /// Exclude is passed by reference, so a value set by the handler is returned to the
        /// component.
        /// </summary>
        [DispId(14)]
        void OnExcludeFile([MarshalAs(UnmanagedType.BStr), In] string FileName, ref bool Exclude);
    }
#endif
    internal sealed partial class IGZipXEvents_EventProvider : IGZipXEvents_Event, IDisposable
    {
        private IConnectionPointContainer m_ConnectionPointContainer;
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Stays null until the first handler is added, and is set back to null when the last one
        /// is removed. A null value here is the signal for the next add to run Init again.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Finds the connection point for the event interface on the container passed to the
        /// constructor. Through interop, a failing HRESULT from FindConnectionPoint arrives as an
        /// exception, so a component without that connection point fails the first add, and nothing
        /// is added to the list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point = null;
            Guid riid = new Guid(new byte[] { 50, 0x4c, 0x3f, 0x18, 0xa3, 0xe5, 0xcf, 0x45, 0x9f, 0x8b, 140, 0x6d, 0x66, 0x66, 0x17, 0xaf });
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out point);
            this.m_ConnectionPoint = point;
            // Each Init creates a new list, so after the last handler is removed and the state is
            // cleared, the next subscription starts with an empty list.
            this.m_aEventSinkHelpers = new ArrayList();
        }

        public event IGZipXEvents_OnActivateEventHandler OnActivate
        {
            add
            {
                // Every event accessor locks the same object. Adds and removes for all fourteen
                // events are therefore serialized against each other, and that shared order
                // protects the single list and connection point. Any outside code that locks on
                // this provider waits on the same lock.
                Monitor.Enter(this);
                try
                {
                    // Connecting is deferred to the first subscription of any event, so creating
                    // the provider alone never touches the connection point.
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    // Each handler gets its own sink and its own Advise call, even when several
                    // handlers are for the same event. Adding the same delegate twice gives two
                    // sinks with two cookies, and each needs its own remove.
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    // Advise runs before the delegate is stored and before the sink is listed. If
                    // Advise throws, the list is left unchanged and the finally still releases the
                    // lock.
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    // The cookie from Advise is the only handle Unadvise accepts, so it is kept on
                    // the sink it belongs to.
                    helper.m_dwCookie = cookie;
                    helper.m_OnActivateDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    // A null list means no handler is currently connected, so removing any
                    // handler, including one never added, does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        // The count is read before anything is removed. The break after RemoveAt
                        // stops the loop before it would index past the shortened list.
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            // Only the field for this event is compared, so a sink created for a
                            // different event never matches even when the same delegate instance
                            // was used. Equals matches on target and method, so only the first
                            // matching sink is removed.
                            if ((helper.m_OnActivateDelegate != null) && helper.m_OnActivateDelegate.Equals(value))
                            {
                                // The sink leaves the list before Unadvise is called. If Unadvise
                                // throws, the list already no longer holds it, and the lock is
                                // released by the finally.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The count was read before the removal, so a value of 1 or less
                                // means the sink just removed was the only one left. For example,
                                // with one OnBegin handler and one OnEnd handler, the count is 2
                                // and removing either one keeps the connection point.
                                if (count <= 1)
                                {
                                    // Releases the connection point and clears both fields, which
                                    // returns the provider to its initial state. A later add then
                                    // runs Init and advises again from the start.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnBeginDelegate only.
        /// </summary>
        public event IGZipXEvents_OnBeginEventHandler OnBegin
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnBeginDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnBeginDelegate != null) && helper.m_OnBeginDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnDeactivateDelegate only.
        /// </summary>
        public event IGZipXEvents_OnDeactivateEventHandler OnDeactivate
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnDeactivateDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnDeactivateDelegate != null) && helper.m_OnDeactivateDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnDeleteFileDelegate only.
        /// </summary>
        public event IGZipXEvents_OnDeleteFileEventHandler OnDeleteFile
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnDeleteFileDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnDeleteFileDelegate != null) && helper.m_OnDeleteFileDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnElapsedTimeDelegate only.
        /// </summary>
        public event IGZipXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnElapsedTimeDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnElapsedTimeDelegate != null) && helper.m_OnElapsedTimeDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnEndDelegate only.
        /// </summary>
        public event IGZipXEvents_OnEndEventHandler OnEnd
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnEndDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnEndDelegate != null) && helper.m_OnEndDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnErrorDelegate only.
        /// </summary>
        public event IGZipXEvents_OnErrorEventHandler OnError
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnErrorDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnErrorDelegate != null) && helper.m_OnErrorDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnExcludeFileDelegate only.
        /// </summary>
        public event IGZipXEvents_OnExcludeFileEventHandler OnExcludeFile
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnExcludeFileDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnExcludeFileDelegate != null) && helper.m_OnExcludeFileDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnFileExistsDelegate only.
        /// </summary>
        public event IGZipXEvents_OnFileExistsEventHandler OnFileExists
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnFileExistsDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnFileExistsDelegate != null) && helper.m_OnFileExistsDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnFileScanStatusDelegate only.
        /// </summary>
        public event IGZipXEvents_OnFileScanStatusEventHandler OnFileScanStatus
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnFileScanStatusDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnFileScanStatusDelegate != null) && helper.m_OnFileScanStatusDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnNonWriteableArchiveDelegate
        /// only.
        /// </summary>
        public event IGZipXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnNonWriteableArchiveDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnNonWriteableArchiveDelegate != null) && helper.m_OnNonWriteableArchiveDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnProgressDelegate only.
        /// </summary>
        public event IGZipXEvents_OnProgressEventHandler OnProgress
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnProgressDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnProgressDelegate != null) && helper.m_OnProgressDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnReadDelegate only.
        /// </summary>
        public event IGZipXEvents_OnReadEventHandler OnRead
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnReadDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnReadDelegate != null) && helper.m_OnReadDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same add and remove rules as OnActivate. Matching uses m_OnRecurseDirDelegate only.
        /// </summary>
        public event IGZipXEvents_OnRecurseDirEventHandler OnRecurseDir
        {
            add
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_ConnectionPoint == null)
                    {
                        this.Init();
                    }
                    IGZipXEvents_SinkHelper helper = new IGZipXEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    helper.m_OnRecurseDirDelegate = value;
                    this.m_aEventSinkHelpers.Add(helper);
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
            remove
            {
                Monitor.Enter(this);
                try
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; i < count; i++)
                        {
                            IGZipXEvents_SinkHelper helper = (IGZipXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                            if ((helper.m_OnRecurseDirDelegate != null) && helper.m_OnRecurseDirDelegate.Equals(value))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Runs the same teardown the finalizer runs, then stops the finalizer from running it a
        /// second time.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Only stores the container and does not connect. The cast performs an interface query on
        /// the COM object and throws InvalidCastException if the object is not a connection point
        /// container.
        /// </summary>
        public IGZipXEvents_EventProvider(object TargetObject)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) TargetObject;
        }
    }
#if GZIPX_VARIANT // a variant of the GZipX types that the provider, sink helper and wrappers do not fit
    /// <summary>
    /// Event delegates must keep the same parameters, order and passing modes as the matching
    /// IGZipXEvents method, because each handler receives exactly those arguments.
    /// </summary>
    [ComVisible(false)]
    [Guid("1D0D2B04-995F-4CE6-B6A2-729290E2D970")]
    public delegate void IGZipXEvents_OnActivateEventHandler();
    [Guid("08F648A8-917A-4126-9EB3-8A691E7222EE")]
    public delegate void IGZipXEvents_OnBeginEventHandler([MarshalAs(UnmanagedType.BStr), In] string FileName);
    [Guid("E14A184F-C574-44A0-A111-29AC80F07557")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnDeactivateEventHandler();
    [Guid("FC9DC145-BA74-4AE5-9132-3B152D7A63FB")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnDeleteFileEventHandler([MarshalAs(UnmanagedType.BStr), In] string FileName);
    [Guid("15D735F9-C912-4A09-BB83-35F231BE51F9")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnElapsedTimeEventHandler([MarshalAs(UnmanagedType.BStr), In] string Status);
    [Guid("F0D38ECE-898E-46D4-B7A3-5FFAA9784F44")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnEndEventHandler([MarshalAs(UnmanagedType.BStr), In] string FileName);
    [Guid("3BEF0B11-4B14-4C24-B297-BA9422B55C3F")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnErrorEventHandler([MarshalAs(UnmanagedType.BStr), In] string File, [In] int Number, [MarshalAs(UnmanagedType.BStr), In] string Description);
    /// <summary>
    /// Exclude is declared with ref, so the handler sees the value coming in and can change it.
    /// </summary>
    [ComVisible(false)]
    [Guid("31B03201-6663-4370-B550-741E65803A35")]
    public delegate void IGZipXEvents_OnExcludeFileEventHandler([MarshalAs(UnmanagedType.BStr), In] string FileName, ref bool Exclude);
    /// <summary>
    /// Declared with out, so every handler has to set Response before it returns.
    /// </summary>
    [Guid("1E62E37F-B951-49B6-9630-7DE4AA28605D")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnFileExistsEventHandler([MarshalAs(UnmanagedType.BStr), In] string FileName, out IGZipXEvents_OnFileExistsEventOverwrite Response);
    [ComVisible(false)]
    [Guid("4F88C68C-99C1-4307-94D2-9FE26950C546")]
    public delegate void IGZipXEvents_OnFileScanStatusEventHandler([MarshalAs(UnmanagedType.BStr), In] string FileName, [MarshalAs(UnmanagedType.BStr), In] string ArchiveName, [In] IGZipXEvents_OnFileScanStatusEventOperation Operation, out IGZipXEvents_OnFileScanStatusEventResponse Response);
    [Guid("FD436DC0-1906-44D9-8826-C8E392FA78E6")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnNonWriteableArchiveEventHandler([MarshalAs(UnmanagedType.BStr), In] string Folder);
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnProgressEventHandler([In] double Value);
    [Guid("B27E6B72-FFF3-430B-9832-96AEF6B5E72A")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnReadEventHandler([MarshalAs(UnmanagedType.BStr), In] string FileName);
    [Guid("038E6C6C-27EC-4443-B6C9-10FFF3069D93")]
    [ComVisible(false)]
    public delegate void IGZipXEvents_OnRecurseDirEventHandler([MarshalAs(UnmanagedType.BStr), In] string Folder);
#endif
    /// <summary>
    /// Values cross the COM boundary as numbers. Reordering or renumbering the members changes the
    /// answer the component receives.
    /// </summary>
    [ComVisible(false)]
    public enum IGZipXEvents_OnFileExistsEventOverwrite
    {
        rsOverwrite = 0,
        rsOverwriteAll = 1,
        rsSkip = 2,
        rsSkipAll = 3,
        rsCancel = 4
    }
    /// <summary>
    /// Numeric values are what the component sends, so they must stay as listed.
    /// </summary>
    [Flags, Serializable]
    public enum IGZipXEvents_OnFileScanStatusEventOperation
    {
        rsAdd = 0,
        rsExtract = 1
    }
    /// <summary>
    /// Numeric values are what the component receives, so they must stay as listed.
    /// </summary>
    [Flags, ComVisible(false), Serializable]
    public enum IGZipXEvents_OnFileScanStatusEventResponse
    {
        rsContinue = 0,
        rsStop = 1
    }
}
