/*
 * Connects .NET event handlers to a COM connection point. Each add_ method wraps the given
 * delegate in a new sink helper, advises that helper on the connection point, and keeps it with
 * its cookie in one list shared by all event kinds. Each remove_ method finds the first helper
 * holding an equal delegate, unadvises it and drops it from the list. Init looks up the connection
 * point lazily on the first subscription. The connection point is released when a remove empties
 * the list, and the next add looks it up again. Every add and remove locks on the instance, so the
 * list and the connection point field change under one monitor.
 */
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System;
using System.Collections;

namespace ZTVXSuite {
  internal sealed partial class IZipSearchXEvents_EventProvider: IZipSearchXEvents_Event, IDisposable
  {
    /// <summary>
    /// Source object given to the constructor. It is kept after the connection point is released,
    /// so Init can search it again when a later handler is added.
    /// </summary>
    private IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Holds one sink helper per advised handler, with every event kind in the same list. It is
    /// null before the first add and again after the last remove, and its Count decides when the
    /// connection point is released.
    /// </summary>
    private ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// Connection point for the event interface. Null means not yet found or already released, and
    /// each add_ method tests it to decide whether Init must run first.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint;

    /// <summary>
    /// Looks up the connection point and starts a fresh, empty helper list. Callers hold the
    /// instance lock and call it only when m_ConnectionPoint is null, so any earlier list has
    /// already been set to null.
    /// </summary>
    private void Init()
    {
      IConnectionPoint tmpConnectionPoint = null;
      // These 16 bytes are the interface identifier passed to FindConnectionPoint to pick the
      // outgoing event interface; they are used as given.
      Guid tmpIID = new Guid(new byte[]{
      0x09, 0xA9, 0xC8, 0xBE, 0x7F, 0x35, 0x14, 0x4F, 0xBA, 0x11, 0xB9, 0x79, 0xB6, 0x39, 0x3B, 0xA4});

      // If FindConnectionPoint throws, the two assignments below are skipped and m_ConnectionPoint
      // stays null, so the next add_ call runs Init again.
      m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
      m_ConnectionPoint = tmpConnectionPoint;
      // The list is created only here, right after the connection point is stored, so the list and
      // the connection point become non-null together.
      m_aEventSinkHelpers = new System.Collections.ArrayList();
    }
    /// <summary>
    /// Subscribes a handler. Each call advises a separate sink helper, so adding the same delegate
    /// twice makes two connections and two list entries, and the handler then needs two removes.
    /// </summary>
    public void add_OnActivate(ZTVXSuite.IZipSearchXEvents_OnActivateEventHandler handler)
    {
      // Locks on the instance itself. Every add_ and remove_ method takes this same monitor, so
      // Init, Advise and list changes from different threads do not interleave.
      System.Threading.Monitor.Enter(this);
      try
      {
        // True on the very first subscription and again after a remove has emptied the list and
        // released the connection point.
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        // Advise hands the helper to the COM object and returns the cookie that Unadvise needs
        // later. If it throws, the helper is not stored, and finally still releases the lock.
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        // The cookie is kept on the helper because a remove finds the helper only by its delegate
        // and then needs this cookie to end that one connection.
        tmpSinkHelper.m_dwCookie = tmpCookie;
        // Only the OnActivate field is assigned here, and remove_OnActivate matches on that field
        // alone.
        tmpSinkHelper.m_OnActivateDelegate = handler;
        // The helper is added only after Advise has succeeded, so each list entry carries a cookie
        // issued by the connection point.
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        // Runs even when Init or Advise throws, so a failed subscription does not leave the
        // monitor held.
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Unsubscribes the first helper whose OnActivate delegate equals the handler. Delegate
    /// equality compares target and method, so a new delegate built from the same method and target
    /// also matches.
    /// </summary>
    public void remove_OnActivate(IZipSearchXEvents_OnActivateEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        // Null when nothing was ever added or after the last handler was removed; the call then
        // does nothing.
        if (m_aEventSinkHelpers != null)
        {
          // Count is read before any removal, and the loop breaks right after removing. The
          // shrinking list is therefore never indexed past its end, and cnt still holds the size
          // before removal for the release test below.
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            // The add_ methods put only sink helpers into this list, so this cast does not fail.
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            // The null test skips helpers whose OnActivate field was never set. A handler that
            // matches no entry, or a null handler, leaves everything unchanged.
            if (tmpSinkHelper.m_OnActivateDelegate != null && tmpSinkHelper.m_OnActivateDelegate.Equals(handler))
            {
              // The entry leaves the list before Unadvise runs, so if Unadvise throws, the helper
              // is already gone from the list and finally still releases the lock.
              m_aEventSinkHelpers.RemoveAt(i);
              // Ends the COM connection made for this helper, using the cookie saved when it was
              // added.
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              // cnt is the count before RemoveAt, so 1 means the list is now empty. With an
              // OnActivate and an OnMatch handler added, removing OnActivate sees cnt 2 and keeps
              // the connection point; removing OnMatch afterwards sees cnt 1 and releases it.
              if (cnt == 1)
              {
                // Releases the runtime callable wrapper's reference to the connection point. The
                // field is set to null right after, so no method uses the released wrapper.
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                // Setting the list to null as well returns the object to its starting state, so
                // the next add_ runs Init, which finds the connection point again and builds a new
                // list.
                m_aEventSinkHelpers = null;
              }

              // Only one entry is removed per call, even when the same handler was added more than
              // once.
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

    /// <summary>
    /// Follows the same steps as add_OnActivate, but stores the handler in the helper's OnChangeDir
    /// field. Every subscription, whatever its event, lands in the one shared list.
    /// </summary>
    public void add_OnChangeDir(IZipSearchXEvents_OnChangeDirEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnChangeDirDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Matches only on the OnChangeDir field, yet the release test counts helpers of all kinds.
    /// Removing the last OnChangeDir handler therefore keeps the connection point while any other
    /// handler remains.
    /// </summary>
    public void remove_OnChangeDir(IZipSearchXEvents_OnChangeDirEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          // The scan starts at index 0, so with duplicates the earliest-added matching helper is
          // the one removed.
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnChangeDirDelegate != null && tmpSinkHelper.m_OnChangeDirDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {
                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnChangeSearchFile handler. The Init check runs inside the lock, so two
    /// threads adding at once cannot both run Init.
    /// </summary>
    public void add_OnChangeSearchFile(IZipSearchXEvents_OnChangeSearchFileEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnChangeSearchFileDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// With three entries (OnMatch, OnChangeSearchFile, OnError), cnt is 3 and the match is at i =
    /// 1. RemoveAt(1) leaves two entries, Unadvise uses that helper's cookie, and the connection
    /// point stays because cnt is not 1.
    /// </summary>
    public void remove_OnChangeSearchFile(IZipSearchXEvents_OnChangeSearchFileEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnChangeSearchFileDelegate != null && tmpSinkHelper.m_OnChangeSearchFileDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnDeactivate handler. A null handler is not rejected: it is advised and stored
    /// with a null OnDeactivate field, and remove_OnDeactivate skips such entries at its null test.
    /// </summary>
    public void add_OnDeactivate(IZipSearchXEvents_OnDeactivateEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnDeactivateDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Releasing here happens only when this removal empties the whole list. The wrapper release
    /// and both null assignments run under the same lock, so an add on another thread sees either
    /// the old connection point or null.
    /// </summary>
    public void remove_OnDeactivate(IZipSearchXEvents_OnDeactivateEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnDeactivateDelegate != null && tmpSinkHelper.m_OnDeactivateDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnError handler. Each Advise returns its own cookie, so helpers for different
    /// events on the same connection point are ended one at a time.
    /// </summary>
    public void add_OnError(IZipSearchXEvents_OnErrorEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnErrorDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Once the list is set to null here, later remove_ calls for any event return at once through
    /// the null check. m_ConnectionPoint is not used again until an add_ runs Init.
    /// </summary>
    public void remove_OnError(IZipSearchXEvents_OnErrorEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnErrorDelegate != null && tmpSinkHelper.m_OnErrorDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnExcludeFile handler. After everything was removed, Init runs again and this
    /// helper goes into a new list, so cookies from the earlier connection point are never mixed
    /// with the new one.
    /// </summary>
    public void add_OnExcludeFile(IZipSearchXEvents_OnExcludeFileEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnExcludeFileDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Returns without error when the handler was never added; Unadvise is called only for an entry
    /// that was actually found.
    /// </summary>
    public void remove_OnExcludeFile(IZipSearchXEvents_OnExcludeFileEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnExcludeFileDelegate != null && tmpSinkHelper.m_OnExcludeFileDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnGetZipFirstDisk handler. Like the other add_ methods, it holds the lock
    /// across the Advise call into the COM object.
    /// </summary>
    public void add_OnGetZipFirstDisk(IZipSearchXEvents_OnGetZipFirstDiskEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnGetZipFirstDiskDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Entries are removed only inside the lock and only one per call, so cnt never exceeds the
    /// list size while this loop runs.
    /// </summary>
    public void remove_OnGetZipFirstDisk(IZipSearchXEvents_OnGetZipFirstDiskEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnGetZipFirstDiskDelegate != null && tmpSinkHelper.m_OnGetZipFirstDiskDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnGetZipNextDisk handler. Entries are appended in call order, which decides
    /// which duplicate a later remove takes.
    /// </summary>
    public void add_OnGetZipNextDisk(IZipSearchXEvents_OnGetZipNextDiskEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnGetZipNextDiskDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// If the same handler is added twice, the entries sit at 0 and 1 with different cookies. One
    /// remove takes index 0 and unadvises its cookie, and the second connection stays active until
    /// another remove.
    /// </summary>
    public void remove_OnGetZipNextDisk(IZipSearchXEvents_OnGetZipNextDiskEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnGetZipNextDiskDelegate != null && tmpSinkHelper.m_OnGetZipNextDiskDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnGetZipLastDisk handler. A fresh helper is created on each call, so its
    /// single cookie covers only this subscription.
    /// </summary>
    public void add_OnGetZipLastDisk(IZipSearchXEvents_OnGetZipLastDiskEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnGetZipLastDiskDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Equals on the stored delegate compares it with the argument, so an instance method bound to
    /// a different target object does not match, even when the method is the same.
    /// </summary>
    public void remove_OnGetZipLastDisk(IZipSearchXEvents_OnGetZipLastDiskEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnGetZipLastDiskDelegate != null && tmpSinkHelper.m_OnGetZipLastDiskDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnMatch handler. Init sets the connection point and the list together, so the
    /// Add at the end does not meet a null list once the connection point exists.
    /// </summary>
    public void add_OnMatch(IZipSearchXEvents_OnMatchEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnMatchDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// When this is the only entry, cnt is 1. The helper is unadvised first and the connection
    /// point released after, so Unadvise runs on a wrapper that has not yet been released.
    /// </summary>
    public void remove_OnMatch(IZipSearchXEvents_OnMatchEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnMatchDelegate != null && tmpSinkHelper.m_OnMatchDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// On the first add ever, m_ConnectionPoint is null, so Init finds it and creates an empty
    /// list. Advise then returns a cookie and the list holds one entry, so a single matching remove
    /// would release the connection point again.
    /// </summary>
    public void add_OnMatchInFile(IZipSearchXEvents_OnMatchInFileEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnMatchInFileDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Removing a helper from the middle of the list shifts later entries down one index; the break
    /// right after means the loop never reads the shifted positions.
    /// </summary>
    public void remove_OnMatchInFile(IZipSearchXEvents_OnMatchInFileEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnMatchInFileDelegate != null && tmpSinkHelper.m_OnMatchInFileDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnSearchBegin handler. There is no check for an equal delegate already in the
    /// list, so each repeated add grows the list by one.
    /// </summary>
    public void add_OnSearchBegin(IZipSearchXEvents_OnSearchBeginEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnSearchBeginDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Release depends only on a remove emptying the list; it does not matter which event the last
    /// remaining helper belonged to.
    /// </summary>
    public void remove_OnSearchBegin(IZipSearchXEvents_OnSearchBeginEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnSearchBeginDelegate != null && tmpSinkHelper.m_OnSearchBeginDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnSearchEnd handler. The lock is taken before the try, so the finally that
    /// exits the monitor runs only once Enter has succeeded.
    /// </summary>
    public void add_OnSearchEnd(IZipSearchXEvents_OnSearchEndEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnSearchEndDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// A delegate for a different event type is never compared here, because this method reads only
    /// the OnSearchEnd field of each helper.
    /// </summary>
    public void remove_OnSearchEnd(IZipSearchXEvents_OnSearchEndEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnSearchEndDelegate != null && tmpSinkHelper.m_OnSearchEndDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnFinish handler. Like every add_, it may run Init, so the first subscription
    /// of any event pays the cost of the connection point lookup.
    /// </summary>
    public void add_OnFinish(IZipSearchXEvents_OnFinishEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnFinishDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// After a successful match, the list, the COM connection and, when cnt is 1, the wrapper are
    /// all updated before the lock is released.
    /// </summary>
    public void remove_OnFinish(IZipSearchXEvents_OnFinishEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnFinishDelegate != null && tmpSinkHelper.m_OnFinishDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnGetPassword handler. The list holds the helper and the helper holds the
    /// delegate, so the handler and its target stay reachable until a matching remove.
    /// </summary>
    public void add_OnGetPassword(IZipSearchXEvents_OnGetPasswordEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnGetPasswordDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Removing the entry drops the list's reference to the helper and its delegate; whether the
    /// COM side still holds the helper after Unadvise depends on that object.
    /// </summary>
    public void remove_OnGetPassword(IZipSearchXEvents_OnGetPasswordEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnGetPasswordDelegate != null && tmpSinkHelper.m_OnGetPasswordDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnNextVolume handler, with the same Init check, Advise, cookie and list steps
    /// as the other add_ methods.
    /// </summary>
    public void add_OnNextVolume(IZipSearchXEvents_OnNextVolumeEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnNextVolumeDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// A second call with the same handler, after the only matching entry is gone, finds no match
    /// and changes nothing.
    /// </summary>
    public void remove_OnNextVolume(IZipSearchXEvents_OnNextVolumeEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnNextVolumeDelegate != null && tmpSinkHelper.m_OnNextVolumeDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnProgress handler. Each subscription costs one Advise call into the COM
    /// object, made while the instance lock is held.
    /// </summary>
    public void add_OnProgress(IZipSearchXEvents_OnProgressEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnProgressDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// The loop stops at the first match, so the cost grows with the position of the matching
    /// helper, not with the total number of handlers after it.
    /// </summary>
    public void remove_OnProgress(IZipSearchXEvents_OnProgressEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnProgressDelegate != null && tmpSinkHelper.m_OnProgressDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Subscribes an OnElapsedTime handler. Its helper joins the shared list and counts toward
    /// keeping the connection point alive.
    /// </summary>
    public void add_OnElapsedTime(IZipSearchXEvents_OnElapsedTimeEventHandler handler)
    {
      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
          Init();

        IZipSearchXEvents_SinkHelper tmpSinkHelper = new IZipSearchXEvents_SinkHelper();
        int tmpCookie;
        m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
        tmpSinkHelper.m_dwCookie = tmpCookie;
        tmpSinkHelper.m_OnElapsedTimeDelegate = handler;
        m_aEventSinkHelpers.Add(tmpSinkHelper);
      }
      finally
      {
        System.Threading.Monitor.Exit(this);
      }
    }

    /// <summary>
    /// Differs from the other remove_ methods only in testing the OnElapsedTime field, and releases
    /// the connection point under the same cnt rule.
    /// </summary>
    public void remove_OnElapsedTime(IZipSearchXEvents_OnElapsedTimeEventHandler handler)
    {

      System.Threading.Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int cnt = m_aEventSinkHelpers.Count;
          for (int i = 0; i < cnt; i++)
          {
            IZipSearchXEvents_SinkHelper tmpSinkHelper = (IZipSearchXEvents_SinkHelper)m_aEventSinkHelpers[i];
            if (tmpSinkHelper.m_OnElapsedTimeDelegate != null && tmpSinkHelper.m_OnElapsedTimeDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
              if (cnt == 1)
              {

                Marshal.ReleaseComObject(m_ConnectionPoint);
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

    /// <summary>
    /// Stores the source object only. The connection point is not looked up until the first add_
    /// call.
    /// </summary>
    public IZipSearchXEvents_EventProvider(Object inConnectionPointContainer)
    {
      // Casting a COM object to IConnectionPointContainer queries it for that interface and throws
      // InvalidCastException if the interface is not supported; a null argument is stored as null.
      m_ConnectionPointContainer = (IConnectionPointContainer)inConnectionPointContainer;
    }
#region IDisposable Support

    /// <summary>
    /// Calls the Dispose(bool) overload with true, then tells the runtime not to call a finalizer
    /// for this object.
    /// </summary>
    public void Dispose()
    {
      Dispose(true);
      GC.SuppressFinalize(this);
    }

#endregion

  }

}
