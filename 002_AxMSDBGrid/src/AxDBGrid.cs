/*
 * Hosts the MSDBGrid ActiveX grid as a Windows Forms control by deriving from AxHost, so that
 * managed code reaches the grid's methods, properties and events through ordinary .NET members.
 * After AxHost creates the ActiveX object, AttachInterfaces stores it in ocx as IMsDgridCtrl.
 * Every method and property then forwards to ocx and throws InvalidActiveXStateException while ocx
 * is null, except the Enabled, BackColor, ForeColor, Font and Text overrides, which keep their
 * value on the base Control and pass it on only when ocx exists. CreateSink connects an
 * AxDBGridEventMulticaster to the control's DBGridEvents connection point, and DetachSink
 * disconnects it through the stored cookie. The internal RaiseOn methods fire the matching public
 * events when those events have subscribers.
 */
namespace AxMSDBGrid
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using MSDBGrid;
    using stdole;
    using Font = System.Drawing.Font;

    /// <summary>
    /// ClsidAttribute holds the same class id string that the constructor passes to AxHost, so the
    /// two must change together. DefaultProperty and DefaultEvent make Text and AfterColUpdate the
    /// members a designer picks first. DesignTimeVisible(true) lets the control appear on a design
    /// surface.
    /// </summary>
    [AxHost.ClsidAttribute("{00028c00-0000-0000-0000-000000000046}"), DefaultPropertyAttribute("Text"), DesignTimeVisible(true), DefaultEvent("AfterColUpdate")]
    public class AxDBGrid : AxHost
    {
        /// <summary>
        /// Some events carry an Event suffix because their bare name would clash with a member the
        /// class already has or inherits. MouseUpEvent, MouseDownEvent, MouseMoveEvent,
        /// KeyPressEvent, KeyDownEvent, KeyUpEvent and ClickEvent sit beside Control's own events
        /// of the bare names. ScrollEvent sits beside the Scroll method declared in this class.
        /// </summary>
        public event DBGridEvents_MouseUpEventHandler MouseUpEvent;
        public event DBGridEvents_AfterColEditEventHandler AfterColEdit;
        public event DBGridEvents_AfterColUpdateEventHandler AfterColUpdate;
        public event DBGridEvents_BeforeUpdateEventHandler BeforeUpdate;
        public event DBGridEvents_BeforeDeleteEventHandler BeforeDelete;
        public event DBGridEvents_BeforeColUpdateEventHandler BeforeColUpdate;
        public event DBGridEvents_BeforeInsertEventHandler BeforeInsert;
        public event DBGridEvents_BeforeColEditEventHandler BeforeColEdit;
        public event DBGridEvents_ColEditEventHandler ColEdit;
        /// <summary>
        /// Sink object built by CreateSink with this grid as its constructor argument and then
        /// handed to ConnectionPointCookie. It is null before CreateSink runs, and it also stays
        /// null if its constructor throws.
        /// </summary>
        private AxDBGridEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection made by CreateSink and released by DetachSink through Disconnect. It stays
        /// null whenever CreateSink fails before the assignment completes, and DetachSink relies on
        /// its own catch block to absorb the resulting error.
        /// </summary>
        private ConnectionPointCookie cookie;
        public event DBGridEvents_ButtonClickEventHandler ButtonClick;
        public event EventHandler ClickEvent;
        public event EventHandler Change;
        /// <summary>
        /// The ActiveX object, typed as the grid's interface. AttachInterfaces sets it, and every
        /// null check in this class tests it. It is null until AttachInterfaces succeeds, and it
        /// stays null if the cast there fails.
        /// </summary>
        private MSDBGrid.IMsDgridCtrl ocx;
        public event DBGridEvents_ColResizeEventHandler ColResize;
        public event EventHandler DblClick;
        public event EventHandler AfterUpdate;
        public event EventHandler AfterInsert;
        public event DBGridEvents_ErrorEventHandler Error;
        public event EventHandler AfterDelete;
        public event DBGridEvents_MouseDownEventHandler MouseDownEvent;
        public event DBGridEvents_HeadClickEventHandler HeadClick;
        public event DBGridEvents_KeyPressEventHandler KeyPressEvent;
        public event DBGridEvents_KeyDownEventHandler KeyDownEvent;
        public event DBGridEvents_KeyUpEventHandler KeyUpEvent;
        public event DBGridEvents_MouseMoveEventHandler MouseMoveEvent;
        public event DBGridEvents_RowResizeEventHandler RowResize;
        public event DBGridEvents_RowColChangeEventHandler RowColChange;
        public event DBGridEvents_ScrollEventHandler ScrollEvent;
        public event DBGridEvents_SelChangeEventHandler SelChange;
        public event EventHandler SplitChange;
        public event DBGridEvents_UnboundAddDataEventHandler UnboundAddData;
        public event DBGridEvents_UnboundGetRelativeBookmarkEventHandler UnboundGetRelativeBookmark;
        public event DBGridEvents_UnboundReadDataEventHandler UnboundReadData;
        public event DBGridEvents_UnboundDeleteRowEventHandler UnboundDeleteRow;
        /// <summary>
        /// The event itself is named OnAddNew, so the method that raises it, RaiseOnOnAddNew,
        /// repeats the On prefix.
        /// </summary>
        public event EventHandler OnAddNew;
        public event DBGridEvents_UnboundWriteDataEventHandler UnboundWriteData;

        /// <summary>
        /// AxHost uses the class id string passed here when it creates the ActiveX object. Nothing
        /// is created in this constructor, so ocx is still null when it returns.
        /// </summary>
        public AxDBGrid() : base("00028c00-0000-0000-0000-000000000046")
        {
            // Registers AboutBox as the delegate AxHost invokes for its about-box request.
            // AboutBox throws while ocx is null, so that request only succeeds after
            // AttachInterfaces has stored the object.
            base.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// AxHost calls this once the ActiveX object exists. GetOcx returns that object, and the
        /// cast pins it to IMsDgridCtrl so that later calls bind directly to the interface.
        /// </summary>
        protected override void AttachInterfaces()
        {
            // Any exception is swallowed, including an InvalidCastException when the object lacks
            // the interface, and ocx simply stays null. Afterwards the guarded members throw
            // InvalidActiveXStateException on use. The five ambient overrides quietly fall back to
            // the base Control values.
            try
            {
                this.ocx = (MSDBGrid.IMsDgridCtrl) this.GetOcx();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Opens the grid's own about box by calling the control's AboutBox.
        /// </summary>
        public virtual void AboutBox()
        {
            // This guard opens every method and most properties. While ocx is null it throws
            // InvalidActiveXStateException, naming the member and whether the caller made a method
            // call, a property get or a property set. A call before attachment therefore fails
            // with a state error rather than a NullReferenceException.
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("AboutBox", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>
        /// Passes index as an object and returns the control's result without conversion or
        /// checking. Which index values are accepted, and what is returned for them, is decided by
        /// the control.
        /// </summary>
        public virtual object get_Columns(object index)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("get_Columns", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Columns(index);
        }

        /// <summary>
        /// Overload that calls the control's get_Columns without an index argument.
        /// </summary>
        public virtual object get_Columns()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("get_Columns", ActiveXInvokeKind.MethodInvoke);
            }
            // Missing.Value in the argument array makes COM interop treat the optional index as
            // omitted instead of passing null or an empty value.
            object[] objArray1 = new object[] { Missing.Value };
            // The call is made through reflection, with the method looked up by name on the
            // interface type. Because of this, an exception thrown by the control arrives wrapped
            // in a TargetInvocationException, while the one-argument overload throws it directly.
            return typeof(MSDBGrid.IMsDgridCtrl).GetMethod("get_Columns").Invoke(this.ocx, objArray1);
        }

        /// <summary>
        /// Forwards rowNum as an int and returns the control's bookmark object unchanged.
        /// RowBookmark, further down, takes a short and calls a different control method.
        /// </summary>
        public virtual object GetBookmark(int rowNum)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("GetBookmark", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetBookmark(rowNum);
        }

        /// <summary>
        /// Works like get_Columns(object) but calls the control's get_Splits: the index goes in as
        /// an object and the result comes back as is.
        /// </summary>
        public virtual object get_Splits(object index)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("get_Splits", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_Splits(index);
        }

        /// <summary>
        /// No-index overload of get_Splits. It uses the same Missing.Value and reflection route as
        /// get_Columns().
        /// </summary>
        public virtual object get_Splits()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("get_Splits", ActiveXInvokeKind.MethodInvoke);
            }
            // Missing.Value again stands for the omitted optional index.
            object[] objArray1 = new object[] { Missing.Value };
            // As with get_Columns(), an exception from the control reaches the caller inside a
            // TargetInvocationException.
            return typeof(MSDBGrid.IMsDgridCtrl).GetMethod("get_Splits").Invoke(this.ocx, objArray1);
        }

        /// <summary>
        /// Sends the x coordinate straight to the control and returns its short result. The
        /// coordinate units, and the value returned for a point outside every column, come from the
        /// control rather than from this wrapper.
        /// </summary>
        public virtual short ColContaining(float x)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("ColContaining", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ColContaining(x);
        }

        /// <summary>
        /// Forwards index to the control's get_SelBookmarks and returns whatever object the control
        /// produces.
        /// </summary>
        public virtual object get_SelBookmarks(object index)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("get_SelBookmarks", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.get_SelBookmarks(index);
        }

        /// <summary>
        /// No-index form of get_SelBookmarks. It follows the reflection pattern of the other
        /// parameterless getters.
        /// </summary>
        public virtual object get_SelBookmarks()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("get_SelBookmarks", ActiveXInvokeKind.MethodInvoke);
            }
            object[] objArray1 = new object[] { Missing.Value };
            // Exceptions raised by the control surface wrapped in TargetInvocationException,
            // because the call goes through MethodBase.Invoke.
            return typeof(MSDBGrid.IMsDgridCtrl).GetMethod("get_SelBookmarks").Invoke(this.ocx, objArray1);
        }

        /// <summary>
        /// Named CtlRefresh so that it leaves Control.Refresh alone. This method calls the ActiveX
        /// control's own Refresh through ocx, while the inherited Control.Refresh repaints the host
        /// window.
        /// </summary>
        public virtual void CtlRefresh()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("CtlRefresh", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Refresh();
        }

        /// <summary>
        /// Takes a short row number, unlike GetBookmark's int, and returns the control's object for
        /// it without conversion.
        /// </summary>
        public virtual object RowBookmark(short rowNum)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("RowBookmark", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RowBookmark(rowNum);
        }

        /// <summary>
        /// Calls the control's ReBind. The only logic added here is the attachment check.
        /// </summary>
        public virtual void ReBind()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("ReBind", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ReBind();
        }

        /// <summary>
        /// Calls the control's HoldFields directly, with no arguments and no result.
        /// </summary>
        public virtual void HoldFields()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("HoldFields", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.HoldFields();
        }

        /// <summary>
        /// Calls the control's ClearSelCols. Nothing is cached on the managed side, so there is
        /// nothing to reset here.
        /// </summary>
        public virtual void ClearSelCols()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("ClearSelCols", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearSelCols();
        }

        /// <summary>
        /// Calls the control's ClearFields after the attachment check.
        /// </summary>
        public virtual void ClearFields()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("ClearFields", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearFields();
        }

        /// <summary>
        /// Takes a short row number and returns the control's float result unchanged.
        /// </summary>
        public virtual float RowTop(short rowNum)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("RowTop", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RowTop(rowNum);
        }

        /// <summary>
        /// Converts the control's captured picture into a managed Image.
        /// </summary>
        public virtual System.Drawing.Image CaptureImage()
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("CaptureImage", ActiveXInvokeKind.MethodInvoke);
            }
            // The control returns an OLE picture. GetPictureFromIPicture turns it into a managed
            // image, and the cast narrows the object result to Image.
            return (System.Drawing.Image) AxHost.GetPictureFromIPicture(this.ocx.CaptureImage());
        }

        /// <summary>
        /// Passes both coordinates in x, y order and returns the control's short result.
        /// </summary>
        public virtual short SplitContaining(float x, float y)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("SplitContaining", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SplitContaining(x, y);
        }

        /// <summary>
        /// Forwards cols first and rows second, matching the control's parameter order. Swapping
        /// the arguments would scroll along the wrong axis.
        /// </summary>
        public virtual void Scroll(int cols, int rows)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("Scroll", ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Scroll(cols, rows);
        }

        /// <summary>
        /// Vertical counterpart of ColContaining: takes a y coordinate and returns the control's
        /// short row result.
        /// </summary>
        public virtual short RowContaining(float y)
        {
            if (this.ocx == null)
            {
                throw new InvalidActiveXStateException("RowContaining", ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RowContaining(y);
        }

        /// <summary>
        /// DesignerSerializationVisibility.Hidden keeps the designer from writing this property
        /// into generated code. DispId records the dispatch id the property has on the control's
        /// interface. Both getter and setter carry the attachment guard.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1)]
        public virtual bool AllowDelete
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowDelete", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AllowDelete;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowDelete", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AllowDelete = value;
            }
        }

        /// <summary>
        /// Same wrapper pattern: the bool passes through in both directions with no conversion.
        /// </summary>
        [DispId(2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AllowAddNew
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowAddNew", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AllowAddNew;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowAddNew", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AllowAddNew = value;
            }
        }

        [DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AllowRowSizing
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowRowSizing", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AllowRowSizing;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowRowSizing", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AllowRowSizing = value;
            }
        }

        [DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AllowUpdate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowUpdate", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AllowUpdate;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowUpdate", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AllowUpdate = value;
            }
        }

        /// <summary>
        /// The library's enum type passes through unchanged, so any validation of its values
        /// happens inside the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-520)]
        public virtual enumAppearanceConstants Appearance
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Appearance", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Appearance;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Appearance", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Appearance = value;
            }
        }

        /// <summary>
        /// Typed with the library's border enum, not the Windows Forms BorderStyle enum, so the two
        /// cannot be assigned to each other.
        /// </summary>
        [DispId(-504), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual enumBorderStyleConstants BorderStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BorderStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BorderStyle = value;
            }
        }

        /// <summary>
        /// Bookmark is a plain object in both directions. The wrapper neither copies nor inspects
        /// it.
        /// </summary>
        [DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object Bookmark
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Bookmark", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Bookmark;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Bookmark", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Bookmark = value;
            }
        }

        /// <summary>
        /// Current column as a short, read from and written to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(6)]
        public virtual short Col
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Col", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Col;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Col", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Col = value;
            }
        }

        [DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ColumnHeaders
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ColumnHeaders", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ColumnHeaders;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ColumnHeaders", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ColumnHeaders = value;
            }
        }

        /// <summary>
        /// Bool wrapper. A set goes straight to the control, and any side effect, such as
        /// scrolling, is the control's.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x48)]
        public virtual bool CurrentCellVisible
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CurrentCellVisible", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurrentCellVisible;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CurrentCellVisible", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CurrentCellVisible = value;
            }
        }

        /// <summary>
        /// Forwards the bool both ways, with the guard on each accessor.
        /// </summary>
        [DispId(0x40), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CurrentCellModified
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CurrentCellModified", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CurrentCellModified;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("CurrentCellModified", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CurrentCellModified = value;
            }
        }

        /// <summary>
        /// Same bool pass-through pattern as CurrentCellModified.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(70)]
        public virtual bool DataChanged
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DataChanged", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataChanged;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DataChanged", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataChanged = value;
            }
        }

        /// <summary>
        /// Library enum passed through both ways. This wrapper does nothing to coordinate it with
        /// the Unbound events.
        /// </summary>
        [DispId(0x25), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual enumDataModeConstants DataMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DataMode", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataMode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DataMode", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataMode = value;
            }
        }

        /// <summary>
        /// Browsable(false) hides DataSource from the property grid. Its type is the library's
        /// ICursor, so only objects implementing that interface compile as values.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false), DispId(9)]
        public virtual MSDBGrid.ICursor DataSource
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DataSource", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DataSource;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DataSource", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DataSource = value;
            }
        }

        /// <summary>
        /// Float value passed straight through. Units are whatever the control uses.
        /// </summary>
        [DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual float DefColWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DefColWidth", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefColWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("DefColWidth", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefColWidth = value;
            }
        }

        /// <summary>
        /// Bool wrapper. Setting it asks the control to change its edit state, and the wrapper does
        /// nothing else.
        /// </summary>
        [DispId(0x3f), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool EditActive
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("EditActive", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EditActive;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("EditActive", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EditActive = value;
            }
        }

        /// <summary>
        /// Ambient override: the getter reads ocx only when ocx is set and PropsValid reports the
        /// properties usable, and otherwise returns base.Enabled.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-514), Browsable(true)]
        public override bool Enabled
        {
            get
            {
                if ((this.ocx != null) && base.PropsValid())
                {
                    return this.ocx.Enabled;
                }
                return base.Enabled;
            }
            set
            {
                // The base value is set first, so Control keeps it even while ocx is null. The ocx
                // write follows only once attached, and unlike the guarded properties this setter
                // never throws InvalidActiveXStateException.
                base.Enabled = value;
                if (this.ocx != null)
                {
                    this.ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// FirstRow is an object in both directions, handed through without conversion.
        /// </summary>
        [DispId(0x16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object FirstRow
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FirstRow", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FirstRow;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("FirstRow", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FirstRow = value;
            }
        }

        /// <summary>
        /// ComAliasName records IFontDisp as the COM type behind the managed Font. Unlike the Font
        /// override, this property has no base fallback and throws while ocx is null.
        /// </summary>
        [ComAliasName("stdole.IFontDisp"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(11)]
        public virtual Font HeadFont
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("HeadFont", ActiveXInvokeKind.PropertyGet);
                }
                // GetFontFromIFont builds a managed Font from the control's OLE font on every
                // read, so each get yields a converted font rather than a stored one.
                return AxHost.GetFontFromIFont(this.ocx.HeadFont);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("HeadFont", ActiveXInvokeKind.PropertySet);
                }
                // GetIFontFromFont produces an OLE font object, and the cast matches the interface
                // type of the control's HeadFont property.
                this.ocx.HeadFont = (stdole.IFontDisp) AxHost.GetIFontFromFont(value);
            }
        }

        /// <summary>
        /// Float pass-through in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(12)]
        public virtual float HeadLines
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("HeadLines", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HeadLines;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("HeadLines", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HeadLines = value;
            }
        }

        /// <summary>
        /// Read-only and hidden from the property grid. It returns the control's own window handle
        /// as an int, separate from the Handle property inherited from Control.
        /// </summary>
        [DispId(-515), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.Int32"), Browsable(false)]
        public virtual int hWnd
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("hWnd", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hWnd;
            }
        }

        /// <summary>
        /// Read-only int handle that the control reports for its editor window, hidden from the
        /// property grid like hWnd.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(40), Browsable(false), ComAliasName("System.Int32")]
        public virtual int hWndEditor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("hWndEditor", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.hWndEditor;
            }
        }

        /// <summary>
        /// Bool wrapper with the usual guard on both accessors.
        /// </summary>
        [DispId(0x4a), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MarqueeUnique
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("MarqueeUnique", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MarqueeUnique;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("MarqueeUnique", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MarqueeUnique = value;
            }
        }

        /// <summary>
        /// Library enum passed through unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x4b)]
        public virtual enumMarqueeStyleConstants MarqueeStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("MarqueeStyle", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MarqueeStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("MarqueeStyle", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MarqueeStyle = value;
            }
        }

        /// <summary>
        /// Bool pass-through with the usual guard.
        /// </summary>
        [DispId(13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RecordSelectors
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RecordSelectors", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecordSelectors;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RecordSelectors", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecordSelectors = value;
            }
        }

        /// <summary>
        /// Current row as a short, read from and written to the control.
        /// </summary>
        [DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Row
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Row", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Row;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Row", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Row = value;
            }
        }

        /// <summary>
        /// Library enum forwarded both ways.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(15)]
        public virtual enumDividerStyleConstants RowDividerStyle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RowDividerStyle", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RowDividerStyle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RowDividerStyle", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RowDividerStyle = value;
            }
        }

        /// <summary>
        /// Float pass-through. The units are set by the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x10)]
        public virtual float RowHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RowHeight", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RowHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("RowHeight", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RowHeight = value;
            }
        }

        /// <summary>
        /// Uses the library's scroll-bar enum rather than the Windows Forms ScrollBars type.
        /// </summary>
        [DispId(0x20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual enumScrollBarsConstants ScrollBars
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ScrollBars", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScrollBars;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ScrollBars", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScrollBars = value;
            }
        }

        /// <summary>
        /// SelLength, SelStart and SelText wrap the control's text selection. Each value passes
        /// straight through, and this class does not keep them consistent with one another.
        /// </summary>
        [DispId(0x41), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SelLength
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelLength", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelLength;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelLength", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelLength = value;
            }
        }

        /// <summary>
        /// Int pass-through. It is written independently of SelLength.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x42)]
        public virtual int SelStart
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelStart", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelStart;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelStart", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelStart = value;
            }
        }

        /// <summary>
        /// String pass-through. Any null handling belongs to the control and COM interop.
        /// </summary>
        [DispId(0x43), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string SelText
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelText", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelText;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelText", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelText = value;
            }
        }

        /// <summary>
        /// SelStartCol and SelEndCol are separate short properties, and nothing here checks that
        /// the start is at or before the end.
        /// </summary>
        [DispId(0x11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short SelStartCol
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelStartCol", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelStartCol;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelStartCol", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelStartCol = value;
            }
        }

        [DispId(0x12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short SelEndCol
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelEndCol", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelEndCol;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("SelEndCol", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelEndCol = value;
            }
        }

        /// <summary>
        /// Split index as a short, forwarded both ways.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2b)]
        public virtual short Split
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Split", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Split;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Split", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Split = value;
            }
        }

        /// <summary>
        /// Read-only short taken from the control. There is no setter to guard.
        /// </summary>
        [DispId(0x21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short VisibleCols
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("VisibleCols", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VisibleCols;
            }
        }

        /// <summary>
        /// Read-only count as a short.
        /// </summary>
        [DispId(0x13), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short VisibleRows
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("VisibleRows", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VisibleRows;
            }
        }

        /// <summary>
        /// ComAliasName marks the COM color as an unsigned OLE color value. Like Enabled, this
        /// override falls back to base.BackColor when ocx is null or PropsValid is false.
        /// </summary>
        [Browsable(true), DispId(-501), ComAliasName("System.UInt32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override Color BackColor
        {
            get
            {
                if ((this.ocx != null) && base.PropsValid())
                {
                    // GetColorFromOleColor converts the control's OLE color value into a
                    // System.Drawing.Color.
                    return AxHost.GetColorFromOleColor(this.ocx.BackColor);
                }
                return base.BackColor;
            }
            set
            {
                // The base is set first so the value survives while ocx is null. Once attached,
                // the same value is converted and pushed to the control.
                base.BackColor = value;
                if (this.ocx != null)
                {
                    // GetOleColorFromColor converts the Color into the OLE value the control's
                    // property expects.
                    this.ocx.BackColor = AxHost.GetOleColorFromColor(value);
                }
            }
        }

        /// <summary>
        /// Same ambient pattern as BackColor, applied to the foreground color.
        /// </summary>
        [DispId(-513), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("System.UInt32"), Browsable(true)]
        public override Color ForeColor
        {
            get
            {
                if ((this.ocx != null) && base.PropsValid())
                {
                    // Reads the control's OLE foreground color and converts it to a Color.
                    return AxHost.GetColorFromOleColor(this.ocx.ForeColor);
                }
                return base.ForeColor;
            }
            set
            {
                // Stored on the base first and pushed to the control only when ocx exists, so it
                // never throws here.
                base.ForeColor = value;
                if (this.ocx != null)
                {
                    this.ocx.ForeColor = AxHost.GetOleColorFromColor(value);
                }
            }
        }

        /// <summary>
        /// Caption is a plain guarded string property. Unlike Text, it does not override anything
        /// on Control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(-518)]
        public virtual string Caption
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Caption;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("Caption", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Caption = value;
            }
        }

        /// <summary>
        /// Ambient Font override. Reads come from the control when attached and its properties are
        /// valid, and otherwise from base.Font.
        /// </summary>
        [ComAliasName("stdole.IFontDisp"), Browsable(true), DispId(-512), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public override Font Font
        {
            get
            {
                if ((this.ocx != null) && base.PropsValid())
                {
                    // Builds a managed Font from the control's OLE font on each read.
                    return AxHost.GetFontFromIFont(this.ocx.Font);
                }
                return base.Font;
            }
            set
            {
                // The base Font is updated first, so the host keeps the value while ocx is null.
                // The OLE font is then created and assigned only after attachment.
                base.Font = value;
                if (this.ocx != null)
                {
                    this.ocx.Font = (stdole.IFontDisp) AxHost.GetIFontFromFont(value);
                }
            }
        }

        /// <summary>
        /// Leftmost visible column as a short, passed through both ways.
        /// </summary>
        [DispId(0x17), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short LeftCol
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LeftCol", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LeftCol;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("LeftCol", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LeftCol = value;
            }
        }

        /// <summary>
        /// Bool pass-through with the attachment guard.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2f)]
        public virtual bool AllowArrows
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowArrows", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AllowArrows;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AllowArrows", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AllowArrows = value;
            }
        }

        /// <summary>
        /// Bool wrapper. How it interacts with TabAction is decided by the control.
        /// </summary>
        [DispId(0x31), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TabAcrossSplits
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TabAcrossSplits", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TabAcrossSplits;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TabAcrossSplits", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TabAcrossSplits = value;
            }
        }

        /// <summary>
        /// Library enum, forwarded unchanged in both directions.
        /// </summary>
        [DispId(50), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual enumTabActionConstants TabAction
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TabAction", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TabAction;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("TabAction", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TabAction = value;
            }
        }

        /// <summary>
        /// Bool pass-through with the usual guard.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x33)]
        public virtual bool WrapCellPointer
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("WrapCellPointer", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WrapCellPointer;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("WrapCellPointer", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WrapCellPointer = value;
            }
        }

        /// <summary>
        /// Int read from and written to the control. The wrapper keeps no copy of its own.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(81)]
        public virtual int ApproxCount
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ApproxCount", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ApproxCount;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ApproxCount", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ApproxCount = value;
            }
        }

        /// <summary>
        /// Read-only string taken from the control whenever it is read.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(82)]
        public virtual string ErrorText
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ErrorText", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ErrorText;
            }
        }

        /// <summary>
        /// Read-only library enum from the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(84)]
        public virtual enumAddNewModeConstants AddNewMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AddNewMode", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AddNewMode;
            }
        }

        /// <summary>
        /// Ambient Text override, which is also the class's DefaultProperty. It follows the same
        /// PropsValid fallback and base-first setter as Enabled, BackColor, ForeColor and Font.
        /// </summary>
        [DispId(0), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(true)]
        public override string Text
        {
            get
            {
                if ((this.ocx != null) && base.PropsValid())
                {
                    return this.ocx.Text;
                }
                return base.Text;
            }
            set
            {
                // The base Text is kept first, so reading Text before attachment returns this
                // value. The control receives it only once ocx is set.
                base.Text = value;
                if (this.ocx != null)
                {
                    this.ocx.Text = value;
                }
            }
        }

        /// <summary>
        /// AxHost calls this to hook up the control's events. It first builds the multicaster
        /// around this grid and then connects it to the DBGridEvents connection point on ocx.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is created before the cookie because ConnectionPointCookie needs
                // it as the sink object.
                this.eventMulticaster = new AxDBGridEventMulticaster(this);
                // If ocx is null or the connection point refuses the sink, the exception is
                // swallowed. The connection is then simply not made and cookie stays null.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSDBGrid.DBGridEvents));
            }
            catch
            {
            }
        }

        /// <summary>
        /// Releases the connection made by CreateSink. AxHost calls this when it unhooks events.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // When CreateSink failed, cookie is null and this call throws. The catch swallows
                // that exception and any from Disconnect itself, so DetachSink never throws.
                this.cookie.Disconnect();
            }
            catch
            {
            }
        }

        /// <summary>
        /// Fires OnAddNew with the sender and arguments it receives, unchanged. The null check
        /// avoids a NullReferenceException when nothing is subscribed.
        /// </summary>
        internal void RaiseOnOnAddNew(object sender, EventArgs e)
        {
            if (this.OnAddNew != null)
            {
                this.OnAddNew(sender, e);
            }
        }

        /// <summary>
        /// Forwards e as given. Subscribed handlers run synchronously in subscription order before
        /// this returns, and an exception from any of them propagates to the caller.
        /// </summary>
        internal void RaiseOnButtonClick(object sender, DBGridEvents_ButtonClickEvent e)
        {
            if (this.ButtonClick != null)
            {
                this.ButtonClick(sender, e);
            }
        }

        /// <summary>
        /// Same forward-if-subscribed pattern, for ColEdit.
        /// </summary>
        internal void RaiseOnColEdit(object sender, DBGridEvents_ColEditEvent e)
        {
            if (this.ColEdit != null)
            {
                this.ColEdit(sender, e);
            }
        }

        /// <summary>
        /// Forwards to BeforeColEdit. The caller gets back the same e object it passed, after every
        /// handler has run.
        /// </summary>
        internal void RaiseOnBeforeColEdit(object sender, DBGridEvents_BeforeColEditEvent e)
        {
            if (this.BeforeColEdit != null)
            {
                this.BeforeColEdit(sender, e);
            }
        }

        internal void RaiseOnAfterColEdit(object sender, DBGridEvents_AfterColEditEvent e)
        {
            if (this.AfterColEdit != null)
            {
                this.AfterColEdit(sender, e);
            }
        }

        /// <summary>
        /// Fires Error with the caller's e. With no subscribers this does nothing.
        /// </summary>
        internal void RaiseOnError(object sender, DBGridEvents_ErrorEvent e)
        {
            if (this.Error != null)
            {
                this.Error(sender, e);
            }
        }

        /// <summary>
        /// The Unbound raisers, from here down to UnboundGetRelativeBookmark, each forward their
        /// own argument type to the matching event. They do not read or fill in any data
        /// themselves.
        /// </summary>
        internal void RaiseOnUnboundDeleteRow(object sender, DBGridEvents_UnboundDeleteRowEvent e)
        {
            if (this.UnboundDeleteRow != null)
            {
                this.UnboundDeleteRow(sender, e);
            }
        }

        internal void RaiseOnUnboundAddData(object sender, DBGridEvents_UnboundAddDataEvent e)
        {
            if (this.UnboundAddData != null)
            {
                this.UnboundAddData(sender, e);
            }
        }

        internal void RaiseOnUnboundWriteData(object sender, DBGridEvents_UnboundWriteDataEvent e)
        {
            if (this.UnboundWriteData != null)
            {
                this.UnboundWriteData(sender, e);
            }
        }

        /// <summary>
        /// Handlers receive the caller's e as is. This method adds no data of its own to it.
        /// </summary>
        internal void RaiseOnUnboundReadData(object sender, DBGridEvents_UnboundReadDataEvent e)
        {
            if (this.UnboundReadData != null)
            {
                this.UnboundReadData(sender, e);
            }
        }

        internal void RaiseOnUnboundGetRelativeBookmark(object sender, DBGridEvents_UnboundGetRelativeBookmarkEvent e)
        {
            if (this.UnboundGetRelativeBookmark != null)
            {
                this.UnboundGetRelativeBookmark(sender, e);
            }
        }

        /// <summary>
        /// Change carries plain EventArgs, so handlers learn only that the event happened.
        /// </summary>
        internal void RaiseOnChange(object sender, EventArgs e)
        {
            if (this.Change != null)
            {
                this.Change(sender, e);
            }
        }

        /// <summary>
        /// Raises KeyPressEvent, not Control.KeyPress. Handlers attached to the inherited KeyPress
        /// are not called by this method.
        /// </summary>
        internal void RaiseOnKeyPressEvent(object sender, DBGridEvents_KeyPressEvent e)
        {
            if (this.KeyPressEvent != null)
            {
                this.KeyPressEvent(sender, e);
            }
        }

        /// <summary>
        /// Raises KeyDownEvent with the grid's own argument type rather than KeyEventArgs.
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, DBGridEvents_KeyDownEvent e)
        {
            if (this.KeyDownEvent != null)
            {
                this.KeyDownEvent(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, DBGridEvents_KeyUpEvent e)
        {
            if (this.KeyUpEvent != null)
            {
                this.KeyUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Raises MouseUpEvent. The inherited MouseUp event is left to Control and is not fired
        /// here.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, DBGridEvents_MouseUpEvent e)
        {
            if (this.MouseUpEvent != null)
            {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, DBGridEvents_MouseDownEvent e)
        {
            if (this.MouseDownEvent != null)
            {
                this.MouseDownEvent(sender, e);
            }
        }

        /// <summary>
        /// MouseMoveEvent forwarding, with the same null check as the other raisers.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, DBGridEvents_MouseMoveEvent e)
        {
            if (this.MouseMoveEvent != null)
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// SplitChange uses plain EventArgs.
        /// </summary>
        internal void RaiseOnSplitChange(object sender, EventArgs e)
        {
            if (this.SplitChange != null)
            {
                this.SplitChange(sender, e);
            }
        }

        internal void RaiseOnSelChange(object sender, DBGridEvents_SelChangeEvent e)
        {
            if (this.SelChange != null)
            {
                this.SelChange(sender, e);
            }
        }

        /// <summary>
        /// Raises ScrollEvent, the event named so that it does not clash with the Scroll method.
        /// </summary>
        internal void RaiseOnScrollEvent(object sender, DBGridEvents_ScrollEvent e)
        {
            if (this.ScrollEvent != null)
            {
                this.ScrollEvent(sender, e);
            }
        }

        internal void RaiseOnRowResize(object sender, DBGridEvents_RowResizeEvent e)
        {
            if (this.RowResize != null)
            {
                this.RowResize(sender, e);
            }
        }

        /// <summary>
        /// Forwards RowColChange with the caller's e unchanged.
        /// </summary>
        internal void RaiseOnRowColChange(object sender, DBGridEvents_RowColChangeEvent e)
        {
            if (this.RowColChange != null)
            {
                this.RowColChange(sender, e);
            }
        }

        internal void RaiseOnHeadClick(object sender, DBGridEvents_HeadClickEvent e)
        {
            if (this.HeadClick != null)
            {
                this.HeadClick(sender, e);
            }
        }

        internal void RaiseOnColResize(object sender, DBGridEvents_ColResizeEvent e)
        {
            if (this.ColResize != null)
            {
                this.ColResize(sender, e);
            }
        }

        /// <summary>
        /// The Before raisers, through BeforeColUpdate, hand the same e object to every handler in
        /// turn. Whatever the last handler leaves on it is what the caller sees.
        /// </summary>
        internal void RaiseOnBeforeUpdate(object sender, DBGridEvents_BeforeUpdateEvent e)
        {
            if (this.BeforeUpdate != null)
            {
                this.BeforeUpdate(sender, e);
            }
        }

        internal void RaiseOnBeforeInsert(object sender, DBGridEvents_BeforeInsertEvent e)
        {
            if (this.BeforeInsert != null)
            {
                this.BeforeInsert(sender, e);
            }
        }

        internal void RaiseOnBeforeDelete(object sender, DBGridEvents_BeforeDeleteEvent e)
        {
            if (this.BeforeDelete != null)
            {
                this.BeforeDelete(sender, e);
            }
        }

        internal void RaiseOnBeforeColUpdate(object sender, DBGridEvents_BeforeColUpdateEvent e)
        {
            if (this.BeforeColUpdate != null)
            {
                this.BeforeColUpdate(sender, e);
            }
        }

        /// <summary>
        /// The After raisers for update, insert and delete carry only EventArgs.
        /// </summary>
        internal void RaiseOnAfterUpdate(object sender, EventArgs e)
        {
            if (this.AfterUpdate != null)
            {
                this.AfterUpdate(sender, e);
            }
        }

        internal void RaiseOnAfterInsert(object sender, EventArgs e)
        {
            if (this.AfterInsert != null)
            {
                this.AfterInsert(sender, e);
            }
        }

        internal void RaiseOnAfterDelete(object sender, EventArgs e)
        {
            if (this.AfterDelete != null)
            {
                this.AfterDelete(sender, e);
            }
        }

        /// <summary>
        /// Forwards AfterColUpdate, the class's DefaultEvent, when it has subscribers.
        /// </summary>
        internal void RaiseOnAfterColUpdate(object sender, DBGridEvents_AfterColUpdateEvent e)
        {
            if (this.AfterColUpdate != null)
            {
                this.AfterColUpdate(sender, e);
            }
        }

        /// <summary>
        /// DblClick is a new event on this class, fired with the caller's sender and arguments.
        /// </summary>
        internal void RaiseOnDblClick(object sender, EventArgs e)
        {
            if (this.DblClick != null)
            {
                this.DblClick(sender, e);
            }
        }

        /// <summary>
        /// Raises ClickEvent rather than Control.Click, so handlers on the inherited Click event
        /// are not invoked from here.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (this.ClickEvent != null)
            {
                this.ClickEvent(sender, e);
            }
        }
    }
}
