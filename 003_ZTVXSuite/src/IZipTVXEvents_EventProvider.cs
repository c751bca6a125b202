/*
 * Bridges .NET event subscriptions to a COM object's connection point. Each add_ accessor creates
 * a fresh IZipTVXEvents_SinkHelper, advises it on one shared connection point, and stores the
 * returned cookie and the single handler in that helper. It then keeps the helper in
 * m_aEventSinkHelpers. Init looks the connection point up lazily on the first subscription. The
 * connection point is released when the last helper of any event kind is removed, after which it
 * and the list stay null until the next add. Every accessor locks this instance, so adds and
 * removes of all event kinds run one at a time against the same list.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    internal sealed partial class IZipTVXEvents_EventProvider : ZTVXSuite.IZipTVXEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Subscribes one OnActivate handler. Each call gets its own sink helper and its own Advise
        /// connection, so adding the same handler twice yields two separate connections, and a
        /// later remove drops only one of them.
        /// </summary>
        public void add_OnActivate(IZipTVXEvents_OnActivateEventHandler handler)
        {
            // Locking this provider makes the null check, Init and the list add one step, so two
            // first subscriptions on different threads cannot both run Init and lose one list.
            lock (this) {
                // A null connection point means nothing is subscribed yet or the last subscription
                // was removed; Init then finds the connection point and starts an empty helper
                // list.
                if (m_ConnectionPoint == null) {
                    Init();
                }
                // The helper is the COM-visible sink object; only its OnActivate field is assigned
                // here, so it carries exactly this one handler.
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                // Advise registers the helper with the source object and returns a cookie naming
                // this connection. If Advise throws, nothing below runs and the helper is not kept
                // in the list.
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                // The cookie is the only handle Unadvise accepts, so remove_OnActivate reads it
                // back from this helper.
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                // remove_OnActivate later finds this helper by comparing this field with
                // Delegate.Equals.
                iZipTVXEvents_SinkHelper.m_OnActivateDelegate = handler;
                // The list holds helpers of every event kind together; its Count decides, in the
                // remove accessors, whether the connection point is still needed.
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Unsubscribes the first helper whose OnActivate delegate equals handler. Example: helpers
        /// [OnActivate A, OnError B]; remove_OnActivate(A) unadvises A's cookie and leaves [B]. The
        /// connection point is kept because B still uses it.
        /// </summary>
        public void remove_OnActivate(IZipTVXEvents_OnActivateEventHandler handler)
        {
            lock (this) {
                // A null list means nothing is subscribed, either because no add has run or
                // because everything was already removed, so the call does nothing.
                if (m_aEventSinkHelpers != null) {
                    // count is read before any removal, so inside the loop it still includes the
                    // helper about to be removed.
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    // Guards the do-while, which would otherwise read index 0 of an empty but
                    // non-null list.
                    if (0 < count) {
                        do {
                            // The cast holds because only the add accessors put items in this
                            // list, and they add only IZipTVXEvents_SinkHelper instances.
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            // Helpers created for other events have a null OnActivate field and
                            // are skipped. Delegate.Equals compares target and method, so a new
                            // delegate built from the same method and object matches the stored
                            // one.
                            if (iZipTVXEvents_SinkHelper.m_OnActivateDelegate != null && iZipTVXEvents_SinkHelper.m_OnActivateDelegate.Equals(handler)) {
                                // The helper is taken out of the list before Unadvise, so it is
                                // gone from the list even if Unadvise throws.
                                m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise with the stored cookie stops the source object from
                                // calling this helper.
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                // With the snapshot count above 1, at least one other helper
                                // remains, so the shared connection point stays open. Example: a
                                // count of 3 leaves 2 helpers advised.
                                if (count > 1) {
                                    break;
                                }
                                // Reaching here means count was 1 and the list is now empty. The
                                // connection point's runtime-callable wrapper is released now, so
                                // the COM reference is not held until garbage collection.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                // Nulling both fields returns the provider to its initial state,
                                // so the next add of any event runs Init again and gets a fresh
                                // connection point and list.
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            // No match at this index, so the loop moves on. If no helper matches,
                            // the loop ends when index reaches count and the call has no effect.
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// Same subscribe sequence as add_OnActivate, but the handler goes only into the helper's
        /// OnDeactivate field.
        /// </summary>
        public void add_OnDeactivate(IZipTVXEvents_OnDeactivateEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnDeactivateDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Searches helpers of every event kind in list order and stops at the first OnDeactivate
        /// match. Example: after adding A twice the list is [OnDeactivate A, OnDeactivate A]; one
        /// remove leaves one helper and one connection for A.
        /// </summary>
        public void remove_OnDeactivate(IZipTVXEvents_OnDeactivateEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnDeactivateDelegate != null && iZipTVXEvents_SinkHelper.m_OnDeactivateDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// A handler subscribed after the last removal finds m_ConnectionPoint null and triggers a
        /// new Init, so subscriptions can be added and removed in any sequence.
        /// </summary>
        public void add_OnError(IZipTVXEvents_OnErrorEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnErrorDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Example with a lone helper [OnError E]: remove_OnError(E) sees count 1, removes and
        /// unadvises E, then releases the connection point and nulls the list. A second
        /// remove_OnError(E) then returns at the null check.
        /// </summary>
        public void remove_OnError(IZipTVXEvents_OnErrorEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnErrorDelegate != null && iZipTVXEvents_SinkHelper.m_OnErrorDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// Passing null as handler still creates and advises a helper. Its field stays null, and
        /// the matching remove skips helpers with a null field, so remove_OnGetZipFirstDisk(null)
        /// finds nothing.
        /// </summary>
        public void add_OnGetZipFirstDisk(IZipTVXEvents_OnGetZipFirstDiskEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnGetZipFirstDiskDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Only one helper is removed per call, even if several hold an equal handler; dropping
        /// every connection for that handler takes one remove per add.
        /// </summary>
        public void remove_OnGetZipFirstDisk(IZipTVXEvents_OnGetZipFirstDiskEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnGetZipFirstDiskDelegate != null && iZipTVXEvents_SinkHelper.m_OnGetZipFirstDiskDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnGetZipNextDisk handler under the same lock as all other accessors, so it
        /// cannot interleave with a concurrent removal that is releasing the connection point.
        /// </summary>
        public void add_OnGetZipNextDisk(IZipTVXEvents_OnGetZipNextDiskEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnGetZipNextDiskDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// A handler that was never added, or was added only for another event, leaves the list and
        /// the connection point unchanged.
        /// </summary>
        public void remove_OnGetZipNextDisk(IZipTVXEvents_OnGetZipNextDiskEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnGetZipNextDiskDelegate != null && iZipTVXEvents_SinkHelper.m_OnGetZipNextDiskDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// Each helper in the list has exactly one COM connection, so the number of live
        /// connections equals the number of helpers in m_aEventSinkHelpers across all event kinds.
        /// </summary>
        public void add_OnGetZipLastDisk(IZipTVXEvents_OnGetZipLastDiskEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnGetZipLastDiskDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Example: with [OnRead R, OnGetZipLastDisk L, OnError E], remove_OnGetZipLastDisk(L)
        /// skips R at index 0 and matches L at index 1. Since count is 3, the list becomes [R, E]
        /// and the connection point stays.
        /// </summary>
        public void remove_OnGetZipLastDisk(IZipTVXEvents_OnGetZipLastDiskEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnGetZipLastDiskDelegate != null && iZipTVXEvents_SinkHelper.m_OnGetZipLastDiskDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// The handler lands only in the OnInsertDisk field; the cookie stored beside it is what
        /// remove_OnInsertDisk later passes to Unadvise.
        /// </summary>
        public void add_OnInsertDisk(IZipTVXEvents_OnInsertDiskEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnInsertDiskDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// The break right after a match keeps the loop, which is bounded by the snapshot count,
        /// from reading past the now shorter list.
        /// </summary>
        public void remove_OnInsertDisk(IZipTVXEvents_OnInsertDiskEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnInsertDiskDelegate != null && iZipTVXEvents_SinkHelper.m_OnInsertDiskDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// When a connection point already exists, subscribing here skips Init and reuses it,
        /// adding just one more Advise connection.
        /// </summary>
        public void add_OnNextVolume(IZipTVXEvents_OnNextVolumeEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnNextVolumeDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// If this removes the last helper of any kind, the connection point is released here,
        /// whichever event kinds were subscribed before.
        /// </summary>
        public void remove_OnNextVolume(IZipTVXEvents_OnNextVolumeEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnNextVolumeDelegate != null && iZipTVXEvents_SinkHelper.m_OnNextVolumeDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// A second OnRead handler gets a separate helper and connection rather than being combined
        /// with the first.
        /// </summary>
        public void add_OnRead(IZipTVXEvents_OnReadEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnReadDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Example: with [OnRead R1, OnRead R2], remove_OnRead(R2) checks R1 (not equal) and
        /// matches R2 at index 1. Since count 2 is greater than 1, the list becomes [R1] and its
        /// connection stays intact.
        /// </summary>
        public void remove_OnRead(IZipTVXEvents_OnReadEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnReadDelegate != null && iZipTVXEvents_SinkHelper.m_OnReadDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// Init runs only when the connection point is null, so this may be the call that first
        /// looks the connection point up.
        /// </summary>
        public void add_OnReadBegin(IZipTVXEvents_OnReadBeginEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnReadBeginDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// The remove accessors test the list for null while the adds test the connection point.
        /// Both are set together in Init and cleared together on the last removal, so either test
        /// gives the same answer.
        /// </summary>
        public void remove_OnReadBegin(IZipTVXEvents_OnReadBeginEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnReadBeginDelegate != null && iZipTVXEvents_SinkHelper.m_OnReadBeginDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// The new helper is stored in the list after Advise succeeds, which gives remove_OnReadEnd
        /// a managed reference through which to reach its cookie later.
        /// </summary>
        public void add_OnReadEnd(IZipTVXEvents_OnReadEndEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnReadEndDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Removing an OnReadEnd handler only touches that one helper's connection; helpers for
        /// other events keep receiving calls.
        /// </summary>
        public void remove_OnReadEnd(IZipTVXEvents_OnReadEndEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnReadEndDelegate != null && iZipTVXEvents_SinkHelper.m_OnReadEndDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// The list add comes last, so a helper enters the list only once Advise has returned a
        /// cookie for it.
        /// </summary>
        public void add_OnReadFile(IZipTVXEvents_OnReadFileEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnReadFileDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// If Unadvise throws for the matched helper, the helper has already left the list. The
        /// exception then propagates out of the lock, and the connection point is not released in
        /// that call.
        /// </summary>
        public void remove_OnReadFile(IZipTVXEvents_OnReadFileEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnReadFileDelegate != null && iZipTVXEvents_SinkHelper.m_OnReadFileDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnElapsedTime handler through a new helper and a new Advise connection on
        /// the shared connection point.
        /// </summary>
        public void add_OnElapsedTime(IZipTVXEvents_OnElapsedTimeEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnElapsedTimeDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Example on an empty but non-null list: count is 0, the do-while is skipped, and the
        /// method returns without touching the connection point.
        /// </summary>
        public void remove_OnElapsedTime(IZipTVXEvents_OnElapsedTimeEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnElapsedTimeDelegate != null && iZipTVXEvents_SinkHelper.m_OnElapsedTimeDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// No check is made for an existing equal handler before subscribing, so the same OnTotals
        /// handler can be added any number of times.
        /// </summary>
        public void add_OnTotals(IZipTVXEvents_OnTotalsEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnTotalsDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Matching uses the delegate's Equals, so a multicast handler matches only a delegate with
        /// the same invocation list.
        /// </summary>
        public void remove_OnTotals(IZipTVXEvents_OnTotalsEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnTotalsDelegate != null && iZipTVXEvents_SinkHelper.m_OnTotalsDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes an OnCorruptZipHeader handler with the same lazy Init, Advise, cookie and
        /// list steps as every add accessor here.
        /// </summary>
        public void add_OnCorruptZipHeader(IZipTVXEvents_OnCorruptZipHeaderEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnCorruptZipHeaderDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Finds and unadvises the first helper holding an equal OnCorruptZipHeader delegate. The
        /// connection point is released only when that helper was the last of all kinds.
        /// </summary>
        public void remove_OnCorruptZipHeader(IZipTVXEvents_OnCorruptZipHeaderEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnCorruptZipHeaderDelegate != null && iZipTVXEvents_SinkHelper.m_OnCorruptZipHeaderDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// The helper created here is what remove_OnExcludeFile searches for, so a remove made
        /// before this add completes finds nothing to remove.
        /// </summary>
        public void add_OnExcludeFile(IZipTVXEvents_OnExcludeFileEventHandler handler)
        {
            lock (this) {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = new ZTVXSuite.IZipTVXEvents_SinkHelper();
                int pdwCookie = 0;
                m_ConnectionPoint.Advise(iZipTVXEvents_SinkHelper, out pdwCookie);
                iZipTVXEvents_SinkHelper.m_dwCookie = pdwCookie;
                iZipTVXEvents_SinkHelper.m_OnExcludeFileDelegate = handler;
                m_aEventSinkHelpers.Add(iZipTVXEvents_SinkHelper);
            }
        }

        /// <summary>
        /// Its release branch, like every other remove's, resets the provider so that a later add
        /// starts again from Init.
        /// </summary>
        public void remove_OnExcludeFile(IZipTVXEvents_OnExcludeFileEventHandler handler)
        {
            lock (this) {
                if (m_aEventSinkHelpers != null) {
                    int count = m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count) {
                        do {
                            ZTVXSuite.IZipTVXEvents_SinkHelper iZipTVXEvents_SinkHelper = (ZTVXSuite.IZipTVXEvents_SinkHelper)m_aEventSinkHelpers[index];
                            if (iZipTVXEvents_SinkHelper.m_OnExcludeFileDelegate != null && iZipTVXEvents_SinkHelper.m_OnExcludeFileDelegate.Equals(handler)) {
                                m_aEventSinkHelpers.RemoveAt(index);
                                m_ConnectionPoint.Unadvise(iZipTVXEvents_SinkHelper.m_dwCookie);
                                if (count > 1) {
                                    break;
                                }
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                            index++;
                        } while (index < count);
                    }
                }
            }
        }

        /// <summary>
        /// The container is the COM event source. The cast requires it to implement
        /// IConnectionPointContainer, otherwise InvalidCastException is thrown. A null container
        /// passes the cast and fails only when the first add calls Init, since the connection point
        /// is not looked up here.
        /// </summary>
        public IZipTVXEvents_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        /// <summary>
        /// Runs this class's Finalize cleanup now, then tells the garbage collector not to run the
        /// finalizer for this object later, so the cleanup does not run twice.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            System.GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Looks up the connection point for one outgoing interface and starts an empty helper
        /// list. It is called only from the add accessors, inside the lock, when m_ConnectionPoint
        /// is null.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // These sixteen bytes form the interface ID passed to FindConnectionPoint; they must
            // name the outgoing interface that the sink helpers implement.
            System.Guid riid = new System.Guid(new byte[] { 0x7e, 50, 0x95, 0x52, 0x7f, 0xbd, 0x29, 0x4a, 0x98, 0xdd, 0x7f, 20, 0x7d, 0xcf, 0xb2, 0x2a });
            // FindConnectionPoint takes the ID by ref, as its signature requires. A failing result
            // surfaces as an exception, which leaves both fields unchanged.
            m_ConnectionPointContainer.FindConnectionPoint(ref riid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            // A fresh list is created each time. The previous one is always null when Init runs,
            // because both fields are cleared together.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Set once in the constructor and kept for the provider's life, so the connection point
        /// can be looked up again after a release.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds the live sink helpers of every event kind, one per successful add not yet removed.
        /// It is null before the first add and after the last removal.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// The single connection point shared by all helpers; it is null exactly when the list is
        /// null.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
    }
}
