/*
 * Bridges COM events raised by the FileScanX and ZipX components to .NET delegates. Each
 * SinkHelper implements a COM event interface, and when the component calls one of its methods it
 * passes the arguments to a delegate field if one is set, and otherwise ignores the call. The
 * FileScanX event provider turns each .NET event subscription into its own COM connection. On the
 * first add it looks up the connection point from the container given to its constructor. Every
 * add then creates a fresh sink, advises it, records the returned cookie and stores the handler in
 * the one matching delegate field; removing a handler unadvises its sink, and removing the last
 * one releases the connection point so the next add starts over.
 */
using System;
using System.Threading;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Reflection;
namespace ZTVXSuite
{

    /// <summary>
    /// Exposed to COM with no generated class interface, so the component reaches it only through
    /// IFileScanXEvents, and FHidden keeps it out of type-library browsing. The event provider
    /// creates one instance per subscription and sets exactly one delegate on it, so every other
    /// method on that instance does nothing.
    /// </summary>
    [TypeLibType((System.Int16)((System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)))]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IFileScanXEvents_SinkHelper : IFileScanXEvents
    {

        
        /// <summary>
        /// Called by the component through the connection point. The null check means a sink
        /// advised for a different event, or one whose delegate has not been stored yet, drops the
        /// call.
        /// </summary>
        public void OnRootDirChange (string Dir)
        {
            if (m_OnRootDirChangeDelegate != null)
                m_OnRootDirChangeDelegate(Dir);
        }
        
        /// <summary>
        /// Assigned by the provider's OnRootDirChange add accessor and compared with Equals in its
        /// remove accessor. It is public so the provider can set and read it directly.
        /// </summary>
        public IFileScanXEvents_OnRootDirChangeEventHandler m_OnRootDirChangeDelegate;
        
        public void OnRecurseDir (string Directory)
        {
            if (m_OnRecurseDirDelegate != null)
                m_OnRecurseDirDelegate(Directory);
        }
        
        public IFileScanXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        
        /// <summary>
        /// The arguments pass through unchanged. FilesSize arrives as a string rather than a number
        /// and is forwarded as one.
        /// </summary>
        public void OnScanFile (string FileName, int FilesCount, string FilesSize)
        {
            if (m_OnScanFileDelegate != null)
                m_OnScanFileDelegate(FileName, FilesCount, FilesSize);
        }
        
        public IFileScanXEvents_OnScanFileEventHandler m_OnScanFileDelegate;
        
        public void OnFinished (int FilesCount, string FilesSize)
        {
            if (m_OnFinishedDelegate != null)
                m_OnFinishedDelegate(FilesCount, FilesSize);
        }
        
        public IFileScanXEvents_OnFinishedEventHandler m_OnFinishedDelegate;
        
        public void OnListFoundFiles (string FileName, string Attr, string Size, System.DateTime DateTime, string FullPath)
        {
            if (m_OnListFoundFilesDelegate != null)
                m_OnListFoundFilesDelegate(FileName, Attr, Size, DateTime, FullPath);
        }
        
        public IFileScanXEvents_OnListFoundFilesEventHandler m_OnListFoundFilesDelegate;
        
        /// <summary>
        /// This event and OnListEnd carry no arguments, so a handler learns only that the component
        /// raised them.
        /// </summary>
        public void OnListBegin ()
        {
            if (m_OnListBeginDelegate != null)
                m_OnListBeginDelegate();
        }
        
        public IFileScanXEvents_OnListBeginEventHandler m_OnListBeginDelegate;
        
        public void OnListEnd ()
        {
            if (m_OnListEndDelegate != null)
                m_OnListEndDelegate();
        }
        
        public IFileScanXEvents_OnListEndEventHandler m_OnListEndDelegate;
        
        /// <summary>
        /// Holds the connection cookie returned by IConnectionPoint.Advise. The provider stores it
        /// right after advising and hands it back to Unadvise when the matching handler is removed,
        /// so it must stay as stored while the sink is connected.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Internal, so sinks are created from inside this assembly, as the event provider does.
        /// Each sink starts with cookie 0 and no delegates until the provider fills in the cookie
        /// and one delegate after advising.
        /// </summary>
        internal IFileScanXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnRootDirChangeDelegate = null;
            m_OnRecurseDirDelegate = null;
            m_OnScanFileDelegate = null;
            m_OnFinishedDelegate = null;
            m_OnListFoundFilesDelegate = null;
            m_OnListBeginDelegate = null;
            m_OnListEndDelegate = null;
        }
    }
    
    internal sealed partial class IFileScanXEvents_EventProvider : ZTVXSuite.IFileScanXEvents_Event, System.IDisposable
    {
        
        /// <summary>
        /// Source of the connection point, set once by the constructor. Init queries it each time
        /// the provider has no live connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Sinks currently advised on m_ConnectionPoint, in the order they were added. It is null
        /// before the first add and again after the last handler is removed. The remove accessors
        /// check for null, so a remove with no subscriptions does nothing.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Live connection point for the event interface. Null means there are no subscriptions:
        /// every add accessor calls Init when it finds null, and the remove path releases and
        /// clears it once its last sink is unadvised.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Resolves the connection point and starts a new, empty sink list. Callers invoke it under
        /// the provider lock and only when m_ConnectionPoint is null. Because it always replaces
        /// the list, that null check is what keeps registered sinks from being dropped from
        /// tracking.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // Interface ID of the event interface, built from its 16 raw bytes. The Guid(byte[])
            // constructor requires exactly 16 bytes.
            System.Guid tmpGuid = new System.Guid(new byte[] {
                        254, 
                        35, 
                        101, 
                        173, 
                        132, 
                        88, 
                        66, 
                        72, 
                        141, 
                        211, 
                        2, 
                        14, 
                        253, 
                        49, 
                        148, 
                        95});
            // Asks the container for the connection point of that interface. The ref parameter is
            // imposed by the ComTypes signature.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out pCP);
            m_ConnectionPoint = pCP;
            // The list is created after the lookup, so an exception from FindConnectionPoint
            // leaves both fields null and the next add tries Init again.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each add creates its own sink and COM connection, even when the same handler is added
        /// twice, and each matching remove undoes one of them. The other six events follow the same
        /// pattern and differ only in which delegate field they set and compare.
        /// </summary>
        public event IFileScanXEvents_OnRootDirChangeEventHandler OnRootDirChange
        {
            add
            {
                // Locks on the provider instance itself. Add and remove for all seven events
                // therefore run one at a time, and they also wait on any other code that locks
                // this object.
                System.Threading.Monitor.Enter(this);
                try
                {
                    // Lazy setup: the connection point is looked up on the first add, and again
                    // after the last remove has released it.
                    if ((m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IFileScanXEvents_SinkHelper();
                    int cookie = 0;
                    // Advise runs before the delegate is stored, so a callback arriving in between
                    // finds a null delegate and is dropped. If Advise throws, the sink is never
                    // added to the list and no cookie is kept.
                    m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    // Only this one delegate is set, which is why this sink forwards just this
                    // event.
                    eventSinkHelper.m_OnRootDirChangeDelegate = value;
                    // Added only after Advise returned, so every sink in the list holds the cookie
                    // Advise gave it.
                    m_aEventSinkHelpers.Add(eventSinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            // Finds the first sink whose OnRootDirChange delegate equals value, then removes it
            // from the list and unadvises it. Sinks serving other events are skipped because their
            // delegate for this event is null. A value that matches nothing leaves every field
            // unchanged.
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_aEventSinkHelpers != null))
                    {
                        // The count is taken before any removal. The loop breaks right after
                        // removing, so this stale bound never indexes past the shortened list.
                        int cnt = m_aEventSinkHelpers.Count;
                        for (int index = 0; (index < cnt); index = (index + 1))
                        {
                            ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = ((ZTVXSuite.IFileScanXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            // Delegate equality compares target and method, so a new delegate
                            // built from the same method on the same object still matches the one
                            // that was added.
                            if (((eventSinkHelper.m_OnRootDirChangeDelegate != null) 
                                        && eventSinkHelper.m_OnRootDirChangeDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Ends this sink's connection using the cookie saved at add time.
                                m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                // cnt is the count before RemoveAt, so a value of 1 means the list
                                // is now empty. Example: with two handlers added, removing one
                                // sees cnt 2 and the connection point stays. Removing the second
                                // sees cnt 1, which releases the connection point and nulls both
                                // fields, so the next add calls Init.
                                if ((cnt == 1))
                                {
                                    // Releases the runtime wrapper's reference to the COM
                                    // connection point, since no sink uses it any more.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Stops at the first match, so each remove undoes exactly one add
                                // even when the same handler was added several times.
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same add/remove pattern as OnRootDirChange, keyed on each sink's m_OnRecurseDirDelegate
        /// field.
        /// </summary>
        public event IFileScanXEvents_OnRecurseDirEventHandler OnRecurseDir
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IFileScanXEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_OnRecurseDirDelegate = value;
                    m_aEventSinkHelpers.Add(eventSinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_aEventSinkHelpers != null))
                    {
                        int cnt = m_aEventSinkHelpers.Count;
                        for (int index = 0; (index < cnt); index = (index + 1))
                        {
                            ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = ((ZTVXSuite.IFileScanXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((eventSinkHelper.m_OnRecurseDirDelegate != null) 
                                        && eventSinkHelper.m_OnRecurseDirDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if ((cnt == 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same pattern, keyed on m_OnScanFileDelegate. A handler added here receives the file
        /// name, the running count and the size string.
        /// </summary>
        public event IFileScanXEvents_OnScanFileEventHandler OnScanFile
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IFileScanXEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_OnScanFileDelegate = value;
                    m_aEventSinkHelpers.Add(eventSinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_aEventSinkHelpers != null))
                    {
                        int cnt = m_aEventSinkHelpers.Count;
                        for (int index = 0; (index < cnt); index = (index + 1))
                        {
                            ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = ((ZTVXSuite.IFileScanXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((eventSinkHelper.m_OnScanFileDelegate != null) 
                                        && eventSinkHelper.m_OnScanFileDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if ((cnt == 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same pattern, keyed on m_OnFinishedDelegate. The last-handler check at removal applies
        /// across all seven events, because they share one sink list and one connection point.
        /// </summary>
        public event IFileScanXEvents_OnFinishedEventHandler OnFinished
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IFileScanXEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_OnFinishedDelegate = value;
                    m_aEventSinkHelpers.Add(eventSinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_aEventSinkHelpers != null))
                    {
                        int cnt = m_aEventSinkHelpers.Count;
                        for (int index = 0; (index < cnt); index = (index + 1))
                        {
                            ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = ((ZTVXSuite.IFileScanXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((eventSinkHelper.m_OnFinishedDelegate != null) 
                                        && eventSinkHelper.m_OnFinishedDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if ((cnt == 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same pattern, keyed on m_OnListFoundFilesDelegate, whose handler takes five arguments.
        /// </summary>
        public event IFileScanXEvents_OnListFoundFilesEventHandler OnListFoundFiles
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IFileScanXEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_OnListFoundFilesDelegate = value;
                    m_aEventSinkHelpers.Add(eventSinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_aEventSinkHelpers != null))
                    {
                        int cnt = m_aEventSinkHelpers.Count;
                        for (int index = 0; (index < cnt); index = (index + 1))
                        {
                            ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = ((ZTVXSuite.IFileScanXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((eventSinkHelper.m_OnListFoundFilesDelegate != null) 
                                        && eventSinkHelper.m_OnListFoundFilesDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if ((cnt == 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same pattern, keyed on m_OnListBeginDelegate.
        /// </summary>
        public event IFileScanXEvents_OnListBeginEventHandler OnListBegin
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IFileScanXEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_OnListBeginDelegate = value;
                    m_aEventSinkHelpers.Add(eventSinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_aEventSinkHelpers != null))
                    {
                        int cnt = m_aEventSinkHelpers.Count;
                        for (int index = 0; (index < cnt); index = (index + 1))
                        {
                            ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = ((ZTVXSuite.IFileScanXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((eventSinkHelper.m_OnListBeginDelegate != null) 
                                        && eventSinkHelper.m_OnListBeginDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if ((cnt == 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same pattern, keyed on m_OnListEndDelegate.
        /// </summary>
        public event IFileScanXEvents_OnListEndEventHandler OnListEnd
        {
            add
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_ConnectionPoint == null))
                    {
                        this.Init();
                    }
                    ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = new ZTVXSuite.IFileScanXEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_OnListEndDelegate = value;
                    m_aEventSinkHelpers.Add(eventSinkHelper);
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
            remove
            {
                System.Threading.Monitor.Enter(this);
                try
                {
                    if ((m_aEventSinkHelpers != null))
                    {
                        int cnt = m_aEventSinkHelpers.Count;
                        for (int index = 0; (index < cnt); index = (index + 1))
                        {
                            ZTVXSuite.IFileScanXEvents_SinkHelper eventSinkHelper = ((ZTVXSuite.IFileScanXEvents_SinkHelper)(m_aEventSinkHelpers[index]));
                            if (((eventSinkHelper.m_OnListEndDelegate != null) 
                                        && eventSinkHelper.m_OnListEndDelegate.Equals(value)))
                            {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if ((cnt == 1))
                                {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Takes the component as a plain object and casts it. An object that does not implement
        /// IConnectionPointContainer makes this cast throw InvalidCastException here, before any
        /// event is added. No connection point is looked up until the first add.
        /// </summary>
        public IFileScanXEvents_EventProvider(object pointContainer)
        {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(pointContainer));
        }
        
        /// <summary>
        /// Runs the finalizer logic now and then tells the GC to skip finalization, so that logic
        /// does not run a second time when the object is collected.
        /// </summary>
        public void Dispose()
        {
            // Finalize is protected, so it is reached through reflection with NonPublic | Instance
            // and invoked on this instance with no arguments.
            this.GetType().GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Does the same job as IFileScanXEvents_SinkHelper for the IZipXEvents interface. Each method
    /// forwards to its delegate field when one is set, and otherwise returns without touching any
    /// ref argument.
    /// </summary>
    [TypeLibType((System.Int16)((System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)))]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IZipXEvents_SinkHelper : IZipXEvents
    {

        
        /// <summary>
        /// Progress arrives as two 16-bit halves that are passed through separately; combining them
        /// is left to the handler.
        /// </summary>
        public void OnTmpFileProgress (short BytesWrittenLo, short BytesWrittenHi)
        {
            if (m_OnTmpFileProgressDelegate != null)
                m_OnTmpFileProgressDelegate(BytesWrittenLo, BytesWrittenHi);
        }
        
        public IZipXEvents_OnTmpFileProgressEventHandler m_OnTmpFileProgressDelegate;
        
        /// <summary>
        /// DoOperation is passed by ref, so a handler's assignment flows back to the component.
        /// With no handler, the component gets back the value it sent.
        /// </summary>
        public void OnTmpFileMoveBegin (string Source, string Dest, ref bool DoOperation)
        {
            if (m_OnTmpFileMoveBeginDelegate != null)
                m_OnTmpFileMoveBeginDelegate(Source, Dest, ref DoOperation);
        }
        
        public IZipXEvents_OnTmpFileMoveBeginEventHandler m_OnTmpFileMoveBeginDelegate;
        
        public void OnTmpFileMoveEnd ()
        {
            if (m_OnTmpFileMoveEndDelegate != null)
                m_OnTmpFileMoveEndDelegate();
        }
        
        public IZipXEvents_OnTmpFileMoveEndEventHandler m_OnTmpFileMoveEndDelegate;
        
        /// <summary>
        /// Uses the same ref convention as OnTmpFileMoveBegin: the handler may change DoOperation,
        /// and the component sees the result once this returns. Action is forwarded as a raw int.
        /// </summary>
        public void OnBegin (string ArchiveName, int Action, ref bool DoOperation)
        {
            if (m_OnBeginDelegate != null)
                m_OnBeginDelegate(ArchiveName, Action, ref DoOperation);
        }
        
        public IZipXEvents_OnBeginEventHandler m_OnBeginDelegate;
        
        public void OnDeleteFile (string Src, int nTotalFiles, int nCurrentFile)
        {
            if (m_OnDeleteFileDelegate != null)
                m_OnDeleteFileDelegate(Src, nTotalFiles, nCurrentFile);
        }
        
        public IZipXEvents_OnDeleteFileEventHandler m_OnDeleteFileDelegate;
        
        /// <summary>
        /// With no handler set, Retry goes back exactly as the component passed it. The same holds
        /// for OnDiskInDrvErr.
        /// </summary>
        public void OnDiskWriteProtectErr (ref bool Retry)
        {
            if (m_OnDiskWriteProtectErrDelegate != null)
                m_OnDiskWriteProtectErrDelegate(ref Retry);
        }
        
        public IZipXEvents_OnDiskWriteProtectErrEventHandler m_OnDiskWriteProtectErrDelegate;
        
        public void OnDiskInDrvErr (ref bool Retry)
        {
            if (m_OnDiskInDrvErrDelegate != null)
                m_OnDiskInDrvErrDelegate(ref Retry);
        }
        
        public IZipXEvents_OnDiskInDrvErrEventHandler m_OnDiskInDrvErrDelegate;
        
        /// <summary>
        /// Confirm is a ztvOverwriteMode passed by ref, so a handler chooses the mode by assigning
        /// it. Without a handler, the incoming value goes back unchanged.
        /// </summary>
        public void OnDiskSpanFileExists (string Name, System.DateTime Date, ref ZTVXSuite.ztvOverwriteMode Confirm)
        {
            if (m_OnDiskSpanFileExistsDelegate != null)
                m_OnDiskSpanFileExistsDelegate(Name, Date, ref Confirm);
        }
        
        public IZipXEvents_OnDiskSpanFileExistsEventHandler m_OnDiskSpanFileExistsDelegate;
        
        public void OnEnd (string Name, bool Success)
        {
            if (m_OnEndDelegate != null)
                m_OnEndDelegate(Name, Success);
        }
        
        public IZipXEvents_OnEndEventHandler m_OnEndDelegate;
        
        /// <summary>
        /// Forwards all four values as received, including the integer error code; the sink does
        /// not interpret them or throw.
        /// </summary>
        public void OnError (string Method, string Name, string Description, int ErrCode)
        {
            if (m_OnErrorDelegate != null)
                m_OnErrorDelegate(Method, Name, Description, ErrCode);
        }
        
        public IZipXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public void OnRecurseDir (string NewCurDir)
        {
            if (m_OnRecurseDirDelegate != null)
                m_OnRecurseDirDelegate(NewCurDir);
        }
        
        public IZipXEvents_OnRecurseDirEventHandler m_OnRecurseDirDelegate;
        
        /// <summary>
        /// Done is passed by ref, so whatever the handler assigns is what the component reads back.
        /// </summary>
        public void OnInsertDisk (string DiskPath, ref bool Done)
        {
            if (m_OnInsertDiskDelegate != null)
                m_OnInsertDiskDelegate(DiskPath, ref Done);
        }
        
        public IZipXEvents_OnInsertDiskEventHandler m_OnInsertDiskDelegate;
        
        public void OnNonWriteableArchive (string ArchiveName, ref bool DoOperation)
        {
            if (m_OnNonWriteableArchiveDelegate != null)
                m_OnNonWriteableArchiveDelegate(ArchiveName, ref DoOperation);
        }
        
        public IZipXEvents_OnNonWriteableArchiveEventHandler m_OnNonWriteableArchiveDelegate;
        
        public void OnProgress (short BytesWrittenLo, short BytesWrittenHi)
        {
            if (m_OnProgressDelegate != null)
                m_OnProgressDelegate(BytesWrittenLo, BytesWrittenHi);
        }
        
        public IZipXEvents_OnProgressEventHandler m_OnProgressDelegate;
        
        public void OnRead (int ItemNum, int NumItems)
        {
            if (m_OnReadDelegate != null)
                m_OnReadDelegate(ItemNum, NumItems);
        }
        
        public IZipXEvents_OnReadEventHandler m_OnReadDelegate;
        
        /// <summary>
        /// NewName and RenameFile are both ref, so a handler can supply a replacement name and also
        /// state whether to rename, and both values return to the component.
        /// </summary>
        public void OnRenameDupeFile (string OldName, ref string NewName, ref bool RenameFile)
        {
            if (m_OnRenameDupeFileDelegate != null)
                m_OnRenameDupeFileDelegate(OldName, ref NewName, ref RenameFile);
        }
        
        public IZipXEvents_OnRenameDupeFileEventHandler m_OnRenameDupeFileDelegate;
        
        public void OnActivate ()
        {
            if (m_OnActivateDelegate != null)
                m_OnActivateDelegate();
        }
        
        public IZipXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public void OnDeactivate ()
        {
            if (m_OnDeactivateDelegate != null)
                m_OnDeactivateDelegate();
        }
        
        public IZipXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public void OnElapsedTime (float Time)
        {
            if (m_OnElapsedTimeDelegate != null)
                m_OnElapsedTimeDelegate(Time);
        }
        
        public IZipXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        /// <summary>
        /// The handler sees the source and destination date, size string and file count side by
        /// side, and answers by setting ReplaceFile by ref.
        /// </summary>
        public void OnReplaceFile (string FileName, string ArchiveName, System.DateTime SourceDate, System.DateTime DestDate, string SourceSize, string DestSize, int SourceFileCount, int DestFileCount, ref bool ReplaceFile)
        {
            if (m_OnReplaceFileDelegate != null)
                m_OnReplaceFileDelegate(FileName, ArchiveName, SourceDate, DestDate, SourceSize, DestSize, SourceFileCount, DestFileCount, ref ReplaceFile);
        }
        
        public IZipXEvents_OnReplaceFileEventHandler m_OnReplaceFileDelegate;
        
        /// <summary>
        /// filesize arrives as an int, while the size arguments of the other events in these
        /// interfaces are strings.
        /// </summary>
        public void OnFileScanStatus (string filepath, int filesize, string szFMod)
        {
            if (m_OnFileScanStatusDelegate != null)
                m_OnFileScanStatusDelegate(filepath, filesize, szFMod);
        }
        
        public IZipXEvents_OnFileScanStatusEventHandler m_OnFileScanStatusDelegate;
        
        /// <summary>
        /// bDone is the only ref argument; the four strings are passed in only.
        /// </summary>
        public void OnClearDisk (string szDiskPath, string szVolName, string szDiskNamePattern, string szDiskNameExt, ref bool bDone)
        {
            if (m_OnClearDiskDelegate != null)
                m_OnClearDiskDelegate(szDiskPath, szVolName, szDiskNamePattern, szDiskNameExt, ref bDone);
        }
        
        public IZipXEvents_OnClearDiskEventHandler m_OnClearDiskDelegate;
        
        public void OnExcludeFile (string Fname)
        {
            if (m_OnExcludeFileDelegate != null)
                m_OnExcludeFileDelegate(Fname);
        }
        
        public IZipXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate;
        
        /// <summary>
        /// Plays the same role as the FileScanX sink's cookie: whoever advises this sink stores the
        /// Advise result here for the later Unadvise.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Starts with cookie 0 and all 23 delegates null, so every event method does nothing until
        /// a delegate is assigned.
        /// </summary>
        internal IZipXEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnTmpFileProgressDelegate = null;
            m_OnTmpFileMoveBeginDelegate = null;
            m_OnTmpFileMoveEndDelegate = null;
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
            m_OnProgressDelegate = null;
            m_OnReadDelegate = null;
            m_OnRenameDupeFileDelegate = null;
            m_OnActivateDelegate = null;
            m_OnDeactivateDelegate = null;
            m_OnElapsedTimeDelegate = null;
            m_OnReplaceFileDelegate = null;
            m_OnFileScanStatusDelegate = null;
            m_OnClearDiskDelegate = null;
            m_OnExcludeFileDelegate = null;
        }
    }
}
