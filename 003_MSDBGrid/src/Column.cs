/*
 * Describes one grid column as a dispatch-only COM interface, so every property and method call
 * goes through IDispatch, matched by the DispId shown. Layout, binding and editing settings are
 * properties, while CellText and CellValue read one cell picked by a bookmark VARIANT. Text,
 * DispId 0, is also the default member.
 */
namespace MSDBGrid
{
  using System;
  using System.Reflection;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

  [TypeLibType(TypeLibTypeFlags.FDispatchable)]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [Guid("00028C07-0000-0000-0000-000000000046")]
  [DefaultMember("Text")]
  [ComImport]
  public interface Column
  {
    /// <summary>
    /// Each accessor repeats the property's DispId, so get and set reach the same dispatch member
    /// and differ only in invoke kind.
    /// </summary>
    [DispId(1)]
    enumAlignmentConstants Alignment { [DispId(1)] get; [DispId(1)] set; }

    [DispId(2)]
    bool AllowSizing { [DispId(2)] get; [DispId(2)] set; }

    [DispId(4)]
    enumDividerStyleConstants DividerStyle { [DispId(4)] get; [DispId(4)] set; }

    [DispId(5)]
    string Caption { [DispId(5)] get; [DispId(5)] set; }

    [DispId(35)]
    bool DataChanged { [DispId(35)] get; }

    [DispId(8)]
    string DataField { [DispId(8)] get; [DispId(8)] set; }

    [DispId(9)]
    object DefaultValue { [DispId(9)] [return: MarshalAs(UnmanagedType.Struct)] get; [DispId(9)] [param: In, MarshalAs(UnmanagedType.Struct)] set; }

    [DispId(14)]
    short ColIndex { [DispId(14)] get; }

    [DispId(15)]
    [ComAliasName("stdole.OLE_XPOS_CONTAINER")]
    float Left { [DispId(15)] get; }

    [DispId(16)]
    bool Locked { [DispId(16)] get; [DispId(16)] set; }

    [DispId(17)]
    string NumberFormat { [DispId(17)] get; [DispId(17)] set; }

    /// <summary>
    /// Marshals the bookmark as a VARIANT, the same form GetBookmark and RowBookmark return, and
    /// gets that row's cell back as a BSTR string; CellValue below returns the same cell as a
    /// VARIANT.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(6)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string CellText([In][MarshalAs(UnmanagedType.Struct)] object Bookmark);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(7)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object CellValue([In][MarshalAs(UnmanagedType.Struct)] object Bookmark);

    /// <summary>
    /// DefaultMember("Text") on the interface and DispId 0 here both direct default-member access
    /// to Text.
    /// </summary>
    [DispId(0)]
    string Text { [DispId(0)] get; [DispId(0)] set; }

    [ComAliasName("stdole.OLE_YPOS_CONTAINER")]
    [DispId(20)]
    float Top { [DispId(20)] get; }

    [DispId(21)]
    object Value { [DispId(21)] [return: MarshalAs(UnmanagedType.Struct)] get; [DispId(21)] [param: In, MarshalAs(UnmanagedType.Struct)] set; }

    [DispId(22)]
    bool Visible { [DispId(22)] get; [DispId(22)] set; }

    [ComAliasName("stdole.OLE_XSIZE_CONTAINER")]
    [DispId(23)]
    float Width { [DispId(23)] get; [DispId(23)] set; }

    [DispId(37)]
    bool WrapText { [DispId(37)] get; [DispId(37)] set; }

    [DispId(40)]
    bool Button { [DispId(40)] get; [DispId(40)] set; }
  }
}
