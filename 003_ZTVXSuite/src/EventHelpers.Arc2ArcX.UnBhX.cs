/*
 * Bridges COM connection-point events to .NET delegates for two event interfaces.
 * IArc2ArcXEvents_SinkHelper is the object a COM source calls back into: each callback checks its
 * matching delegate field and forwards the arguments, ref parameters included, so a handler's
 * answer goes back to the caller. IUnBhXEvents_EventProvider handles subscribing for the UnBhX
 * interface. Each add lazily fetches the connection point from the wrapped container, builds a
 * fresh sink helper holding that one handler, advises it and keeps its cookie. Each remove finds
 * the first helper with an equal delegate, unadvises it, and releases the connection point once
 * the last helper is gone. All add and remove calls lock on the provider, which owns the helper
 * list and connection point together.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// FHidden keeps the class out of type-library browsing, and ClassInterfaceType.None means no
    /// class interface is exposed, so COM clients reach this sink only through the IArc2ArcXEvents
    /// interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class IArc2ArcXEvents_SinkHelper : IArc2ArcXEvents
    {
        /// <summary>
        /// Each public delegate field is assigned by the subscribing side; a field left null makes
        /// its matching callback a no-op, because every callback below checks for null before
        /// invoking.
        /// </summary>
        public IArc2ArcXEvents_OnErrorEventHandler m_OnErrorDelegate;
        public IArc2ArcXEvents_OnExtractActivateEventHandler m_OnExtractActivateDelegate;
        public IArc2ArcXEvents_OnExtractDeactivateEventHandler m_OnExtractDeactivateDelegate;
        public IArc2ArcXEvents_OnExtractBeginEventHandler m_OnExtractBeginDelegate;
        public IArc2ArcXEvents_OnExtractEndEventHandler m_OnExtractEndDelegate;
        public IArc2ArcXEvents_OnCompressActivateEventHandler m_OnCompressActivateDelegate;
        public IArc2ArcXEvents_OnCompressDeactivateEventHandler m_OnCompressDeactivateDelegate;
        public IArc2ArcXEvents_OnCompressBeginEventHandler m_OnCompressBeginDelegate;
        public IArc2ArcXEvents_OnCompressEndEventHandler m_OnCompressEndDelegate;
        public IArc2ArcXEvents_OnIntegrityActivateEventHandler m_OnIntegrityActivateDelegate;
        public IArc2ArcXEvents_OnIntegrityDeactivateEventHandler m_OnIntegrityDeactivateDelegate;
        public IArc2ArcXEvents_OnIntegrityBeginEventHandler m_OnIntegrityBeginDelegate;
        public IArc2ArcXEvents_OnIntegrityEndEventHandler m_OnIntegrityEndDelegate;
        public IArc2ArcXEvents_OnIntegrityStatusEventHandler m_OnIntegrityStatusDelegate;
        public IArc2ArcXEvents_OnNestedTarFileEventHandler m_OnNestedTarFileDelegate;
        public IArc2ArcXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        public IArc2ArcXEvents_OnProgressEventHandler m_OnProgressDelegate;
        public IArc2ArcXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate;
        public IArc2ArcXEvents_OnNextVolumeEventHandler m_OnNextVolumeDelegate;
        public IArc2ArcXEvents_OnRemoveTempfileEventHandler m_OnRemoveTempfileDelegate;
        public IArc2ArcXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink; Unadvise must receive this
        /// exact value to disconnect it, so it has to be stored once Advise succeeds.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly creates helpers. The assignments repeat the
        /// runtime defaults, so a new helper starts with cookie 0 and every callback doing nothing.
        /// </summary>
        internal IArc2ArcXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnErrorDelegate = null;
            this.m_OnExtractActivateDelegate = null;
            this.m_OnExtractDeactivateDelegate = null;
            this.m_OnExtractBeginDelegate = null;
            this.m_OnExtractEndDelegate = null;
            this.m_OnCompressActivateDelegate = null;
            this.m_OnCompressDeactivateDelegate = null;
            this.m_OnCompressBeginDelegate = null;
            this.m_OnCompressEndDelegate = null;
            this.m_OnIntegrityActivateDelegate = null;
            this.m_OnIntegrityDeactivateDelegate = null;
            this.m_OnIntegrityBeginDelegate = null;
            this.m_OnIntegrityEndDelegate = null;
            this.m_OnIntegrityStatusDelegate = null;
            this.m_OnNestedTarFileDelegate = null;
            this.m_OnFileExistsDelegate = null;
            this.m_OnProgressDelegate = null;
            this.m_OnGetPasswordDelegate = null;
            this.m_OnNextVolumeDelegate = null;
            this.m_OnRemoveTempfileDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }

        /// <summary>
        /// Parameterless notification; with no handler assigned the call returns without effect.
        /// </summary>
        public void OnCompressActivate()
        {
            if (this.m_OnCompressActivateDelegate != null)
            {
                this.m_OnCompressActivateDelegate();
            }
        }

        /// <summary>
        /// bCancel is passed by ref so a handler that sets it to true changes the value the COM
        /// caller sees when this method returns; without a handler it keeps whatever the caller
        /// passed in.
        /// </summary>
        public void OnCompressBegin(string sName, int nType, ref bool bCancel)
        {
            if (this.m_OnCompressBeginDelegate != null)
            {
                this.m_OnCompressBeginDelegate(sName, nType, ref bCancel);
            }
        }

        /// <summary>
        /// Mirrors OnCompressActivate; forwards only when a handler is set.
        /// </summary>
        public void OnCompressDeactivate()
        {
            if (this.m_OnCompressDeactivateDelegate != null)
            {
                this.m_OnCompressDeactivateDelegate();
            }
        }

        /// <summary>
        /// Forwards the item name and bStatus unchanged; nothing flows back to the caller.
        /// </summary>
        public void OnCompressEnd(string sName, bool bStatus)
        {
            if (this.m_OnCompressEndDelegate != null)
            {
                this.m_OnCompressEndDelegate(sName, bStatus);
            }
        }

        /// <summary>
        /// The float time value is passed through as received.
        /// </summary>
        public void OnElapsedTime(float sngTime)
        {
            if (this.m_OnElapsedTimeDelegate != null)
            {
                this.m_OnElapsedTimeDelegate(sngTime);
            }
        }

        /// <summary>
        /// All four error details are forwarded in the order they arrive; with no handler assigned,
        /// the error is silently dropped here.
        /// </summary>
        public void OnError(string sMessage, string sItem, string sPath, int nErrorNumber)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(sMessage, sItem, sPath, nErrorNumber);
            }
        }

        public void OnExtractActivate()
        {
            if (this.m_OnExtractActivateDelegate != null)
            {
                this.m_OnExtractActivateDelegate();
            }
        }

        /// <summary>
        /// Same ref-cancel contract as OnCompressBegin: the handler's write to bCancel is what the
        /// caller reads back.
        /// </summary>
        public void OnExtractBegin(string sName, int nType, ref bool bCancel)
        {
            if (this.m_OnExtractBeginDelegate != null)
            {
                this.m_OnExtractBeginDelegate(sName, nType, ref bCancel);
            }
        }

        public void OnExtractDeactivate()
        {
            if (this.m_OnExtractDeactivateDelegate != null)
            {
                this.m_OnExtractDeactivateDelegate();
            }
        }

        /// <summary>
        /// Forwards name and status; no ref parameters, so the handler cannot influence the caller.
        /// </summary>
        public void OnExtractEnd(string sName, bool bStatus)
        {
            if (this.m_OnExtractEndDelegate != null)
            {
                this.m_OnExtractEndDelegate(sName, bStatus);
            }
        }

        /// <summary>
        /// nOverwrite is a ref enum, letting the handler replace the caller's overwrite choice;
        /// left untouched when no handler is set.
        /// </summary>
        public void OnFileExists(string sFile, ref ztvOverwriteMode nOverwrite)
        {
            if (this.m_OnFileExistsDelegate != null)
            {
                this.m_OnFileExistsDelegate(sFile, ref nOverwrite);
            }
        }

        /// <summary>
        /// Both sPassword and bCancel are ref, so a handler can supply a password, cancel, or both,
        /// and the caller receives those values on return.
        /// </summary>
        public void OnGetPassword(string sName, ref string sPassword, ref bool bCancel)
        {
            if (this.m_OnGetPasswordDelegate != null)
            {
                this.m_OnGetPasswordDelegate(sName, ref sPassword, ref bCancel);
            }
        }

        public void OnIntegrityActivate()
        {
            if (this.m_OnIntegrityActivateDelegate != null)
            {
                this.m_OnIntegrityActivateDelegate();
            }
        }

        /// <summary>
        /// Integrity begin and end carry only a name, forwarded as is.
        /// </summary>
        public void OnIntegrityBegin(string sName)
        {
            if (this.m_OnIntegrityBeginDelegate != null)
            {
                this.m_OnIntegrityBeginDelegate(sName);
            }
        }

        public void OnIntegrityDeactivate()
        {
            if (this.m_OnIntegrityDeactivateDelegate != null)
            {
                this.m_OnIntegrityDeactivateDelegate();
            }
        }

        public void OnIntegrityEnd(string sName)
        {
            if (this.m_OnIntegrityEndDelegate != null)
            {
                this.m_OnIntegrityEndDelegate(sName);
            }
        }

        /// <summary>
        /// Reports a per-item status value to the handler without any way to reply.
        /// </summary>
        public void OnIntegrityStatus(string sName, bool bStatus)
        {
            if (this.m_OnIntegrityStatusDelegate != null)
            {
                this.m_OnIntegrityStatusDelegate(sName, bStatus);
            }
        }

        /// <summary>
        /// bExtract is ref, so the handler's decision replaces the caller's value; with no handler
        /// the caller's own value stands.
        /// </summary>
        public void OnNestedTarFile(string sName, ref bool bExtract)
        {
            if (this.m_OnNestedTarFileDelegate != null)
            {
                this.m_OnNestedTarFileDelegate(sName, ref bExtract);
            }
        }

        /// <summary>
        /// sFile and bCancel are ref: a handler can give a different file path or cancel. nVolume
        /// and bRequired are inputs only.
        /// </summary>
        public void OnNextVolume(ref string sFile, int nVolume, bool bRequired, ref bool bCancel)
        {
            if (this.m_OnNextVolumeDelegate != null)
            {
                this.m_OnNextVolumeDelegate(ref sFile, nVolume, bRequired, ref bCancel);
            }
        }

        /// <summary>
        /// Counts arrive as short, so each lies in the range -32768 to 32767 as passed through.
        /// </summary>
        public void OnProgress(short nFilesDone, short nFilesTotal)
        {
            if (this.m_OnProgressDelegate != null)
            {
                this.m_OnProgressDelegate(nFilesDone, nFilesTotal);
            }
        }

        /// <summary>
        /// Forwards the temp file name; the handler gets no way to reply.
        /// </summary>
        public void OnRemoveTempfile(string sTempfile)
        {
            if (this.m_OnRemoveTempfileDelegate != null)
            {
                this.m_OnRemoveTempfileDelegate(sTempfile);
            }
        }
    }

    internal sealed partial class IUnBhXEvents_EventProvider : IUnBhXEvents_Event, IDisposable
    {
        /// <summary>
        /// The COM object passed to the constructor; used only by Init to look up the connection
        /// point.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per added handler, kept so remove calls can find the matching helper's
        /// cookie. Null before the first add and again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means not connected; add methods test this field to decide whether Init must run
        /// first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Each call creates a separate helper and a separate Advise connection, so adding the same
        /// handler twice yields two helpers and two cookies, and the handler runs once per
        /// connection.
        /// </summary>
        public void add_OnActivate(IUnBhXEvents_OnActivateEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            // Locking on the provider serialises every add and remove, so Init, Advise and list
            // updates cannot interleave between threads.
            lock (this)
            {
                // Lazy connection: nothing is looked up until the first handler is added, or
                // re-added after a full removal.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise hands the helper to the COM source and returns the cookie. If it throws,
                // the helper is never stored, so nothing refers to it.
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                // The cookie must be saved on the helper, because the remove path reads it back
                // from there to call Unadvise.
                helper.m_dwCookie = pdwCookie;
                helper.m_OnActivateDelegate = handler;
                // Storing the helper keeps it referenced and makes it findable by the matching
                // remove method.
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same steps as add_OnActivate; only m_OnBeginDelegate is set on the new helper.
        /// </summary>
        public void add_OnBegin(IUnBhXEvents_OnBeginEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnBeginDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same steps as add_OnActivate; only the deactivate delegate is assigned.
        /// </summary>
        public void add_OnDeactivate(IUnBhXEvents_OnDeactivateEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnDeactivateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern; each elapsed-time handler gets its own advised helper and cookie.
        /// </summary>
        public void add_OnElapsedTime(IUnBhXEvents_OnElapsedTimeEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnElapsedTimeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern; only m_OnEndDelegate is set, so this helper ignores the other event kinds.
        /// </summary>
        public void add_OnEnd(IUnBhXEvents_OnEndEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnEndDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern for error handlers.
        /// </summary>
        public void add_OnError(IUnBhXEvents_OnErrorEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern for exclude-file handlers.
        /// </summary>
        public void add_OnExcludeFile(IUnBhXEvents_OnExcludeFileEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnExcludeFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern for file-exists handlers.
        /// </summary>
        public void add_OnFileExists(IUnBhXEvents_OnFileExistsEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnFileExistsDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern for get-password handlers.
        /// </summary>
        public void add_OnGetPassword(IUnBhXEvents_OnGetPasswordEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnGetPasswordDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern for progress handlers.
        /// </summary>
        public void add_OnProgress(IUnBhXEvents_OnProgressEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnProgressDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Same pattern for rename-file handlers; like every add here, it runs Init first when no
        /// connection point is held.
        /// </summary>
        public void add_OnRenameFile(IUnBhXEvents_OnRenameFileEventHandler handler)
        {
            IUnBhXEvents_SinkHelper helper;
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                helper = new IUnBhXEvents_SinkHelper();
                int pdwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out pdwCookie);
                helper.m_dwCookie = pdwCookie;
                helper.m_OnRenameFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
        }

        /// <summary>
        /// Calls Finalize directly, then GC.SuppressFinalize so the garbage collector does not run
        /// the finalizer a second time for this object.
        /// </summary>
        public void Dispose()
        {
            this.Finalize();
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Only called from add methods under the lock and only when m_ConnectionPoint is null, so
        /// connection point and list are always created together.
        /// </summary>
        private void Init()
        {
            IConnectionPoint ppCP = null;
            // The GUID is the IID passed to FindConnectionPoint to pick which outgoing interface's
            // connection point the container returns.
            Guid riid = new Guid("30D027B5-8B10-4E98-9ED4-CEA1D281A88C");
            // FindConnectionPoint reports failure through its HRESULT, which the interop layer
            // raises as an exception; in that case neither field is updated.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref riid, out ppCP);
            this.m_ConnectionPoint = ppCP;
            // A new empty list replaces whatever was there; this is safe only because remove
            // methods null the list at the same moment they null the connection point.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Removes at most one helper: the first whose activate delegate equals the handler. A
        /// handler never added, or already removed, leaves everything unchanged.
        /// </summary>
        public void remove_OnActivate(IUnBhXEvents_OnActivateEventHandler handler)
        {
            lock (this)
            {
                // The list is null before any add and after the last helper has been removed, so
                // there is nothing to search.
                if (this.m_aEventSinkHelpers != null)
                {
                    // count is captured before the loop and later tells whether this removal
                    // empties the list.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        // Delegate Equals compares target and method, so a newly created delegate
                        // for the same method on the same object still matches. Helpers created
                        // for other event kinds have a null field here and are skipped.
                        if ((helper.m_OnActivateDelegate != null) && helper.m_OnActivateDelegate.Equals(handler))
                        {
                            // The helper leaves the list before Unadvise, so the entry is gone
                            // from the list even when Unadvise throws.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count is the size before removal. Example: with one helper, count is
                            // 1, the list is now empty and the connection point is released; with
                            // three helpers, count is 3 and the connection stays.
                            if (count == 1)
                            {
                                // ReleaseComObject drops this wrapper's reference to the
                                // connection point now rather than waiting for garbage collection.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                // Nulling both fields puts the provider back in its unconnected
                                // state, so the next add runs Init again.
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // break is required: after RemoveAt the list is one shorter than
                            // count, so continuing the loop could index past its end. It also
                            // means duplicates are removed one per call.
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same search and teardown as remove_OnActivate, matching on m_OnBeginDelegate.
        /// </summary>
        public void remove_OnBegin(IUnBhXEvents_OnBeginEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnBeginDelegate != null) && helper.m_OnBeginDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the deactivate delegate.
        /// </summary>
        public void remove_OnDeactivate(IUnBhXEvents_OnDeactivateEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnDeactivateDelegate != null) && helper.m_OnDeactivateDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the elapsed-time delegate.
        /// </summary>
        public void remove_OnElapsedTime(IUnBhXEvents_OnElapsedTimeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnElapsedTimeDelegate != null) && helper.m_OnElapsedTimeDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on m_OnEndDelegate. Example: two equal handlers added
        /// means two helpers; one call removes the first match and leaves the connection open for
        /// the other.
        /// </summary>
        public void remove_OnEnd(IUnBhXEvents_OnEndEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnEndDelegate != null) && helper.m_OnEndDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the error delegate.
        /// </summary>
        public void remove_OnError(IUnBhXEvents_OnErrorEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnErrorDelegate != null) && helper.m_OnErrorDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the exclude-file delegate.
        /// </summary>
        public void remove_OnExcludeFile(IUnBhXEvents_OnExcludeFileEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnExcludeFileDelegate != null) && helper.m_OnExcludeFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the file-exists delegate.
        /// </summary>
        public void remove_OnFileExists(IUnBhXEvents_OnFileExistsEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnFileExistsDelegate != null) && helper.m_OnFileExistsDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the get-password delegate.
        /// </summary>
        public void remove_OnGetPassword(IUnBhXEvents_OnGetPasswordEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnGetPasswordDelegate != null) && helper.m_OnGetPasswordDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the progress delegate.
        /// </summary>
        public void remove_OnProgress(IUnBhXEvents_OnProgressEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnProgressDelegate != null) && helper.m_OnProgressDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// Same search and teardown, matching on the rename-file delegate. Removing the last helper
        /// of any kind releases the shared connection point.
        /// </summary>
        public void remove_OnRenameFile(IUnBhXEvents_OnRenameFileEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IUnBhXEvents_SinkHelper helper = (IUnBhXEvents_SinkHelper) this.m_aEventSinkHelpers[i];
                        if ((helper.m_OnRenameFileDelegate != null) && helper.m_OnRenameFileDelegate.Equals(handler))
                        {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            if (count == 1)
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
        }

        /// <summary>
        /// The cast throws InvalidCastException if the object does not implement
        /// IConnectionPointContainer. No connection point is fetched here; that waits for the first
        /// add.
        /// </summary>
        public IUnBhXEvents_EventProvider(object RCWConnectionPointContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) RCWConnectionPointContainer;
        }
    }
}
