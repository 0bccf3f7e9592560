/*
 * Declares managed views of a COM data-grid control's dispatch interfaces, plus the enumerations
 * their properties use, so .NET code can drive the control through late-bound IDispatch calls.
 * Each interface is marked ComImport and InterfaceIsIDispatch, so a member call becomes an
 * IDispatch invocation keyed by its DispId rather than a vtable slot. Member order is therefore
 * free, but every DispId has to agree with what the control answers to. IMsDgridCtrl is the entry
 * point: its Splits, SelBookmarks and Columns accessors hand back untyped COM objects, which
 * callers cast to this file's interfaces where one fits. Splits then yields typed Split objects,
 * and RowBuffer exposes rows, bookmarks and cell values by index. The hidden underscore enums and
 * the public dbg-prefixed enums at the end carry the same numbers.
 */
namespace MSDBGrid
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// Collection of selected-row bookmarks. Because members are resolved by DispId through
    /// IDispatch, the number on each member decides which control member runs, not its position.
    /// Add, Remove and Count use 2005, 2006 and 2002, the same ids as the Splits collection below.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00028C0B-0000-0000-0000-000000000046")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface SelBookmarks
    {
        
        /// <summary>
        /// DispId 0 is the dispatch default member, which is what lets the collection be used as a
        /// C# indexer. Both Index and the result travel as VARIANTs, so the caller may pass a
        /// number and gets back an untyped boxed object.
        /// </summary>
        [DispIdAttribute(0)]
        object this[[InAttribute()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index]
        {
            [DispIdAttribute(0)]
            [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
        }
        
        /// <summary>
        /// Bookmark is sent as a VARIANT. Passing the object the control itself returned, for
        /// instance from GetBookmark, keeps it in the form the control produced instead of a
        /// hand-built value.
        /// </summary>
        [DispIdAttribute(2005)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Add([InAttribute()]
        [MarshalAs(UnmanagedType.Struct)]
        object Bookmark);
        
        [DispIdAttribute(2006)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Remove([InAttribute()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index);
        
        [DispIdAttribute(2002)]
        int Count
        {
            [DispIdAttribute(2002)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// DispId -4 is the standard id for _NewEnum. The control returns an IEnumVARIANT, and
        /// EnumeratorToEnumVariantMarshaler wraps it as an IEnumerator so foreach can walk the
        /// collection, each element arriving as an object converted from a VARIANT. The marshaler
        /// is named by a full assembly-qualified type string, which has to resolve at run time for
        /// the call to marshal.
        /// </summary>
        [DispIdAttribute(-4)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f" +
            "11d50a3a")]
        IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// Collection of the grid's splits, reached through IDispatch like the others. Its indexer
    /// returns the typed Split interface instead of a raw object, so the runtime performs the
    /// interface conversion on return.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00028C09-0000-0000-0000-000000000046")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Splits
    {
        
        /// <summary>
        /// Default member (DispId 0). The result is marshaled as an interface pointer typed Split,
        /// so no cast is needed by the caller. The index itself is a VARIANT, so a boxed number can
        /// be passed.
        /// </summary>
        [DispIdAttribute(0)]
        Split this[[InAttribute()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index]
        {
            [DispIdAttribute(0)]
            [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// get_Add sends a 16-bit Index to DispId 2005 and returns the Split interface the control
        /// hands back. SpecialName marks it as an accessor-style member rather than an ordinary
        /// method.
        /// </summary>
        [DispIdAttribute(2005)]
        [SpecialName()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Split get_Add(short Index);
        
        short Add
        {
            [DispIdAttribute(2005)]
            [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Index is a VARIANT, so removal can be requested with the same kind of value the indexer
        /// accepts.
        /// </summary>
        [DispIdAttribute(2006)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Remove([InAttribute()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index);
        
        [DispIdAttribute(2002)]
        int Count
        {
            [DispIdAttribute(2002)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same enumeration hookup as SelBookmarks: DispId -4 plus the enumerator marshaler. A
        /// foreach over Splits yields each element as object, and callers cast it to Split.
        /// </summary>
        [DispIdAttribute(-4)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f" +
            "11d50a3a")]
        IEnumerator GetEnumerator();
    }
    
    /// <summary>
    /// One split of the grid, covering its layout, selection, scrolling and column access. Its
    /// DispIds are numbered independently of IMsDgridCtrl, so a member with the same name can carry
    /// a different id on each interface. For example, CurrentCellVisible is 33 here and 72 on the
    /// control, and MarqueeStyle is 31 here and 75 there.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00028C0C-0000-0000-0000-000000000046")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Split
    {
        
        /// <summary>
        /// bool properties on a dispatch interface marshal as VARIANT_BOOL, so true and false cross
        /// to COM as -1 and 0.
        /// </summary>
        [DispIdAttribute(1)]
        bool Locked
        {
            [DispIdAttribute(1)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(1)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(2)]
        short Index
        {
            [DispIdAttribute(2)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispIdAttribute(3)]
        short ScrollGroup
        {
            [DispIdAttribute(3)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(3)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Typed with the hidden enumMarqueeStyleConstants, whose numbers match the public
        /// MarqueeStyleConstants. A value of either enum can be cast to the other:
        /// (enumMarqueeStyleConstants)MarqueeStyleConstants.dbgHighlightRow gives _HighlightRow,
        /// both 3.
        /// </summary>
        [DispIdAttribute(31)]
        enumMarqueeStyleConstants MarqueeStyle
        {
            [DispIdAttribute(31)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(31)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(4)]
        bool AllowSizing
        {
            [DispIdAttribute(4)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(4)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(5)]
        bool AllowFocus
        {
            [DispIdAttribute(5)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(5)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Uses enumSplitSizeModeConstants, whose values 0 to 2 line up with the public
        /// SplitSizeModeConstants.
        /// </summary>
        [DispIdAttribute(7)]
        enumSplitSizeModeConstants SizeMode
        {
            [DispIdAttribute(7)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(7)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Size travels as a VARIANT object, so a boxed int, short or float can be written, and the
        /// value read back may be boxed as a different numeric type. Unbox it with Convert rather
        /// than a direct cast: a direct (int) cast on a boxed float throws InvalidCastException.
        /// </summary>
        [DispIdAttribute(6)]
        object Size
        {
            [DispIdAttribute(6)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(6)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(15)]
        bool AllowRowSizing
        {
            [DispIdAttribute(15)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(15)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(16)]
        bool RecordSelectors
        {
            [DispIdAttribute(16)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(16)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(17)]
        enumScrollBarsConstants ScrollBars
        {
            [DispIdAttribute(17)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(17)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Exchanged as a plain int tagged with the OLE_HANDLE alias. No handle type or lifetime
        /// handling is applied on the managed side.
        /// </summary>
        [DispIdAttribute(515)]
        [ComAliasNameAttribute("stdole.OLE_HANDLE")]
        int _ColumnProps
        {
            [DispIdAttribute(515)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(515)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(33)]
        bool CurrentCellVisible
        {
            [DispIdAttribute(33)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(33)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// FirstRow is an untyped VARIANT, so the boxed value read here can be stored and written
        /// back unchanged.
        /// </summary>
        [DispIdAttribute(34)]
        object FirstRow
        {
            [DispIdAttribute(34)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(34)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(35)]
        short LeftCol
        {
            [DispIdAttribute(35)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(35)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// SelStartCol and SelEndCol on a split use their own DispIds, 36 and 37, separate from the
        /// control-level pair at 17 and 18.
        /// </summary>
        [DispIdAttribute(36)]
        short SelStartCol
        {
            [DispIdAttribute(36)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(36)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(37)]
        short SelEndCol
        {
            [DispIdAttribute(37)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(37)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// IndexerName renames the emitted indexer to Columns, so C# code writes split[i] while
        /// reflection and other languages see a member named Columns. The optional VARIANT index
        /// and the IDispatch result mean the caller gets back an untyped COM object and must cast
        /// it or use dynamic to reach its members.
        /// </summary>
        [DispIdAttribute(10)]
        [IndexerName("Columns")]
        object this[[InAttribute()]
        [Optional()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index]
        {
            [DispIdAttribute(10)]
            [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            get;
        }
        
        /// <summary>
        /// Split-level method at DispId 38. The control interface has its own ClearSelCols at
        /// DispId 76, so the two are separate calls to separate members.
        /// </summary>
        [DispIdAttribute(38)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ClearSelCols();
    }

    /// <summary>
    /// Hidden in the type library by FHidden. Values 0 through 6 mirror MarqueeStyleConstants one
    /// for one; keep both in step if either changes, because casting between them relies on the
    /// shared numbers.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumMarqueeStyleConstants
    {
        
        _DottedCellBorder = 0,
        
        _SolidCellBorder = 1,
        
        _HighlightCell = 2,
        
        _HighlightRow = 3,
        
        _HighlightRowRaiseCell = 4,
        
        _NoMarquee = 5,
        
        _FloatingEditor = 6,
    }

    /// <summary>
    /// Hidden twin of ScrollBarsConstants with identical values 0 to 4. Split.ScrollBars and
    /// IMsDgridCtrl.ScrollBars are both typed with this one.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumScrollBarsConstants
    {
        
        _None = 0,
        
        _Horizontal = 1,
        
        _Vertical = 2,
        
        _Both = 3,
        
        _Automatic = 4,
    }

    /// <summary>
    /// Row and cell buffer interface, accessed through IDispatch like the rest. Rows are addressed
    /// with int and columns with short throughout, so a column index above 32767 cannot be
    /// expressed.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00028C31-0000-0000-0000-000000000046")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface RowBuffer
    {
        
        /// <summary>
        /// RowCount can be written as well as read, unlike ColumnCount below, which has only a
        /// getter.
        /// </summary>
        [DispIdAttribute(2)]
        int RowCount
        {
            [DispIdAttribute(2)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(2)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispIdAttribute(3)]
        short ColumnCount
        {
            [DispIdAttribute(3)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Indexer at DispId 1, renamed Bookmark by IndexerName. It maps an int row to a VARIANT in
        /// both directions, so buffer[row] reads or stores that row's bookmark value.
        /// </summary>
        [DispIdAttribute(1)]
        [IndexerName("Bookmark")]
        object this[[InAttribute()]
        int Row]
        {
            [DispIdAttribute(1)]
            [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [DispIdAttribute(1)]
            [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
            [param: MarshalAs(UnmanagedType.Struct)]
            [param: InAttribute()]
            set;
        }
        
        /// <summary>
        /// C# cannot declare a named property that takes parameters, so this indexed property
        /// appears as a SpecialName accessor method. The column name comes back as a BSTR and is
        /// converted to a managed string.
        /// </summary>
        [DispIdAttribute(4)]
        [SpecialName()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ColumnName([InAttribute()]
        short Col);
        
        /// <summary>
        /// get_Value and set_Value share DispId 5 and form the reading and writing halves of one
        /// value indexed by row, then column. The cell is a VARIANT: the getter returns a boxed
        /// value whose type depends on the control, and the setter takes any object that can
        /// marshal as a VARIANT.
        /// </summary>
        [DispIdAttribute(5)]
        [SpecialName()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_Value([InAttribute()]
        int Row, [InAttribute()]
        short Col);
        
        /// <summary>
        /// Arguments go Row, Col, then the new value p2 last, matching the index order of
        /// get_Value.
        /// </summary>
        [DispIdAttribute(5)]
        [SpecialName()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void set_Value([InAttribute()]
        int Row, [InAttribute()]
        short Col, [InAttribute()]
        [MarshalAs(UnmanagedType.Struct)]
        object p2);
    }

    /// <summary>
    /// Hidden enum with values 0 to 6, used by RowDividerStyle. Unlike the marquee, scroll bar,
    /// split size and tab action enums, it has no public dbg-prefixed twin here, so callers use
    /// these underscore names directly.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumDividerStyleConstants
    {
        
        _NoDividers = 0,
        
        _BlackLine = 1,
        
        _DarkGrayLine = 2,
        
        _Raised = 3,
        
        _Inset = 4,
        
        _UseForeColor = 5,
        
        _LightGrayLine = 6,
    }

    /// <summary>
    /// Used by Split.SizeMode. The values 0, 1 and 2 match SplitSizeModeConstants.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumSplitSizeModeConstants
    {
        
        _Scalable = 0,
        
        _Exact = 1,
        
        _NumberOfColumns = 2,
    }

    /// <summary>
    /// Type of the control's BorderStyle at stock id -504; it has only two values, 0 and 1.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumBorderStyleConstants
    {
        
        _None = 0,
        
        _FixedSingle = 1,
    }

    /// <summary>
    /// Numeric error codes in three runs: 4097-4098, 6145-6164 and 6244-6255. Because of the gaps,
    /// the values cannot be treated as a dense range. Looping over them or indexing arrays by them
    /// would hit numbers with no member, so compare against the named constants instead.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumErrorConstants
    {
        
        _BINDERROR = 4097,
        
        _INVPROPVAL = 4098,
        
        _COLINDEX = 6145,
        
        _NOTINIT = 6146,
        
        _CNOTFOUND = 6147,
        
        _INVROWNUM = 6148,
        
        _INVBOOKMARK = 6149,
        
        _BADSELRIDX = 6150,
        
        _SCROLLRANGE = 6151,
        
        _INVSBSTYLE = 6152,
        
        _UPDERROR = 6153,
        
        _ADDERROR = 6154,
        
        _DELERROR = 6155,
        
        _COLDATA = 6156,
        
        _INCOMPAT = 6157,
        
        _FIELDERR = 6158,
        
        _DELMULTROWS = 6159,
        
        _DATAACCESS = 6160,
        
        _BADEVENT = 6161,
        
        _NOPROPNOW = 6162,
        
        _NOCURREC = 6163,
        
        _CAPTOOLONG = 6164,
        
        _SPLITINDEX = 6244,
        
        _VLINDEX = 6245,
        
        _VITEMERR = 6246,
        
        _STYLEINDEX = 6247,
        
        _DUPSTYLE = 6248,
        
        _STYLEERR = 6249,
        
        _UPDSTYLE = 6250,
        
        _REMSTYLE = 6251,
        
        _ADDCELLCOND = 6252,
        
        _STYLENAME = 6253,
        
        _APPLYSTYLE = 6254,
        
        _BMPTOOLARGE = 6255,
    }

    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumAlignmentConstants
    {
        
        _Left = 0,
        
        _Right = 1,
        
        _Center = 2,
        
        _General = 3,
    }

    /// <summary>
    /// Type of the read-only AddNewMode property: the control reports it, and this interface offers
    /// no setter.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumAddNewModeConstants
    {
        
        _NoAddNew = 0,
        
        _AddNewCurrent = 1,
        
        _AddNewPending = 2,
    }

    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumAppearanceConstants
    {
        
        _Flat = 0,
        
        _3D = 1,
    }

    /// <summary>
    /// Type of DataMode, with only two values: _Bound is 0 and _Unbound is 1.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumDataModeConstants
    {
        
        _Bound = 0,
        
        _Unbound = 1,
    }

    /// <summary>
    /// The control's main dispatch interface. FNonExtensible marks the object as exposing only the
    /// listed members through IDispatch, and FHidden keeps the interface out of ordinary
    /// type-library browsing. Methods come first, followed by properties declared one per line.
    /// Each property's get and set carry the same DispId, and IDispatch tells them apart by invoke
    /// kind: property get versus property put.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00028c02-0000-0000-0000-000000000046")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IMsDgridCtrl
    {
        
        /// <summary>
        /// -552 is the standard stock dispatch id for AboutBox, as -550 is for Refresh further
        /// down.
        /// </summary>
        [DispIdAttribute(-552)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AboutBox();
        
        /// <summary>
        /// Index is optional, and the result comes back as a bare IDispatch object. Casting it to
        /// Splits or Split makes the runtime call QueryInterface for that interface's IID, and the
        /// cast throws InvalidCastException if the object does not support it.
        /// </summary>
        [DispIdAttribute(35)]
        [SpecialName()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object get_Splits([InAttribute()]
        [Optional()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index);
        
        /// <summary>
        /// Unlike get_Splits, this result is declared as a VARIANT rather than IDispatch, so the
        /// returned object needs a cast to SelBookmarks before its members can be used.
        /// </summary>
        [DispIdAttribute(21)]
        [SpecialName()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_SelBookmarks([InAttribute()]
        [Optional()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index);
        
        /// <summary>
        /// ColContaining, RowContaining and SplitContaining take float coordinates and return
        /// 16-bit indexes. X alone picks a column and Y alone picks a row, while both are passed to
        /// pick a split.
        /// </summary>
        [DispIdAttribute(24)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        short ColContaining([InAttribute()]
        float X);
        
        /// <summary>
        /// GetBookmark takes an int row number while RowBookmark below takes a short, so only
        /// GetBookmark accepts values beyond the 16-bit range. Both return the bookmark as a
        /// VARIANT object.
        /// </summary>
        [DispIdAttribute(25)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetBookmark([InAttribute()]
        int RowNum);
        
        [DispIdAttribute(26)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ReBind();
        
        [DispIdAttribute(27)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object RowBookmark([InAttribute()]
        short RowNum);
        
        [DispIdAttribute(28)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        short RowContaining([InAttribute()]
        float Y);
        
        [DispIdAttribute(29)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        float RowTop([InAttribute()]
        short RowNum);
        
        /// <summary>
        /// Cols and Rows are signed ints, so negative counts can be expressed. This declaration
        /// passes them straight through with no range check of its own.
        /// </summary>
        [DispIdAttribute(30)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Scroll([InAttribute()]
        int Cols, [InAttribute()]
        int Rows);
        
        [DispIdAttribute(-550)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Refresh();
        
        /// <summary>
        /// Returns the stdole IPictureDisp interface, so the project needs the stdole interop
        /// types. Converting the picture to a managed image is left to the caller.
        /// </summary>
        [DispIdAttribute(36)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [return: ComAliasNameAttribute("stdole.IPictureDisp")]
        stdole.IPictureDisp CaptureImage();
        
        [DispIdAttribute(76)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ClearSelCols();
        
        [DispIdAttribute(77)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ClearFields();
        
        [DispIdAttribute(89)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void HoldFields();
        
        [DispIdAttribute(83)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        short SplitContaining([InAttribute()]
        float X, [InAttribute()]
        float Y);

        /// <summary>
        /// AxDBGrid names no DispId for its Columns forwarder; 8 is the free id between the
        /// properties it does name.
        /// </summary>
        [DispIdAttribute(8)]
        [SpecialName()]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object get_Columns([InAttribute()]
        [Optional()]
        [MarshalAs(UnmanagedType.Struct)]
        object Index);

        /// <summary>
        /// From here on, properties use the single-line form. Renumbering a DispId silently
        /// redirects the call to a different control member rather than causing a compile error, so
        /// each id has to be checked against the control when editing.
        /// </summary>
        [DispIdAttribute(1)]
        bool AllowDelete { [DispIdAttribute(1)] get; [DispIdAttribute(1)] set; }
        [DispIdAttribute(2)]
        bool AllowAddNew { [DispIdAttribute(2)] get; [DispIdAttribute(2)] set; }
        [DispIdAttribute(3)]
        bool AllowRowSizing { [DispIdAttribute(3)] get; [DispIdAttribute(3)] set; }
        [DispIdAttribute(4)]
        bool AllowUpdate { [DispIdAttribute(4)] get; [DispIdAttribute(4)] set; }
        /// <summary>
        /// The negative ids here are standard stock-property dispatch ids: -520 Appearance, -504
        /// BorderStyle, -514 Enabled, -515 hWnd, -501 BackColor, -513 ForeColor, -518 Caption and
        /// -512 Font.
        /// </summary>
        [DispIdAttribute(-520)]
        enumAppearanceConstants Appearance { [DispIdAttribute(-520)] get; [DispIdAttribute(-520)] set; }
        [DispIdAttribute(-504)]
        enumBorderStyleConstants BorderStyle { [DispIdAttribute(-504)] get; [DispIdAttribute(-504)] set; }
        /// <summary>
        /// Bookmark and FirstRow are VARIANT objects. Reading one and writing it back passes the
        /// same boxed value the control produced.
        /// </summary>
        [DispIdAttribute(5)]
        object Bookmark { [DispIdAttribute(5)] get; [DispIdAttribute(5)] set; }
        [DispIdAttribute(6)]
        short Col { [DispIdAttribute(6)] get; [DispIdAttribute(6)] set; }
        [DispIdAttribute(7)]
        bool ColumnHeaders { [DispIdAttribute(7)] get; [DispIdAttribute(7)] set; }
        [DispIdAttribute(72)]
        bool CurrentCellVisible { [DispIdAttribute(72)] get; [DispIdAttribute(72)] set; }
        [DispIdAttribute(64)]
        bool CurrentCellModified { [DispIdAttribute(64)] get; [DispIdAttribute(64)] set; }
        [DispIdAttribute(70)]
        bool DataChanged { [DispIdAttribute(70)] get; [DispIdAttribute(70)] set; }
        [DispIdAttribute(37)]
        enumDataModeConstants DataMode { [DispIdAttribute(37)] get; [DispIdAttribute(37)] set; }
        [DispIdAttribute(9)]
        ICursor DataSource { [DispIdAttribute(9)] get; [DispIdAttribute(9)] set; }
        [DispIdAttribute(10)]
        float DefColWidth { [DispIdAttribute(10)] get; [DispIdAttribute(10)] set; }
        [DispIdAttribute(63)]
        bool EditActive { [DispIdAttribute(63)] get; [DispIdAttribute(63)] set; }
        [DispIdAttribute(-514)]
        bool Enabled { [DispIdAttribute(-514)] get; [DispIdAttribute(-514)] set; }
        [DispIdAttribute(22)]
        object FirstRow { [DispIdAttribute(22)] get; [DispIdAttribute(22)] set; }
        [DispIdAttribute(11)]
        stdole.IFontDisp HeadFont { [DispIdAttribute(11)] get; [DispIdAttribute(11)] set; }
        [DispIdAttribute(12)]
        float HeadLines { [DispIdAttribute(12)] get; [DispIdAttribute(12)] set; }
        /// <summary>
        /// hWnd and hWndEditor are read-only window handles delivered as 32-bit ints. Wrap them
        /// with new IntPtr(value) before passing them to APIs that expect a handle.
        /// </summary>
        [DispIdAttribute(-515)]
        int hWnd { [DispIdAttribute(-515)] get; }
        [DispIdAttribute(40)]
        int hWndEditor { [DispIdAttribute(40)] get; }
        [DispIdAttribute(74)]
        bool MarqueeUnique { [DispIdAttribute(74)] get; [DispIdAttribute(74)] set; }
        [DispIdAttribute(75)]
        enumMarqueeStyleConstants MarqueeStyle { [DispIdAttribute(75)] get; [DispIdAttribute(75)] set; }
        [DispIdAttribute(13)]
        bool RecordSelectors { [DispIdAttribute(13)] get; [DispIdAttribute(13)] set; }
        [DispIdAttribute(14)]
        short Row { [DispIdAttribute(14)] get; [DispIdAttribute(14)] set; }
        [DispIdAttribute(15)]
        enumDividerStyleConstants RowDividerStyle { [DispIdAttribute(15)] get; [DispIdAttribute(15)] set; }
        [DispIdAttribute(16)]
        float RowHeight { [DispIdAttribute(16)] get; [DispIdAttribute(16)] set; }
        [DispIdAttribute(32)]
        enumScrollBarsConstants ScrollBars { [DispIdAttribute(32)] get; [DispIdAttribute(32)] set; }
        [DispIdAttribute(65)]
        int SelLength { [DispIdAttribute(65)] get; [DispIdAttribute(65)] set; }
        [DispIdAttribute(66)]
        int SelStart { [DispIdAttribute(66)] get; [DispIdAttribute(66)] set; }
        [DispIdAttribute(67)]
        string SelText { [DispIdAttribute(67)] get; [DispIdAttribute(67)] set; }
        [DispIdAttribute(17)]
        short SelStartCol { [DispIdAttribute(17)] get; [DispIdAttribute(17)] set; }
        [DispIdAttribute(18)]
        short SelEndCol { [DispIdAttribute(18)] get; [DispIdAttribute(18)] set; }
        /// <summary>
        /// This Split is a short property, distinct from the Split interface type despite the
        /// shared spelling. It is read and written as a 16-bit number.
        /// </summary>
        [DispIdAttribute(43)]
        short Split { [DispIdAttribute(43)] get; [DispIdAttribute(43)] set; }
        [DispIdAttribute(33)]
        short VisibleCols { [DispIdAttribute(33)] get; }
        [DispIdAttribute(19)]
        short VisibleRows { [DispIdAttribute(19)] get; }
        /// <summary>
        /// Colors are uint, the unsigned 32-bit form of an OLE color.
        /// System.Drawing.ColorTranslator.FromOle takes an int, so cast the value to int before
        /// converting it.
        /// </summary>
        [DispIdAttribute(-501)]
        uint BackColor { [DispIdAttribute(-501)] get; [DispIdAttribute(-501)] set; }
        [DispIdAttribute(-513)]
        uint ForeColor { [DispIdAttribute(-513)] get; [DispIdAttribute(-513)] set; }
        [DispIdAttribute(-518)]
        string Caption { [DispIdAttribute(-518)] get; [DispIdAttribute(-518)] set; }
        [DispIdAttribute(-512)]
        stdole.IFontDisp Font { [DispIdAttribute(-512)] get; [DispIdAttribute(-512)] set; }
        [DispIdAttribute(23)]
        short LeftCol { [DispIdAttribute(23)] get; [DispIdAttribute(23)] set; }
        [DispIdAttribute(47)]
        bool AllowArrows { [DispIdAttribute(47)] get; [DispIdAttribute(47)] set; }
        [DispIdAttribute(49)]
        bool TabAcrossSplits { [DispIdAttribute(49)] get; [DispIdAttribute(49)] set; }
        [DispIdAttribute(50)]
        enumTabActionConstants TabAction { [DispIdAttribute(50)] get; [DispIdAttribute(50)] set; }
        [DispIdAttribute(51)]
        bool WrapCellPointer { [DispIdAttribute(51)] get; [DispIdAttribute(51)] set; }
        [DispIdAttribute(81)]
        int ApproxCount { [DispIdAttribute(81)] get; [DispIdAttribute(81)] set; }
        [DispIdAttribute(82)]
        string ErrorText { [DispIdAttribute(82)] get; }
        [DispIdAttribute(84)]
        enumAddNewModeConstants AddNewMode { [DispIdAttribute(84)] get; }
        /// <summary>
        /// DispId 0 makes Text the control's default value: the member a late-bound caller reaches
        /// when it uses the object without naming one.
        /// </summary>
        [DispIdAttribute(0)]
        string Text { [DispIdAttribute(0)] get; [DispIdAttribute(0)] set; }
    }

    /// <summary>
    /// Type of TabAction. The values 0 to 2 match TabActionConstants.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    public enum enumTabActionConstants
    {
        
        _ControlNavigation = 0,
        
        _ColumnNavigation = 1,
        
        _GridNavigation = 2,
    }

    /// <summary>
    /// Public counterparts of the hidden enums, prefixed dbg. No property here is typed with them,
    /// so assigning one to a property needs an explicit cast to the hidden type, and the cast keeps
    /// the number.
    /// </summary>
    public enum MarqueeStyleConstants
    {
        
        dbgDottedCellBorder = 0,
        
        dbgSolidCellBorder = 1,
        
        dbgHighlightCell = 2,
        
        dbgHighlightRow = 3,
        
        dbgHighlightRowRaiseCell = 4,
        
        dbgNoMarquee = 5,
        
        dbgFloatingEditor = 6,
    }

    /// <summary>
    /// Same numbers as enumScrollBarsConstants: for example, dbgBoth and _Both are both 3.
    /// </summary>
    public enum ScrollBarsConstants
    {
        
        dbgNone = 0,
        
        dbgHorizontal = 1,
        
        dbgVertical = 2,
        
        dbgBoth = 3,
        
        dbgAutomatic = 4,
    }

    /// <summary>
    /// Same numbers as enumSplitSizeModeConstants: for example, dbgNumberOfColumns and
    /// _NumberOfColumns are both 2.
    /// </summary>
    public enum SplitSizeModeConstants
    {
        
        dbgScalable = 0,
        
        dbgExact = 1,
        
        dbgNumberOfColumns = 2,
    }

    /// <summary>
    /// Same numbers as enumTabActionConstants: for example, dbgGridNavigation and _GridNavigation
    /// are both 2.
    /// </summary>
    public enum TabActionConstants
    {
        
        dbgControlNavigation = 0,
        
        dbgColumnNavigation = 1,
        
        dbgGridNavigation = 2,
    }
}
