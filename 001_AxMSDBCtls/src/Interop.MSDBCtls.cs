#pragma warning disable 1591

namespace MSDBCtls
{
  using System;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

  /// <summary>
  /// Dispatch interface of the data-bound combo; every member is reached by its DispId, which is
  /// the one of the AxDBCombo member that forwards to it.
  /// </summary>
  [ComImport]
  [Guid("FAEEE763-117E-101B-8933-08002B2F4F5A")]
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FHidden)]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  public interface IDBCombo
  {
    /// <summary>
    /// DispId 0 is the default member, so reading the control as a plain value gives defText.
    /// </summary>
    [DispId(0)]
    string defText { [DispId(0)] get; [DispId(0)] set; }

    [DispId(1)]
    string ListField { [DispId(1)] get; [DispId(1)] set; }

    [DispId(2)]
    string BoundText { [DispId(2)] get; [DispId(2)] set; }

    [DispId(3)]
    string BoundColumn { [DispId(3)] get; [DispId(3)] set; }

    /// <summary>
    /// Takes a StyleConstants value; that enum holds 0 to 2.
    /// </summary>
    [DispId(4)]
    StyleConstants Style { [DispId(4)] get; [DispId(4)] set; }

    [DispId(5)]
    MousePointerConstants MousePointer { [DispId(5)] get; [DispId(5)] set; }

    [DispId(6)]
    bool Locked { [DispId(6)] get; [DispId(6)] set; }

    [DispId(7)]
    stdole.IPictureDisp MouseIcon { [DispId(7)] get; [DispId(7)] set; }

    [DispId(8)]
    bool IntegralHeight { [DispId(8)] get; [DispId(8)] set; }

    [DispId(9)]
    int SelStart { [DispId(9)] get; [DispId(9)] set; }

    [DispId(10)]
    int SelLength { [DispId(10)] get; [DispId(10)] set; }

    [DispId(11)]
    string SelText { [DispId(11)] get; [DispId(11)] set; }

    [DispId(12)]
    MatchEntryConstants MatchEntry { [DispId(12)] get; [DispId(12)] set; }

    /// <summary>
    /// Get-only, as are VisibleCount, MatchedWithList and Hwnd; the interface gives no setter for
    /// them.
    /// </summary>
    [DispId(13)]
    object SelectedItem { [DispId(13)] get; }

    [DispId(14)]
    short VisibleCount { [DispId(14)] get; }

    [DispId(15)]
    string Text { [DispId(15)] get; [DispId(15)] set; }

    [DispId(16)]
    IRowCursor RowSource { [DispId(16)] get; [DispId(16)] set; }

    /// <summary>
    /// BackColor, ForeColor, Font, Enabled and Hwnd use the negative DispIds that OLE reserves for
    /// stock properties.
    /// </summary>
    [DispId(-501)]
    uint BackColor { [DispId(-501)] get; [DispId(-501)] set; }

    [DispId(-513)]
    uint ForeColor { [DispId(-513)] get; [DispId(-513)] set; }

    /// <summary>
    /// The OLE font object from stdole, not a System.Drawing.Font; MouseIcon likewise takes an OLE
    /// picture.
    /// </summary>
    [DispId(-512)]
    stdole.IFontDisp Font { [DispId(-512)] get; [DispId(-512)] set; }

    [DispId(-514)]
    bool Enabled { [DispId(-514)] get; [DispId(-514)] set; }

    [DispId(19)]
    bool MatchedWithList { [DispId(19)] get; }

    [DispId(20)]
    AppearanceConstants Appearance { [DispId(20)] get; [DispId(20)] set; }

    [DispId(-515)]
    int Hwnd { [DispId(-515)] get; }

    [DispId(-611)]
    bool RightToLeft { [DispId(-611)] get; [DispId(-611)] set; }

    /// <summary>
    /// DispIds belong to one interface: 1550 and 1551 here name OLEDragMode and OLEDropMode, while
    /// the same numbers in DDBComboEvents name OLEStartDrag and OLEGiveFeedback, and 1552 is both
    /// OLEDrag and OLESetData.
    /// </summary>
    [DispId(1550)]
    OLEDragConstants OLEDragMode { [DispId(1550)] get; [DispId(1550)] set; }

    [DispId(1551)]
    OLEDropConstants OLEDropMode { [DispId(1551)] get; [DispId(1551)] set; }

    [DispId(100)]
    short CacheUp { [DispId(100)] get; [DispId(100)] set; }

    [DispId(101)]
    short CacheDown { [DispId(101)] get; [DispId(101)] set; }

    [DispId(102)]
    bool SmoothScroll { [DispId(102)] get; [DispId(102)] set; }

    /// <summary>
    /// Starts a drag from code, the path OLEDragMode 0 (manual) relies on.
    /// </summary>
    [DispId(1552)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OLEDrag();

    /// <summary>
    /// Refresh and AboutBox carry the stock method DispIds -550 and -552.
    /// </summary>
    [DispId(-550)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Refresh();

    [DispId(-552)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void AboutBox();

    /// <summary>
    /// SpecialName with the get_ prefix exposes VisibleItems as an indexed property read; MarshalAs
    /// Struct returns the VARIANT as an object, and nIndex picks the entry.
    /// </summary>
    [DispId(17)]
    [SpecialName]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object get_VisibleItems([In] short nIndex);

    [DispId(18)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void ReFill();
  }

  /// <summary>
  /// Event interface of the data-bound combo; the stock events keep their negative DispIds.
  /// </summary>
  [ComImport]
  [Guid("FAEEE761-117E-101B-8933-08002B2F4F5A")]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  public interface DDBComboEvents
  {
    /// <summary>
    /// DispIds -600 to -607 are the stock OLE event numbers for click, double click, key down, key
    /// press, key up, mouse down, mouse move and mouse up, in that order.
    /// </summary>
    [DispId(-600)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Click([In] [Out] ref short Area);

    [DispId(-601)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DblClick([In] [Out] ref short Area);

    /// <summary>
    /// KeyCode is in-out while Shift is by value; the wrapper mirrors this by copying back only
    /// keyCode.
    /// </summary>
    [DispId(-602)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void KeyDown([In] [Out] ref short KeyCode, short Shift);

    [DispId(-603)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void KeyPress([In] [Out] ref short KeyAscii);

    [DispId(-604)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void KeyUp([In] [Out] ref short KeyCode, short Shift);

    [DispId(-605)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [DispId(-606)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    [DispId(-607)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);

    /// <summary>
    /// Change has no arguments and a positive DispId of its own, unlike the stock events above.
    /// </summary>
    [DispId(1)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Change();

    /// <summary>
    /// The OLE events pass the effect values by reference: what the handler leaves in them is
    /// what the control does with the drag.
    /// </summary>
    [DispId(1550)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OLEStartDrag([MarshalAs(UnmanagedType.IDispatch)] [In] [Out] ref object Data, [In] [Out] ref int AllowedEffects);

    [DispId(1551)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OLEGiveFeedback([In] [Out] ref int Effect, [In] [Out] ref bool DefaultCursors);

    [DispId(1552)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OLESetData([MarshalAs(UnmanagedType.IDispatch)] [In] [Out] ref object Data, [In] [Out] ref short DataFormat);

    [DispId(1553)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OLECompleteDrag([In] [Out] ref int Effect);

    /// <summary>
    /// Every parameter is in-out, including the position and button state.
    /// </summary>
    [DispId(1554)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OLEDragOver([MarshalAs(UnmanagedType.IDispatch)] [In] [Out] ref object Data, [In] [Out] ref int Effect, [In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float X, [In] [Out] ref float Y, [In] [Out] ref short State);

    [DispId(1555)]
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OLEDragDrop([MarshalAs(UnmanagedType.IDispatch)] [In] [Out] ref object Data, [In] [Out] ref int Effect, [In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float X, [In] [Out] ref float Y);
  }

  /// <summary>
  /// The row source cursor the combo fills its list from; the combo only hands it on.
  /// </summary>
  [ComImport]
  [Guid("9F6AA700-D188-11CD-AD48-00AA003C9CB6")]
  [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
  public interface IRowCursor
  {
  }

  /// <summary>
  /// Flat or three-dimensional drawing of the control.
  /// </summary>
  public enum AppearanceConstants
  {
    dbcFlat = 0,
    dbc3D = 1,
  }

  /// <summary>
  /// How typed keys pick a list item: by first letter, or by the whole typed text.
  /// </summary>
  public enum MatchEntryConstants
  {
    /// <summary>
    /// MatchEntry on IDBCombo takes one of these two values.
    /// </summary>
    dblBasicMatching = 0,
    dblExtendedMatching = 1,
  }

  /// <summary>
  /// The mouse pointer shown over the control; 99 uses MouseIcon.
  /// </summary>
  public enum MousePointerConstants
  {
    dbcDefault = 0,
    dbcArrow = 1,
    dbcCross = 2,
    dbcIBeam = 3,
    dbcIcon = 4,
    dbcSize = 5,
    dbcSizeNESW = 6,
    dbcSizeNS = 7,
    dbcSizeNWSE = 8,
    dbcSizeEW = 9,
    dbcUpArrow = 10,
    dbcHourglass = 11,
    dbcNoDrop = 12,
    dbcArrowHourglass = 13,
    dbcArrowQuestion = 14,
    dbcSizeAll = 15,
    dbcCustom = 99,
  }

  /// <summary>
  /// Whether an OLE drag starts only from code (OLEDrag) or by itself.
  /// </summary>
  public enum OLEDragConstants
  {
    dbcOLEDragManual = 0,
    dbcOLEDragAutomatic = 1,
  }

  /// <summary>
  /// Whether the control takes OLE drops, and who handles them.
  /// </summary>
  public enum OLEDropConstants
  {
    dbcOLEDropNone = 0,
    dbcOLEDropManual = 1,
    dbcOLEDropAutomatic = 2,
  }

  /// <summary>
  /// The three combo styles.
  /// </summary>
  public enum StyleConstants
  {
    dbcDropdownCombo = 0,
    dbcSimpleCombo = 1,
    dbcDropdownList = 2,
  }
}
