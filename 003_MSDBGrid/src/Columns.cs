/*
 * Exposes a collection of Column objects as a dispatch-only COM interface: Count gives its size,
 * the indexer and get_Add return Column objects, Remove drops one, and GetEnumerator supports
 * foreach.
 */
namespace MSDBGrid
{
  using System;
  using System.Collections;
  using System.Runtime.CompilerServices;
  using System.Runtime.InteropServices;

  [TypeLibType(TypeLibTypeFlags.FDispatchable)]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  [Guid("00028C06-0000-0000-0000-000000000046")]
  [ComImport]
  public interface Columns
  {
    [DispId(2002)]
    int Count { [DispId(2002)] get; }

    /// <summary>
    /// DispId -4 is the standard new-enum ID; the custom marshaler wraps the returned IEnumVARIANT
    /// as a .NET IEnumerator.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(-4)]
    [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
    IEnumerator GetEnumerator();

    [DispId(0)]
    Column this[[In][MarshalAs(UnmanagedType.Struct)] object Index] { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [DispId(0)] [return: MarshalAs(UnmanagedType.Interface)] get; }

    /// <summary>
    /// Add is a parameterized property split in two; this setter and get_Add share DispId 2005, so
    /// get_Add(i) performs the property get with i.
    /// </summary>
    short Add { [DispId(2005)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.I2)] set; }

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(2005)]
    [SpecialName]
    [return: MarshalAs(UnmanagedType.Interface)]
    Column get_Add(short Index);

    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    [DispId(2006)]
    void Remove([In][MarshalAs(UnmanagedType.Struct)] object Index);
  }
}
