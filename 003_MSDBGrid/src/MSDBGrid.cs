#pragma warning disable 1591

namespace MSDBGrid
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// ComImport with this Guid ties the interface to the control's existing event interface, so
    /// the Guid must not change or the runtime cannot connect the sink. InterfaceType(2) is
    /// ComInterfaceType.InterfaceIsIDispatch, so events arrive through IDispatch.Invoke by dispatch
    /// id.
    /// </summary>
    [Guid("00028C05-0000-0000-0000-000000000046")]
    [ComImport()]
    [TypeLibType(4096)]
    [InterfaceType(2)]
    public interface DBGridEvents
    {
        
        /// <summary>
        /// The negative ids are the standard OLE stock-event dispatch ids shared by controls (Click
        /// -600, DblClick -601, and likewise the key and mouse events below), while positive ids
        /// belong to this grid. Changing any DispId stops that event from reaching its method.
        /// </summary>
        [DispId(-600)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
        
        [DispId(-601)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DblClick();
        
        /// <summary>
        /// PreserveSig keeps the runtime from turning a returned HRESULT into an exception, and the
        /// column index arrives as a 16-bit short, as it does for every column event in this
        /// interface.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterColUpdate(short ColIndex);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterDelete();
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterInsert();
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterUpdate();
        
        /// <summary>
        /// OldValue is marshalled as a VARIANT both ways, so a value the handler writes back is
        /// returned to the control along with Cancel.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeColUpdate(short ColIndex, [MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object OldValue, [In] [Out] ref short Cancel);
        
        /// <summary>
        /// Cancel is an in/out short. Whatever the handler leaves in it is copied back to the
        /// control when the call returns, and the same holds for the other Cancel parameters below.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeDelete([In] [Out] ref short Cancel);
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeInsert([In] [Out] ref short Cancel);
        
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeUpdate([In] [Out] ref short Cancel);
        
        /// <summary>
        /// Besides the resized column index, the handler gets a Cancel flag it can write back.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ColResize(short ColIndex, [In] [Out] ref short Cancel);
        
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void HeadClick(short ColIndex);
        
        /// <summary>
        /// LastRow is a VARIANT passed by reference, while LastCol is a plain short passed by
        /// value.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RowColChange([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object LastRow, short LastCol);
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RowResize([In] [Out] ref short Cancel);
        
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Scroll([In] [Out] ref short Cancel);
        
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SelChange([In] [Out] ref short Cancel);
        
        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SplitChange();
        
        /// <summary>
        /// ComAliasName only records the type library's pixel-coordinate alias. X and Y still
        /// marshal as plain 32-bit ints, and Button and Shift as shorts.
        /// </summary>
        [DispId(-606)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        
        [DispId(-605)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        
        [DispId(-607)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
        
        /// <summary>
        /// KeyCode is by reference, so a value the handler writes back reaches the control. Shift
        /// is input only.
        /// </summary>
        [DispId(-604)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyUp([In] [Out] ref short KeyCode, short Shift);
        
        [DispId(-602)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyDown([In] [Out] ref short KeyCode, short Shift);
        
        /// <summary>
        /// KeyPress carries only the character code, again as an in/out short.
        /// </summary>
        [DispId(-603)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyPress([In] [Out] ref short KeyAscii);
        
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Change();
        
        /// <summary>
        /// StartLocation is input only, while NewLocation and ApproximatePosition are both written
        /// back to the control. OffSet is a signed int, so it can hold both negative and positive
        /// offsets.
        /// </summary>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UnboundGetRelativeBookmark([In] [MarshalAs(UnmanagedType.Struct)] ref object StartLocation, [In] int OffSet, [In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object NewLocation, [In] [Out] ref int ApproximatePosition);
        
        /// <summary>
        /// RowBuf is marshalled as a COM interface pointer. ReadPriorRows is the only bool
        /// parameter in the interface.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UnboundReadData([MarshalAs(UnmanagedType.Interface)] RowBuffer RowBuf, [In] [MarshalAs(UnmanagedType.Struct)] ref object StartLocation, [In] bool ReadPriorRows);
        
        /// <summary>
        /// WriteLocation is an input-only VARIANT, so nothing the handler assigns to it reaches the
        /// control.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UnboundWriteData([MarshalAs(UnmanagedType.Interface)] RowBuffer RowBuf, [In] [MarshalAs(UnmanagedType.Struct)] ref object WriteLocation);
        
        /// <summary>
        /// NewRowBookmark is in/out, so the handler can hand a bookmark back to the control through
        /// it.
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UnboundAddData([MarshalAs(UnmanagedType.Interface)] RowBuffer RowBuf, [MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object NewRowBookmark);
        
        /// <summary>
        /// The bookmark is a VARIANT passed by reference but marked input only.
        /// </summary>
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void UnboundDeleteRow([In] [MarshalAs(UnmanagedType.Struct)] ref object Bookmark);
        
        /// <summary>
        /// DataError is a short. Every ErrorConstants value is below 32767 (the largest is 6255),
        /// so a cast to ErrorConstants keeps the value, and Response is written back to the
        /// control.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Error(short DataError, [In] [Out] ref short Response);
        
        [DispId(25)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AfterColEdit([In] short ColIndex);
        
        /// <summary>
        /// KeyAscii here is input only, unlike in KeyPress, so only Cancel goes back to the
        /// control.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BeforeColEdit([In] short ColIndex, [In] short KeyAscii, [In] [Out] ref short Cancel);
        
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ColEdit([In] short ColIndex);
        
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ButtonClick([In] short ColIndex);
        
        [DispId(37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnAddNew();
    }
    
    /// <summary>
    /// ComVisible(false) keeps the delegates out of COM. There is one delegate for each of the 35
    /// interface events, listed alphabetically, each with the same parameters and marshalling
    /// attributes as its event.
    /// </summary>
    [ComVisible(false)]
    public delegate void DBGridEvents_AfterColEditEventHandler([In] short ColIndex);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_AfterColUpdateEventHandler(short ColIndex);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_AfterDeleteEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_AfterInsertEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_AfterUpdateEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_BeforeColEditEventHandler([In] short ColIndex, [In] short KeyAscii, [In] [Out] ref short Cancel);
    
    /// <summary>
    /// Keeping the same ref and MarshalAs attributes as the interface method lets a forwarding sink
    /// pass OldValue and Cancel by reference, so handler changes reach the control.
    /// </summary>
    [ComVisible(false)]
    public delegate void DBGridEvents_BeforeColUpdateEventHandler(short ColIndex, [MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object OldValue, [In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_BeforeDeleteEventHandler([In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_BeforeInsertEventHandler([In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_BeforeUpdateEventHandler([In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_ButtonClickEventHandler([In] short ColIndex);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_ChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_ClickEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_ColEditEventHandler([In] short ColIndex);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_ColResizeEventHandler(short ColIndex, [In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_DblClickEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_ErrorEventHandler(short DataError, [In] [Out] ref short Response);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_HeadClickEventHandler(short ColIndex);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_KeyDownEventHandler([In] [Out] ref short KeyCode, short Shift);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_KeyPressEventHandler([In] [Out] ref short KeyAscii);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_KeyUpEventHandler([In] [Out] ref short KeyCode, short Shift);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int X, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int Y);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_OnAddNewEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_RowColChangeEventHandler([MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object LastRow, short LastCol);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_RowResizeEventHandler([In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_ScrollEventHandler([In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_SelChangeEventHandler([In] [Out] ref short Cancel);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_SplitChangeEventHandler();
    
    [ComVisible(false)]
    public delegate void DBGridEvents_UnboundAddDataEventHandler([MarshalAs(UnmanagedType.Interface)] RowBuffer RowBuf, [MarshalAs(UnmanagedType.Struct)] [In] [Out] ref object NewRowBookmark);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_UnboundDeleteRowEventHandler([In] [MarshalAs(UnmanagedType.Struct)] ref object Bookmark);
    
    /// <summary>
    /// The In and Out markings match UnboundGetRelativeBookmark exactly: only NewLocation and
    /// ApproximatePosition are meant to be written.
    /// </summary>
    [ComVisible(false)]
    public delegate void DBGridEvents_UnboundGetRelativeBookmarkEventHandler([In] [MarshalAs(UnmanagedType.Struct)] ref object StartLocation, [In] int OffSet, [In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object NewLocation, [In] [Out] ref int ApproximatePosition);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_UnboundReadDataEventHandler([MarshalAs(UnmanagedType.Interface)] RowBuffer RowBuf, [MarshalAs(UnmanagedType.Struct)] [In] ref object StartLocation, [In] bool ReadPriorRows);
    
    [ComVisible(false)]
    public delegate void DBGridEvents_UnboundWriteDataEventHandler([MarshalAs(UnmanagedType.Interface)] RowBuffer RowBuf, [In] [MarshalAs(UnmanagedType.Struct)] ref object WriteLocation);
    
    /// <summary>
    /// The values are the integers the control exchanges for its data mode, so they must stay 0 and
    /// 1.
    /// </summary>
    public enum DataModeConstants
    {
        
        dbgBound = 0,
        
        dbgUnbound = 1,
    }
    
    /// <summary>
    /// Values are fixed integers understood by the control, so members must not be renumbered or
    /// reordered.
    /// </summary>
    public enum DividerStyleConstants
    {
        
        dbgNoDividers = 0,
        
        dbgBlackLine = 1,
        
        dbgDarkGrayLine = 2,
        
        dbgRaised = 3,
        
        dbgInset = 4,
        
        dbgUseForeColor = 5,
        
        /// <summary>
        /// LightGrayLine comes after UseForeColor with value 6, so the numeric order does not
        /// follow the order of the line shades.
        /// </summary>
        dbgLightGrayLine = 6,
    }
    
    /// <summary>
    /// Each member has an explicit value so it equals the code the control reports. The values fall
    /// into three runs (4097–4098, 6145–6164 and 6244–6255), so adding a member needs an explicit
    /// value too.
    /// </summary>
    public enum ErrorConstants
    {
        
        dbgBINDERROR = 4097,
        
        dbgINVPROPVAL = 4098,
        
        dbgCOLINDEX = 6145,
        
        dbgNOTINIT = 6146,
        
        dbgCNOTFOUND = 6147,
        
        dbgINVROWNUM = 6148,
        
        dbgINVBOOKMARK = 6149,
        
        dbgBADSELRIDX = 6150,
        
        dbgSCROLLRANGE = 6151,
        
        dbgINVSBSTYLE = 6152,
        
        dbgUPDERROR = 6153,
        
        dbgADDERROR = 6154,
        
        dbgDELERROR = 6155,
        
        dbgCOLDATA = 6156,
        
        dbgINCOMPAT = 6157,
        
        dbgFIELDERR = 6158,
        
        dbgDELMULTROWS = 6159,
        
        dbgDATAACCESS = 6160,
        
        dbgBADEVENT = 6161,
        
        dbgNOPROPNOW = 6162,
        
        dbgNOCURREC = 6163,
        
        dbgCAPTOOLONG = 6164,
        
        /// <summary>
        /// The numbering jumps here from 6164 to 6244, which starts the third run of codes.
        /// </summary>
        dbgSPLITINDEX = 6244,
        
        dbgVLINDEX = 6245,
        
        dbgVITEMERR = 6246,
        
        dbgSTYLEINDEX = 6247,
        
        dbgDUPSTYLE = 6248,
        
        dbgSTYLEERR = 6249,
        
        dbgUPDSTYLE = 6250,
        
        dbgREMSTYLE = 6251,
        
        dbgADDCELLCOND = 6252,
        
        dbgSTYLENAME = 6253,
        
        dbgAPPLYSTYLE = 6254,
        
        dbgBMPTOOLARGE = 6255,
    }
}
