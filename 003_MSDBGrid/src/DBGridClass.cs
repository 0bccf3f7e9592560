/*
 * Binds the grid ActiveX control as a COM coclass whose members have no managed bodies: each
 * extern method, property accessor and event is routed by the runtime to the underlying COM object
 * through the interface it implements. ClassInterfaceType.None stops a generated class interface,
 * so the members come from the three implemented interfaces. The TypeLib flags mark the class as
 * creatable, licensed and a control, and ComSourceInterfaces names DBGridEvents as the outgoing
 * interface behind the events at the end. Bookmarks travel as VARIANT objects through GetBookmark,
 * RowBookmark, SelBookmarks and the Bookmark property.
 */
namespace MSDBGrid
{
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

  [ComImport]
  [ClassInterface(ClassInterfaceType.None)]
  [ComSourceInterfaces("MSDBGrid.DBGridEvents\0\0")]
  [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
  [Guid("00028C00-0000-0000-0000-000000000046")]
  public partial class DBGridClass : IMsDgridCtrl, DBGrid, DBGridEvents_Event
  {
    /// <summary>
    /// Uses DispId -552, the standard OLE stock ID reserved for an about-box method.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(-552)]
    public virtual extern void AboutBox();

    /// <summary>
    /// Index is optional; a caller that omits it passes Type.Missing, which reaches the control as
    /// a missing-argument VARIANT. The result is typed only as IDispatch, so callers cast it to the
    /// interface they expect.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(35)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    public virtual extern object get_Splits([In][Optional][MarshalAs(UnmanagedType.Struct)] object Index);

    /// <summary>
    /// Unlike get_Splits and get_Columns, this returns a VARIANT rather than IDispatch, so the
    /// result is whatever object interop builds from that VARIANT.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(21)]
    [return: MarshalAs(UnmanagedType.Struct)]
    public virtual extern object get_SelBookmarks([In][Optional][MarshalAs(UnmanagedType.Struct)] object Index);

    /// <summary>
    /// Takes a horizontal position as a single-precision float and returns a 16-bit column number;
    /// RowContaining does the same for Y, and SplitContaining takes an X, Y pair.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(24)]
    public virtual extern short ColContaining([In] float X);

    /// <summary>
    /// Takes a 32-bit RowNum, while RowBookmark below takes a 16-bit one; both return the bookmark
    /// as a VARIANT object, the same form the Bookmark property and Column.CellText use.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(25)]
    [return: MarshalAs(UnmanagedType.Struct)]
    public virtual extern object GetBookmark([In] int RowNum);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(26)]
    public virtual extern void ReBind();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(27)]
    [return: MarshalAs(UnmanagedType.Struct)]
    public virtual extern object RowBookmark([In] short RowNum);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(28)]
    public virtual extern short RowContaining([In] float Y);

    /// <summary>
    /// Maps a 16-bit row number to a float position, the opposite direction of RowContaining's
    /// position-to-row lookup.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(29)]
    public virtual extern float RowTop([In] short RowNum);

    /// <summary>
    /// Implemented explicitly because the class also declares an event named Scroll, and C# forbids
    /// a method and an event with the same name in one type; callers reach this method by casting
    /// to IMsDgridCtrl.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(30)]
    extern void IMsDgridCtrl.Scroll([In] int Cols, [In] int Rows);

    /// <summary>
    /// DispId -550 is the standard OLE stock ID for a Refresh method.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(-550)]
    public virtual extern void Refresh();

    /// <summary>
    /// Returns the picture as a stdole.IPictureDisp interface pointer; ComAliasName only records
    /// the type-library alias of that type.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(36)]
    [return: MarshalAs(UnmanagedType.Interface)]
    [return: ComAliasName("stdole.IPictureDisp")]
    public virtual extern stdole.IPictureDisp CaptureImage();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(76)]
    public virtual extern void ClearSelCols();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(77)]
    public virtual extern void ClearFields();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(89)]
    public virtual extern void HoldFields();

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(83)]
    public virtual extern short SplitContaining([In] float X, [In] float Y);

    /// <summary>
    /// Has the same optional-index, IDispatch-returning shape as get_Splits, so the result must be
    /// cast before its members can be called early-bound.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(8)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    public virtual extern object get_Columns([In][Optional][MarshalAs(UnmanagedType.Struct)] object Index);

    /// <summary>
    /// Each property repeats its DispId on both accessors so get and set reach one dispatch member;
    /// properties that declare only get, such as hWnd, VisibleRows or ErrorText, are read-only to
    /// callers.
    /// </summary>
    [DispId(1)]
    public virtual extern bool AllowDelete { [DispId(1)] get; [DispId(1)] set; }
    [DispId(2)]
    public virtual extern bool AllowAddNew { [DispId(2)] get; [DispId(2)] set; }
    [DispId(3)]
    public virtual extern bool AllowRowSizing { [DispId(3)] get; [DispId(3)] set; }
    [DispId(4)]
    public virtual extern bool AllowUpdate { [DispId(4)] get; [DispId(4)] set; }
    /// <summary>
    /// Negative DispIds here and further down (-520, -504, -514, -515, -501, -513, -518, -512) are
    /// the standard OLE stock property IDs, so containers recognise them as the usual stock
    /// properties.
    /// </summary>
    [DispId(-520)]
    public virtual extern enumAppearanceConstants Appearance { [DispId(-520)] get; [DispId(-520)] set; }
    [DispId(-504)]
    public virtual extern enumBorderStyleConstants BorderStyle { [DispId(-504)] get; [DispId(-504)] set; }
    /// <summary>
    /// Takes and returns an untyped VARIANT object rather than a row number, in the same marshaled
    /// form GetBookmark and RowBookmark produce.
    /// </summary>
    [DispId(5)]
    public virtual extern object Bookmark { [DispId(5)] get; [DispId(5)] set; }
    /// <summary>
    /// Row and column positions in this class are 16-bit shorts, so they cover -32768 to 32767,
    /// while ApproxCount, GetBookmark's RowNum, SelStart and SelLength are 32-bit ints.
    /// </summary>
    [DispId(6)]
    public virtual extern short Col { [DispId(6)] get; [DispId(6)] set; }
    [DispId(7)]
    public virtual extern bool ColumnHeaders { [DispId(7)] get; [DispId(7)] set; }
    [DispId(72)]
    public virtual extern bool CurrentCellVisible { [DispId(72)] get; [DispId(72)] set; }
    [DispId(64)]
    public virtual extern bool CurrentCellModified { [DispId(64)] get; [DispId(64)] set; }
    [DispId(70)]
    public virtual extern bool DataChanged { [DispId(70)] get; [DispId(70)] set; }
    [DispId(37)]
    public virtual extern enumDataModeConstants DataMode { [DispId(37)] get; [DispId(37)] set; }
    [DispId(9)]
    public virtual extern ICursor DataSource { [DispId(9)] get; [DispId(9)] set; }
    [DispId(10)]
    public virtual extern float DefColWidth { [DispId(10)] get; [DispId(10)] set; }
    [DispId(63)]
    public virtual extern bool EditActive { [DispId(63)] get; [DispId(63)] set; }
    [DispId(-514)]
    public virtual extern bool Enabled { [DispId(-514)] get; [DispId(-514)] set; }
    /// <summary>
    /// FirstRow is a VARIANT object, unlike the short Row and LeftCol properties, so reading it
    /// gives back whatever value type the control supplies.
    /// </summary>
    [DispId(22)]
    public virtual extern object FirstRow { [DispId(22)] get; [DispId(22)] set; }
    [DispId(11)]
    public virtual extern stdole.IFontDisp HeadFont { [DispId(11)] get; [DispId(11)] set; }
    /// <summary>
    /// Line counts are floats, so fractional values can be passed through to the control.
    /// </summary>
    [DispId(12)]
    public virtual extern float HeadLines { [DispId(12)] get; [DispId(12)] set; }
    /// <summary>
    /// Both window handles come back as 32-bit ints and have no setter.
    /// </summary>
    [DispId(-515)]
    public virtual extern int hWnd { [DispId(-515)] get; }
    [DispId(40)]
    public virtual extern int hWndEditor { [DispId(40)] get; }
    [DispId(74)]
    public virtual extern bool MarqueeUnique { [DispId(74)] get; [DispId(74)] set; }
    [DispId(75)]
    public virtual extern enumMarqueeStyleConstants MarqueeStyle { [DispId(75)] get; [DispId(75)] set; }
    [DispId(13)]
    public virtual extern bool RecordSelectors { [DispId(13)] get; [DispId(13)] set; }
    [DispId(14)]
    public virtual extern short Row { [DispId(14)] get; [DispId(14)] set; }
    [DispId(15)]
    public virtual extern enumDividerStyleConstants RowDividerStyle { [DispId(15)] get; [DispId(15)] set; }
    [DispId(16)]
    public virtual extern float RowHeight { [DispId(16)] get; [DispId(16)] set; }
    [DispId(32)]
    public virtual extern enumScrollBarsConstants ScrollBars { [DispId(32)] get; [DispId(32)] set; }
    [DispId(65)]
    public virtual extern int SelLength { [DispId(65)] get; [DispId(65)] set; }
    [DispId(66)]
    public virtual extern int SelStart { [DispId(66)] get; [DispId(66)] set; }
    [DispId(67)]
    public virtual extern string SelText { [DispId(67)] get; [DispId(67)] set; }
    [DispId(17)]
    public virtual extern short SelStartCol { [DispId(17)] get; [DispId(17)] set; }
    [DispId(18)]
    public virtual extern short SelEndCol { [DispId(18)] get; [DispId(18)] set; }
    [DispId(43)]
    public virtual extern short Split { [DispId(43)] get; [DispId(43)] set; }
    [DispId(33)]
    public virtual extern short VisibleCols { [DispId(33)] get; }
    [DispId(19)]
    public virtual extern short VisibleRows { [DispId(19)] get; }
    /// <summary>
    /// Colors are 32-bit unsigned values, the width of the OLE_COLOR type used by the stock
    /// BackColor and ForeColor IDs.
    /// </summary>
    [DispId(-501)]
    public virtual extern uint BackColor { [DispId(-501)] get; [DispId(-501)] set; }
    [DispId(-513)]
    public virtual extern uint ForeColor { [DispId(-513)] get; [DispId(-513)] set; }
    [DispId(-518)]
    public virtual extern string Caption { [DispId(-518)] get; [DispId(-518)] set; }
    [DispId(-512)]
    public virtual extern stdole.IFontDisp Font { [DispId(-512)] get; [DispId(-512)] set; }
    [DispId(23)]
    public virtual extern short LeftCol { [DispId(23)] get; [DispId(23)] set; }
    [DispId(47)]
    public virtual extern bool AllowArrows { [DispId(47)] get; [DispId(47)] set; }
    [DispId(49)]
    public virtual extern bool TabAcrossSplits { [DispId(49)] get; [DispId(49)] set; }
    [DispId(50)]
    public virtual extern enumTabActionConstants TabAction { [DispId(50)] get; [DispId(50)] set; }
    [DispId(51)]
    public virtual extern bool WrapCellPointer { [DispId(51)] get; [DispId(51)] set; }
    [DispId(81)]
    public virtual extern int ApproxCount { [DispId(81)] get; [DispId(81)] set; }
    [DispId(82)]
    public virtual extern string ErrorText { [DispId(82)] get; }
    [DispId(84)]
    public virtual extern enumAddNewModeConstants AddNewMode { [DispId(84)] get; }
    /// <summary>
    /// DispId 0 makes Text the control's default value, the member used when a late-bound caller
    /// reads or assigns the control object itself.
    /// </summary>
    [DispId(0)]
    public virtual extern string Text { [DispId(0)] get; [DispId(0)] set; }

    /// <summary>
    /// These 35 events have no managed bodies; adding a handler makes the runtime subscribe through
    /// the control's connection point for the DBGridEvents source interface named on the class, and
    /// each handler's delegate type defines its arguments.
    /// </summary>
    public virtual extern event DBGridEvents_AfterColEditEventHandler AfterColEdit;
    public virtual extern event DBGridEvents_AfterColUpdateEventHandler AfterColUpdate;
    public virtual extern event DBGridEvents_AfterDeleteEventHandler AfterDelete;
    public virtual extern event DBGridEvents_AfterInsertEventHandler AfterInsert;
    public virtual extern event DBGridEvents_AfterUpdateEventHandler AfterUpdate;
    public virtual extern event DBGridEvents_BeforeColEditEventHandler BeforeColEdit;
    public virtual extern event DBGridEvents_BeforeColUpdateEventHandler BeforeColUpdate;
    public virtual extern event DBGridEvents_BeforeDeleteEventHandler BeforeDelete;
    public virtual extern event DBGridEvents_BeforeInsertEventHandler BeforeInsert;
    public virtual extern event DBGridEvents_BeforeUpdateEventHandler BeforeUpdate;
    public virtual extern event DBGridEvents_ButtonClickEventHandler ButtonClick;
    public virtual extern event DBGridEvents_ChangeEventHandler Change;
    public virtual extern event DBGridEvents_ClickEventHandler Click;
    public virtual extern event DBGridEvents_ColEditEventHandler ColEdit;
    public virtual extern event DBGridEvents_ColResizeEventHandler ColResize;
    public virtual extern event DBGridEvents_DblClickEventHandler DblClick;
    public virtual extern event DBGridEvents_ErrorEventHandler Error;
    public virtual extern event DBGridEvents_HeadClickEventHandler HeadClick;
    public virtual extern event DBGridEvents_KeyDownEventHandler KeyDown;
    public virtual extern event DBGridEvents_KeyPressEventHandler KeyPress;
    public virtual extern event DBGridEvents_KeyUpEventHandler KeyUp;
    public virtual extern event DBGridEvents_MouseDownEventHandler MouseDown;
    public virtual extern event DBGridEvents_MouseMoveEventHandler MouseMove;
    public virtual extern event DBGridEvents_MouseUpEventHandler MouseUp;
    public virtual extern event DBGridEvents_OnAddNewEventHandler OnAddNew;
    public virtual extern event DBGridEvents_RowColChangeEventHandler RowColChange;
    public virtual extern event DBGridEvents_RowResizeEventHandler RowResize;
    public virtual extern event DBGridEvents_ScrollEventHandler Scroll;
    public virtual extern event DBGridEvents_SelChangeEventHandler SelChange;
    public virtual extern event DBGridEvents_SplitChangeEventHandler SplitChange;
    public virtual extern event DBGridEvents_UnboundAddDataEventHandler UnboundAddData;
    public virtual extern event DBGridEvents_UnboundDeleteRowEventHandler UnboundDeleteRow;
    public virtual extern event DBGridEvents_UnboundGetRelativeBookmarkEventHandler UnboundGetRelativeBookmark;
    public virtual extern event DBGridEvents_UnboundReadDataEventHandler UnboundReadData;
    public virtual extern event DBGridEvents_UnboundWriteDataEventHandler UnboundWriteData;
  }
}
