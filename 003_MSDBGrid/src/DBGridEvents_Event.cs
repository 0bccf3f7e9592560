/*
 * Gives the DBGrid control's COM events .NET event syntax. DBGridEvents_Event declares one event
 * per callback, and the runtime routes each add or remove to DBGridEvents_EventProvider. On the
 * first add the provider finds the control's DBGridEvents connection point; it then advises one
 * DBGridEvents_SinkHelper per handler and keeps the cookie for removal. The provider's state sits
 * behind lock(this), and removing the last handler releases the connection point, so the next add
 * starts over. The assembly attribute opens the internal provider to the Libraries.Tests assembly.
 */
[assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Libraries.Tests")]

namespace MSDBGrid
{
  using System;
  using System.Collections.Generic;
  using System.Runtime.InteropServices;
  using System.Runtime.InteropServices.ComTypes;

  /// <summary>
  /// The data cursor a bound grid reads its rows from; the grid only hands it on.
  /// </summary>
  [ComImport]
  [Guid("9F6AA700-D188-11CD-AD48-00AA003C9CB6")]
  [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
  public interface ICursor
  {
  }

  /// <summary>
  /// The coclass interface: the control's members and its events under one name.
  /// </summary>
  [ComImport]
  [Guid("00028C02-0000-0000-0000-000000000046")]
  [CoClass(typeof(DBGridClass))]
  public interface DBGrid : IMsDgridCtrl, DBGridEvents_Event
  {
  }

  /// <summary>
  /// One .NET event per DBGridEvents method; the runtime hands each add and remove to
  /// DBGridEvents_EventProvider.
  /// </summary>
  [ComEventInterface(typeof(DBGridEvents), typeof(DBGridEvents_EventProvider))]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ComVisible(false)]
  public interface DBGridEvents_Event
  {
    /// <summary>
    /// 35 events, one per line through UnboundWriteData; the provider implements each, so adding
    /// one here needs a matching accessor pair and a delegate field on the sink.
    /// </summary>
    event DBGridEvents_AfterColEditEventHandler AfterColEdit;
    event DBGridEvents_AfterColUpdateEventHandler AfterColUpdate;
    event DBGridEvents_AfterDeleteEventHandler AfterDelete;
    event DBGridEvents_AfterInsertEventHandler AfterInsert;
    event DBGridEvents_AfterUpdateEventHandler AfterUpdate;
    event DBGridEvents_BeforeColEditEventHandler BeforeColEdit;
    event DBGridEvents_BeforeColUpdateEventHandler BeforeColUpdate;
    event DBGridEvents_BeforeDeleteEventHandler BeforeDelete;
    event DBGridEvents_BeforeInsertEventHandler BeforeInsert;
    event DBGridEvents_BeforeUpdateEventHandler BeforeUpdate;
    event DBGridEvents_ButtonClickEventHandler ButtonClick;
    event DBGridEvents_ChangeEventHandler Change;
    event DBGridEvents_ClickEventHandler Click;
    event DBGridEvents_ColEditEventHandler ColEdit;
    event DBGridEvents_ColResizeEventHandler ColResize;
    event DBGridEvents_DblClickEventHandler DblClick;
    event DBGridEvents_ErrorEventHandler Error;
    event DBGridEvents_HeadClickEventHandler HeadClick;
    event DBGridEvents_KeyDownEventHandler KeyDown;
    event DBGridEvents_KeyPressEventHandler KeyPress;
    event DBGridEvents_KeyUpEventHandler KeyUp;
    event DBGridEvents_MouseDownEventHandler MouseDown;
    event DBGridEvents_MouseMoveEventHandler MouseMove;
    event DBGridEvents_MouseUpEventHandler MouseUp;
    event DBGridEvents_OnAddNewEventHandler OnAddNew;
    event DBGridEvents_RowColChangeEventHandler RowColChange;
    event DBGridEvents_RowResizeEventHandler RowResize;
    event DBGridEvents_ScrollEventHandler Scroll;
    event DBGridEvents_SelChangeEventHandler SelChange;
    event DBGridEvents_SplitChangeEventHandler SplitChange;
    event DBGridEvents_UnboundAddDataEventHandler UnboundAddData;
    event DBGridEvents_UnboundDeleteRowEventHandler UnboundDeleteRow;
    event DBGridEvents_UnboundGetRelativeBookmarkEventHandler UnboundGetRelativeBookmark;
    event DBGridEvents_UnboundReadDataEventHandler UnboundReadData;
    event DBGridEvents_UnboundWriteDataEventHandler UnboundWriteData;
  }

  /// <summary>
  /// Advises one DBGridEvents_SinkHelper on the control's DBGridEvents connection point for each
  /// handler added, and unadvises it when that handler is removed.
  /// </summary>
  internal sealed class DBGridEvents_EventProvider : DBGridEvents_Event, IDisposable
  {
    /// <summary>
    /// The control object cast to IConnectionPointContainer in the constructor, where an argument
    /// that is not a container fails the cast; readonly, so one provider serves one control.
    /// </summary>
    private readonly IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Null until the first Advise and again after Dispose; it is set and cleared together with the
    /// list below.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint;
    /// <summary>
    /// One entry per added handler, each sink holding its own cookie.
    /// </summary>
    private List<DBGridEvents_SinkHelper> m_aEventSinkHelpers;

    /// <summary>
    /// The runtime passes the control object here; nothing is advised until the first handler is
    /// added.
    /// </summary>
    public DBGridEvents_EventProvider(object pointContainer)
    {
      m_ConnectionPointContainer = (IConnectionPointContainer) pointContainer;
    }

    /// <summary>
    /// setSlot stores the handler in the new sink before Advise, so the sink is complete before the
    /// control can call it. Example: adding the same handler twice makes two sinks with two
    /// cookies, and the handler runs twice per event.
    /// </summary>
    private void Advise(Action<DBGridEvents_SinkHelper> setSlot)
    {
      // The lock keeps lazy setup, list changes and cookie storage together when handlers are
      // added from several threads.
      lock (this)
      {
        if (m_ConnectionPoint == null)
        {
          // The IID of DBGridEvents selects the outgoing interface; FindConnectionPoint is called
          // only once per live connection.
          Guid eventsGuid = typeof(DBGridEvents).GUID;
          m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out m_ConnectionPoint);
          m_aEventSinkHelpers = new List<DBGridEvents_SinkHelper>();
        }
        DBGridEvents_SinkHelper sink = new DBGridEvents_SinkHelper();
        setSlot(sink);
        int cookie;
        m_ConnectionPoint.Advise(sink, out cookie);
        // Unadvise later needs this cookie to detach this sink.
        sink.m_dwCookie = cookie;
        m_aEventSinkHelpers.Add(sink);
      }
    }

    /// <summary>
    /// Removes one sink whose slot equals the handler. A handler never added, or a removal after
    /// Dispose, finds nothing and returns quietly; a handler added twice needs two removals.
    /// </summary>
    private void Unadvise(Predicate<DBGridEvents_SinkHelper> holdsHandler)
    {
      lock (this)
      {
        // Find returns the first match in add order, so with equal handlers the oldest sink goes
        // first.
        DBGridEvents_SinkHelper sink = m_aEventSinkHelpers == null ? null : m_aEventSinkHelpers.Find(holdsHandler);
        if (sink == null)
          return;
        m_aEventSinkHelpers.Remove(sink);
        m_ConnectionPoint.Unadvise(sink.m_dwCookie);
        // Removing the last handler drops the connection point too; Dispose runs inside this lock,
        // which the same thread can re-enter, and finds an empty list to unadvise.
        if (m_aEventSinkHelpers.Count == 0)
          Dispose();
      }
    }

    /// <summary>
    /// Unadvises every sink still attached, then releases the connection point and clears both
    /// fields, so a second call returns at the null check and the next add calls
    /// FindConnectionPoint again.
    /// </summary>
    public void Dispose()
    {
      lock (this)
      {
        if (m_ConnectionPoint == null)
          return;
        foreach (DBGridEvents_SinkHelper sink in m_aEventSinkHelpers)
          m_ConnectionPoint.Unadvise(sink.m_dwCookie);
        // ReleaseComObject accepts only runtime callable wrappers, so a managed IConnectionPoint
        // is skipped here instead of raising ArgumentException.
        if (Marshal.IsComObject(m_ConnectionPoint))
          Marshal.ReleaseComObject(m_ConnectionPoint);
        m_ConnectionPoint = null;
        m_aEventSinkHelpers = null;
      }
    }

    /// <summary>
    /// Every accessor follows this pattern: add passes a setter for this event's slot and remove
    /// passes a test on the same slot, so each sink holds one handler for one event.
    /// </summary>
    public event DBGridEvents_AfterColEditEventHandler AfterColEdit
    {
      add { Advise(sink => sink.m_AfterColEditDelegate = value); }
      // The test uses delegate equality (same target and methods), so removing a separately
      // written lambda with the same body finds nothing.
      remove { Unadvise(sink => sink.m_AfterColEditDelegate == value); }
    }

    public event DBGridEvents_AfterColUpdateEventHandler AfterColUpdate
    {
      add { Advise(sink => sink.m_AfterColUpdateDelegate = value); }
      remove { Unadvise(sink => sink.m_AfterColUpdateDelegate == value); }
    }

    public event DBGridEvents_AfterDeleteEventHandler AfterDelete
    {
      add { Advise(sink => sink.m_AfterDeleteDelegate = value); }
      remove { Unadvise(sink => sink.m_AfterDeleteDelegate == value); }
    }

    public event DBGridEvents_AfterInsertEventHandler AfterInsert
    {
      add { Advise(sink => sink.m_AfterInsertDelegate = value); }
      remove { Unadvise(sink => sink.m_AfterInsertDelegate == value); }
    }

    public event DBGridEvents_AfterUpdateEventHandler AfterUpdate
    {
      add { Advise(sink => sink.m_AfterUpdateDelegate = value); }
      remove { Unadvise(sink => sink.m_AfterUpdateDelegate == value); }
    }

    public event DBGridEvents_BeforeColEditEventHandler BeforeColEdit
    {
      add { Advise(sink => sink.m_BeforeColEditDelegate = value); }
      remove { Unadvise(sink => sink.m_BeforeColEditDelegate == value); }
    }

    public event DBGridEvents_BeforeColUpdateEventHandler BeforeColUpdate
    {
      add { Advise(sink => sink.m_BeforeColUpdateDelegate = value); }
      remove { Unadvise(sink => sink.m_BeforeColUpdateDelegate == value); }
    }

    public event DBGridEvents_BeforeDeleteEventHandler BeforeDelete
    {
      add { Advise(sink => sink.m_BeforeDeleteDelegate = value); }
      remove { Unadvise(sink => sink.m_BeforeDeleteDelegate == value); }
    }

    public event DBGridEvents_BeforeInsertEventHandler BeforeInsert
    {
      add { Advise(sink => sink.m_BeforeInsertDelegate = value); }
      remove { Unadvise(sink => sink.m_BeforeInsertDelegate == value); }
    }

    public event DBGridEvents_BeforeUpdateEventHandler BeforeUpdate
    {
      add { Advise(sink => sink.m_BeforeUpdateDelegate = value); }
      remove { Unadvise(sink => sink.m_BeforeUpdateDelegate == value); }
    }

    public event DBGridEvents_ButtonClickEventHandler ButtonClick
    {
      add { Advise(sink => sink.m_ButtonClickDelegate = value); }
      remove { Unadvise(sink => sink.m_ButtonClickDelegate == value); }
    }

    public event DBGridEvents_ChangeEventHandler Change
    {
      add { Advise(sink => sink.m_ChangeDelegate = value); }
      remove { Unadvise(sink => sink.m_ChangeDelegate == value); }
    }

    public event DBGridEvents_ClickEventHandler Click
    {
      add { Advise(sink => sink.m_ClickDelegate = value); }
      remove { Unadvise(sink => sink.m_ClickDelegate == value); }
    }

    public event DBGridEvents_ColEditEventHandler ColEdit
    {
      add { Advise(sink => sink.m_ColEditDelegate = value); }
      remove { Unadvise(sink => sink.m_ColEditDelegate == value); }
    }

    public event DBGridEvents_ColResizeEventHandler ColResize
    {
      add { Advise(sink => sink.m_ColResizeDelegate = value); }
      remove { Unadvise(sink => sink.m_ColResizeDelegate == value); }
    }

    public event DBGridEvents_DblClickEventHandler DblClick
    {
      add { Advise(sink => sink.m_DblClickDelegate = value); }
      remove { Unadvise(sink => sink.m_DblClickDelegate == value); }
    }

    public event DBGridEvents_ErrorEventHandler Error
    {
      add { Advise(sink => sink.m_ErrorDelegate = value); }
      remove { Unadvise(sink => sink.m_ErrorDelegate == value); }
    }

    public event DBGridEvents_HeadClickEventHandler HeadClick
    {
      add { Advise(sink => sink.m_HeadClickDelegate = value); }
      remove { Unadvise(sink => sink.m_HeadClickDelegate == value); }
    }

    public event DBGridEvents_KeyDownEventHandler KeyDown
    {
      add { Advise(sink => sink.m_KeyDownDelegate = value); }
      remove { Unadvise(sink => sink.m_KeyDownDelegate == value); }
    }

    public event DBGridEvents_KeyPressEventHandler KeyPress
    {
      add { Advise(sink => sink.m_KeyPressDelegate = value); }
      remove { Unadvise(sink => sink.m_KeyPressDelegate == value); }
    }

    public event DBGridEvents_KeyUpEventHandler KeyUp
    {
      add { Advise(sink => sink.m_KeyUpDelegate = value); }
      remove { Unadvise(sink => sink.m_KeyUpDelegate == value); }
    }

    public event DBGridEvents_MouseDownEventHandler MouseDown
    {
      add { Advise(sink => sink.m_MouseDownDelegate = value); }
      remove { Unadvise(sink => sink.m_MouseDownDelegate == value); }
    }

    public event DBGridEvents_MouseMoveEventHandler MouseMove
    {
      add { Advise(sink => sink.m_MouseMoveDelegate = value); }
      remove { Unadvise(sink => sink.m_MouseMoveDelegate == value); }
    }

    public event DBGridEvents_MouseUpEventHandler MouseUp
    {
      add { Advise(sink => sink.m_MouseUpDelegate = value); }
      remove { Unadvise(sink => sink.m_MouseUpDelegate == value); }
    }

    public event DBGridEvents_OnAddNewEventHandler OnAddNew
    {
      add { Advise(sink => sink.m_OnAddNewDelegate = value); }
      remove { Unadvise(sink => sink.m_OnAddNewDelegate == value); }
    }

    public event DBGridEvents_RowColChangeEventHandler RowColChange
    {
      add { Advise(sink => sink.m_RowColChangeDelegate = value); }
      remove { Unadvise(sink => sink.m_RowColChangeDelegate == value); }
    }

    public event DBGridEvents_RowResizeEventHandler RowResize
    {
      add { Advise(sink => sink.m_RowResizeDelegate = value); }
      remove { Unadvise(sink => sink.m_RowResizeDelegate == value); }
    }

    public event DBGridEvents_ScrollEventHandler Scroll
    {
      add { Advise(sink => sink.m_ScrollDelegate = value); }
      remove { Unadvise(sink => sink.m_ScrollDelegate == value); }
    }

    public event DBGridEvents_SelChangeEventHandler SelChange
    {
      add { Advise(sink => sink.m_SelChangeDelegate = value); }
      remove { Unadvise(sink => sink.m_SelChangeDelegate == value); }
    }

    public event DBGridEvents_SplitChangeEventHandler SplitChange
    {
      add { Advise(sink => sink.m_SplitChangeDelegate = value); }
      remove { Unadvise(sink => sink.m_SplitChangeDelegate == value); }
    }

    public event DBGridEvents_UnboundAddDataEventHandler UnboundAddData
    {
      add { Advise(sink => sink.m_UnboundAddDataDelegate = value); }
      remove { Unadvise(sink => sink.m_UnboundAddDataDelegate == value); }
    }

    public event DBGridEvents_UnboundDeleteRowEventHandler UnboundDeleteRow
    {
      add { Advise(sink => sink.m_UnboundDeleteRowDelegate = value); }
      remove { Unadvise(sink => sink.m_UnboundDeleteRowDelegate == value); }
    }

    public event DBGridEvents_UnboundGetRelativeBookmarkEventHandler UnboundGetRelativeBookmark
    {
      add { Advise(sink => sink.m_UnboundGetRelativeBookmarkDelegate = value); }
      remove { Unadvise(sink => sink.m_UnboundGetRelativeBookmarkDelegate == value); }
    }

    public event DBGridEvents_UnboundReadDataEventHandler UnboundReadData
    {
      add { Advise(sink => sink.m_UnboundReadDataDelegate = value); }
      remove { Unadvise(sink => sink.m_UnboundReadDataDelegate == value); }
    }

    public event DBGridEvents_UnboundWriteDataEventHandler UnboundWriteData
    {
      add { Advise(sink => sink.m_UnboundWriteDataDelegate = value); }
      remove { Unadvise(sink => sink.m_UnboundWriteDataDelegate == value); }
    }
  }
}
