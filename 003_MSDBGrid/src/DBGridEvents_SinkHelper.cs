/*
 * Implements the DBGridEvents interface by forwarding each incoming event call to a matching
 * public delegate field, one field per event. Every method follows the same two steps: check
 * whether its field is null, and if it is not, invoke it with the same arguments. A null field
 * makes the event a silent no-op. Parameters declared ref are passed through as ref, so any value
 * a handler writes (a Cancel flag, a key code, a bookmark) goes back to the caller of the
 * interface method. ClassInterfaceType.None stops a class interface being generated, so COM
 * clients reach the object only through the interfaces it implements.
 */
namespace MSDBGrid
{
  using System.Runtime.InteropServices;

  /// <summary>
  /// Helper class which is used to sink events on CoClass DBGridClass.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  public sealed class DBGridEvents_SinkHelper : DBGridEvents
  {
    /// <summary>
    /// Each delegate field starts out null, so every event is ignored until some code assigns its
    /// field. The fields are public, so outside code can attach handlers directly, replace them
    /// with =, or chain several with +=.
    /// </summary>
    public DBGridEvents_OnAddNewEventHandler m_OnAddNewDelegate = null;
    public DBGridEvents_ButtonClickEventHandler m_ButtonClickDelegate = null;
    public DBGridEvents_ColEditEventHandler m_ColEditDelegate = null;
    public DBGridEvents_BeforeColEditEventHandler m_BeforeColEditDelegate = null;
    public DBGridEvents_AfterColEditEventHandler m_AfterColEditDelegate = null;
    public DBGridEvents_ErrorEventHandler m_ErrorDelegate = null;
    public DBGridEvents_UnboundDeleteRowEventHandler m_UnboundDeleteRowDelegate = null;
    public DBGridEvents_UnboundAddDataEventHandler m_UnboundAddDataDelegate = null;
    public DBGridEvents_UnboundWriteDataEventHandler m_UnboundWriteDataDelegate = null;
    public DBGridEvents_UnboundReadDataEventHandler m_UnboundReadDataDelegate = null;
    public DBGridEvents_UnboundGetRelativeBookmarkEventHandler m_UnboundGetRelativeBookmarkDelegate = null;
    public DBGridEvents_ChangeEventHandler m_ChangeDelegate = null;
    public DBGridEvents_KeyPressEventHandler m_KeyPressDelegate = null;
    public DBGridEvents_KeyDownEventHandler m_KeyDownDelegate = null;
    public DBGridEvents_KeyUpEventHandler m_KeyUpDelegate = null;
    public DBGridEvents_MouseUpEventHandler m_MouseUpDelegate = null;
    public DBGridEvents_MouseDownEventHandler m_MouseDownDelegate = null;
    public DBGridEvents_MouseMoveEventHandler m_MouseMoveDelegate = null;
    public DBGridEvents_SplitChangeEventHandler m_SplitChangeDelegate = null;
    public DBGridEvents_SelChangeEventHandler m_SelChangeDelegate = null;
    public DBGridEvents_ScrollEventHandler m_ScrollDelegate = null;
    public DBGridEvents_RowResizeEventHandler m_RowResizeDelegate = null;
    public DBGridEvents_RowColChangeEventHandler m_RowColChangeDelegate = null;
    public DBGridEvents_HeadClickEventHandler m_HeadClickDelegate = null;
    public DBGridEvents_ColResizeEventHandler m_ColResizeDelegate = null;
    public DBGridEvents_BeforeUpdateEventHandler m_BeforeUpdateDelegate = null;
    public DBGridEvents_BeforeInsertEventHandler m_BeforeInsertDelegate = null;
    public DBGridEvents_BeforeDeleteEventHandler m_BeforeDeleteDelegate = null;
    public DBGridEvents_BeforeColUpdateEventHandler m_BeforeColUpdateDelegate = null;
    public DBGridEvents_AfterUpdateEventHandler m_AfterUpdateDelegate = null;
    public DBGridEvents_AfterInsertEventHandler m_AfterInsertDelegate = null;
    public DBGridEvents_AfterDeleteEventHandler m_AfterDeleteDelegate = null;
    public DBGridEvents_AfterColUpdateEventHandler m_AfterColUpdateDelegate = null;
    public DBGridEvents_DblClickEventHandler m_DblClickDelegate = null;
    public DBGridEvents_ClickEventHandler m_ClickDelegate = null;
    /// <summary>
    /// Starts at 0, and no method in this class reads or writes it, so any other value it holds is
    /// assigned from outside.
    /// </summary>
    public int m_dwCookie = 0;

    /// <summary>
    /// The constructor is internal, so only code in this assembly can create a sink. It does no
    /// setup because every field already has its initial value.
    /// </summary>
    internal DBGridEvents_SinkHelper()
    {
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.OnAddNew()
    /// </summary>
    public void OnAddNew()
    {
      // Invoking a null delegate throws NullReferenceException, so each method checks its field
      // first. With no handler attached the event has no effect.
      if (m_OnAddNewDelegate != null)
        m_OnAddNewDelegate();
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.ButtonClick()
    /// </summary>
    public void ButtonClick(short ColIndex)
    {
      if (m_ButtonClickDelegate != null)
        m_ButtonClickDelegate(ColIndex);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.ColEdit()
    /// </summary>
    public void ColEdit(short ColIndex)
    {
      if (m_ColEditDelegate != null)
        m_ColEditDelegate(ColIndex);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.BeforeColEdit()
    /// </summary>
    public void BeforeColEdit(short ColIndex, short KeyAscii, ref short Cancel)
    {
      // Cancel is ref, so a handler can set it and the new value is returned to the grid. With no
      // handler, Cancel keeps the value it came in with. KeyAscii is passed by value here, so a
      // handler's change to it is not returned.
      if (m_BeforeColEditDelegate != null)
        m_BeforeColEditDelegate(ColIndex, KeyAscii, ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.AfterColEdit()
    /// </summary>
    public void AfterColEdit(short ColIndex)
    {
      if (m_AfterColEditDelegate != null)
        m_AfterColEditDelegate(ColIndex);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.Error()
    /// </summary>
    public void Error(short DataError, ref short Response)
    {
      // Response is ref, so the handler's value goes back to the caller. DataError is by value and
      // read-only for the handler.
      if (m_ErrorDelegate != null)
        m_ErrorDelegate(DataError, ref Response);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.UnboundDeleteRow()
    /// </summary>
    public void UnboundDeleteRow(ref object Bookmark)
    {
      // The bookmark object is passed by ref, so a handler may replace the reference and the
      // caller sees the new object.
      if (m_UnboundDeleteRowDelegate != null)
        m_UnboundDeleteRowDelegate(ref Bookmark);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.UnboundAddData()
    /// </summary>
    public void UnboundAddData(RowBuffer RowBuf, ref object NewRowBookmark)
    {
      // RowBuf is passed by value, but a handler can still change the object it refers to.
      // NewRowBookmark is ref, so a handler can supply a new bookmark object.
      if (m_UnboundAddDataDelegate != null)
        m_UnboundAddDataDelegate(RowBuf, ref NewRowBookmark);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.UnboundWriteData()
    /// </summary>
    public void UnboundWriteData(RowBuffer RowBuf, ref object WriteLocation)
    {
      // WriteLocation is ref, so a handler can replace it. RowBuf carries the row data as an
      // object reference.
      if (m_UnboundWriteDataDelegate != null)
        m_UnboundWriteDataDelegate(RowBuf, ref WriteLocation);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.UnboundReadData()
    /// </summary>
    public void UnboundReadData(RowBuffer RowBuf, ref object StartLocation, bool ReadPriorRows)
    {
      // StartLocation is ref, while ReadPriorRows is a plain bool the handler only reads. Its
      // value tells the handler which direction to read from StartLocation.
      if (m_UnboundReadDataDelegate != null)
        m_UnboundReadDataDelegate(RowBuf, ref StartLocation, ReadPriorRows);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.UnboundGetRelativeBookmark()
    /// </summary>
    public void UnboundGetRelativeBookmark(ref object StartLocation, int Offset, ref object NewLocation, ref int ApproximatePosition)
    {
      // Three of the four parameters are ref (StartLocation, NewLocation, ApproximatePosition), so
      // a handler can return values through all three. Offset is by value.
      if (m_UnboundGetRelativeBookmarkDelegate != null)
        m_UnboundGetRelativeBookmarkDelegate(ref StartLocation, Offset, ref NewLocation, ref ApproximatePosition);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.Change()
    /// </summary>
    public void Change()
    {
      if (m_ChangeDelegate != null)
        m_ChangeDelegate();
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.KeyPress()
    /// </summary>
    public void KeyPress(ref short KeyAscii)
    {
      // Unlike the KeyAscii argument of BeforeColEdit, KeyAscii here is ref, so a handler's change
      // to the key value goes back to the caller.
      if (m_KeyPressDelegate != null)
        m_KeyPressDelegate(ref KeyAscii);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.KeyDown()
    /// </summary>
    public void KeyDown(ref short KeyCode, short Shift)
    {
      // KeyCode is ref and Shift is by value, so only the key code a handler writes is returned.
      if (m_KeyDownDelegate != null)
        m_KeyDownDelegate(ref KeyCode, Shift);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.KeyUp()
    /// </summary>
    public void KeyUp(ref short KeyCode, short Shift)
    {
      // Same passing rules as KeyDown: a handler's change to KeyCode is returned, and Shift is
      // input only.
      if (m_KeyUpDelegate != null)
        m_KeyUpDelegate(ref KeyCode, Shift);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.MouseUp()
    /// </summary>
    public void MouseUp(short Button, short Shift, int X, int Y)
    {
      // All four arguments are by value, so no mouse event returns anything to the caller.
      if (m_MouseUpDelegate != null)
        m_MouseUpDelegate(Button, Shift, X, Y);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.MouseDown()
    /// </summary>
    public void MouseDown(short Button, short Shift, int X, int Y)
    {
      if (m_MouseDownDelegate != null)
        m_MouseDownDelegate(Button, Shift, X, Y);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.MouseMove()
    /// </summary>
    public void MouseMove(short Button, short Shift, int X, int Y)
    {
      if (m_MouseMoveDelegate != null)
        m_MouseMoveDelegate(Button, Shift, X, Y);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.SplitChange()
    /// </summary>
    public void SplitChange()
    {
      if (m_SplitChangeDelegate != null)
        m_SplitChangeDelegate();
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.SelChange()
    /// </summary>
    public void SelChange(ref short Cancel)
    {
      // If several handlers are chained on this delegate, they run in order on the same Cancel
      // variable. Each handler sees the value the previous one wrote, and the last write wins. For
      // example, if the first handler sets Cancel to 1 and the second sets it to 0, the caller
      // gets 0.
      if (m_SelChangeDelegate != null)
        m_SelChangeDelegate(ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.Scroll()
    /// </summary>
    public void Scroll(ref short Cancel)
    {
      if (m_ScrollDelegate != null)
        m_ScrollDelegate(ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.RowResize()
    /// </summary>
    public void RowResize(ref short Cancel)
    {
      if (m_RowResizeDelegate != null)
        m_RowResizeDelegate(ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.RowColChange()
    /// </summary>
    public void RowColChange(ref object LastRow, short LastCol)
    {
      // LastRow is a ref object, so a handler can replace it. LastCol is a by-value short.
      if (m_RowColChangeDelegate != null)
        m_RowColChangeDelegate(ref LastRow, LastCol);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.HeadClick()
    /// </summary>
    public void HeadClick(short ColIndex)
    {
      if (m_HeadClickDelegate != null)
        m_HeadClickDelegate(ColIndex);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.ColResize()
    /// </summary>
    public void ColResize(short ColIndex, ref short Cancel)
    {
      // ColIndex is input only. Cancel is ref and is returned after the handler runs.
      if (m_ColResizeDelegate != null)
        m_ColResizeDelegate(ColIndex, ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.BeforeUpdate()
    /// </summary>
    public void BeforeUpdate(ref short Cancel)
    {
      // A Cancel value written by a handler goes back to the caller. If no handler is attached, it
      // comes back exactly as passed in.
      if (m_BeforeUpdateDelegate != null)
        m_BeforeUpdateDelegate(ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.BeforeInsert()
    /// </summary>
    public void BeforeInsert(ref short Cancel)
    {
      if (m_BeforeInsertDelegate != null)
        m_BeforeInsertDelegate(ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.BeforeDelete()
    /// </summary>
    public void BeforeDelete(ref short Cancel)
    {
      if (m_BeforeDeleteDelegate != null)
        m_BeforeDeleteDelegate(ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.BeforeColUpdate()
    /// </summary>
    public void BeforeColUpdate(short ColIndex, ref object OldValue, ref short Cancel)
    {
      // Both OldValue and Cancel are ref, so a handler can change either, and both changes go back
      // to the caller.
      if (m_BeforeColUpdateDelegate != null)
        m_BeforeColUpdateDelegate(ColIndex, ref OldValue, ref Cancel);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.AfterUpdate()
    /// </summary>
    public void AfterUpdate()
    {
      // No arguments and no ref parameters, so a handler can only react and cannot return anything
      // to the caller.
      if (m_AfterUpdateDelegate != null)
        m_AfterUpdateDelegate();
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.AfterInsert()
    /// </summary>
    public void AfterInsert()
    {
      if (m_AfterInsertDelegate != null)
        m_AfterInsertDelegate();
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.AfterDelete()
    /// </summary>
    public void AfterDelete()
    {
      if (m_AfterDeleteDelegate != null)
        m_AfterDeleteDelegate();
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.AfterColUpdate()
    /// </summary>
    public void AfterColUpdate(short ColIndex)
    {
      // ColIndex is by value, so there is nothing to return.
      if (m_AfterColUpdateDelegate != null)
        m_AfterColUpdateDelegate(ColIndex);
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.DblClick()
    /// </summary>
    public void DblClick()
    {
      if (m_DblClickDelegate != null)
        m_DblClickDelegate();
    }

    /// <summary>
    /// Method DBGridEvents_SinkHelper.Click()
    /// </summary>
    public void Click()
    {
      // Works like every other method: the event is forwarded only when m_ClickDelegate is set.
      if (m_ClickDelegate != null)
        m_ClickDelegate();
    }
  }
}
