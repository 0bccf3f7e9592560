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
    /// DispId -552 is the standard AboutBox member for OLE controls.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(-552)]
    public virtual extern void AboutBox();

    /// <summary>
    /// Index is optional; when omitted the control is asked for the whole collection rather than
    /// one item.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(35)]
    [return: MarshalAs(UnmanagedType.IDispatch)]
    public virtual extern object get_Splits([In][Optional][MarshalAs(UnmanagedType.Struct)] object Index);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [SpecialName]
    [DispId(21)]
    [return: MarshalAs(UnmanagedType.Struct)]
    public virtual extern object get_SelBookmarks([In][Optional][MarshalAs(UnmanagedType.Struct)] object Index);

    /// <summary>
    /// X is in the same container coordinates as Column.Left.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(24)]
    public virtual extern short ColContaining([In] float X);

    /// <summary>
    /// RowNum is an int here while RowBookmark takes a short, so the two cannot share a row
    /// variable without a cast.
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

    /// <summary>
    /// Y uses the same container coordinates as Column.Top.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(28)]
    public virtual extern short RowContaining([In] float Y);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(29)]
    public virtual extern float RowTop([In] short RowNum);

    /// <summary>
    /// Cols and Rows are offsets, so negative values move the view back.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(30)]
    public virtual extern void Scroll([In] int Cols, [In] int Rows);

    /// <summary>
    /// DispId -550 is the standard Refresh member for OLE controls.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(-550)]
    public virtual extern void Refresh();

    /// <summary>
    /// Returns an OLE picture object, not a managed image; converting it needs extra interop.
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

    /// <summary>
    /// Both coordinates are needed because splits are located by point, not by column.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(83)]
    public virtual extern short SplitContaining([In] float X, [In] float Y);
  }
}
