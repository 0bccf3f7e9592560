/*
 * Hosts a COM combo-box control inside Windows Forms and exposes its properties, methods and
 * events as .NET members. AttachInterfaces casts the hosted object to the typed interface and
 * stores it in ocx, which every dispatch member reads. Most members throw
 * InvalidActiveXStateException while ocx is null. BackColor, ForeColor, Font, Enabled and
 * RightToLeft instead store their value in the base control and fall back to it until the control
 * can answer. For events, CreateSink connects a multicaster built around this instance to the
 * control's DDBComboEvents connection point, and the internal Raise methods pass each event on to
 * this control's subscribers.
 */
namespace AxMSDBCtls
{


    /// <summary>
    /// This class contains properties, methods and events defined in the underlying Ocx class.
    /// </summary>
    [System.ComponentModel.DefaultPropertyAttribute("defText")]
    [System.ComponentModel.DefaultEventAttribute("Change")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{faeee760-117e-101b-8933-08002b2f4f5a}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxDBCombo : System.Windows.Forms.AxHost
    {
		/// <summary>
		/// Typed view of the hosted control. It stays null until AttachInterfaces assigns it, and
		/// it also stays null if that cast throws, because the exception is swallowed there. Every
		/// dispatch member below checks it before use.
		/// </summary>
		private MSDBCtls.IDBCombo ocx = null;

        /// <summary>
        /// Sink object for the control's events. CreateSink creates it with this instance and hands
        /// it to the connection point cookie.
        /// </summary>
        private AxDBComboEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection to the control's DDBComboEvents source, created in CreateSink and released by
        /// DetachSink. If CreateSink never assigned it, the Disconnect call in DetachSink throws
        /// and that exception is swallowed there.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Creates a new AxDBCombo control host.
        /// </summary>
        public AxDBCombo() : 
                base("faeee760-117e-101b-8933-08002b2f4f5a")
        {
            // The base constructor receives the same CLSID string as ClsidAttribute on the class.
            // Registering AboutBox as the about-box delegate routes the base class's about-box
            // request to AboutBox, which throws if the control is not attached yet.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
        }

        #region Dispatch Methods
		
        #region defText
		
        /// <summary>
        /// DispId 0 is the dispatch default member. The property is hidden from both the designer's
        /// code serialization and the property grid, so it is only reachable from code at run time.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(0)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual string defText
        {
            get 
			{
                // When the control is not attached yet, this throws InvalidActiveXStateException
                // naming the property and a PropertyGet access. Callers therefore get a
                // descriptive AxHost error instead of a NullReferenceException. Every guarded
                // getter in this class follows the same pattern.
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("defText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.defText;
            }
            // The setter repeats the guard with PropertySet, so the exception tells which kind of
            // access failed. No value is stored locally, so a write made before attachment is lost
            // rather than deferred.
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("defText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.defText = value;
            }
        }
        #endregion
        #region ListField
		
        /// <summary>
        /// ListField has no BrowsableAttribute(false), so it appears in the property grid. Its
        /// value is still not written into designer-generated code.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual string ListField
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					// The property name in the exception message is a literal string. Renaming the
					// property without changing it leaves the message naming the old name.
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ListField", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.ListField;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ListField", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.ListField = value;
            }
        }
        #endregion
        #region BoundText
		
        /// <summary>
        /// BindableSupport.Default leaves it to the binding infrastructure's default whether
        /// BoundText is offered for data binding. RowSource, by contrast, is marked Yes.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.ComponentModel.BindableAttribute(System.ComponentModel.BindableSupport.Default)]
        public virtual string BoundText
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                // The string comes straight from the control with no conversion or caching. Each
                // read is a fresh call across the COM boundary.
                return this.ocx.BoundText;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.BoundText = value;
            }
        }
        #endregion
        #region BoundColumn
		
        /// <summary>
        /// BoundColumn follows the same guarded get and set as the other string properties. Reads
        /// and writes go straight to the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual string BoundColumn
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.BoundColumn;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BoundColumn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.BoundColumn = value;
            }
        }
        #endregion

        #region Style
		
        /// <summary>
        /// The enum type comes from the interop assembly and is passed through unchanged in both
        /// directions. No range check is done here, so any validation of the value happens in the
        /// control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual MSDBCtls.StyleConstants Style
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Style", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.Style;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Style", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.Style = value;
            }
        }
        #endregion

        #region MousePointer
		
        /// <summary>
        /// Like Style, the MousePointer enum value is passed through untouched. Its effect on the
        /// cursor is decided by the control, not by the .NET Cursor property.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual MSDBCtls.MousePointerConstants MousePointer
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.MousePointer;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MousePointer", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.MousePointer = value;
            }
        }
        #endregion

        #region Locked
		
        /// <summary>
        /// Locked is a plain bool forwarded without change.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual bool Locked
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.Locked;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Locked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.Locked = value;
            }
        }
        #endregion

        #region MouseIcon
		
        /// <summary>
        /// The COM side uses stdole.IPictureDisp, as the ComAliasName shows, while this wrapper
        /// exposes System.Drawing.Image. Both directions are therefore converted with AxHost
        /// helpers.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IPictureDisp")]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual System.Drawing.Image MouseIcon
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseIcon", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                // GetPictureFromIPicture turns the COM picture returned by the control into a .NET
                // image, and the cast narrows the helper's result to Image.
                return ((System.Drawing.Image)(GetPictureFromIPicture(this.ocx.MouseIcon)));
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseIcon", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				// The reverse helper GetIPictureFromPicture builds a COM picture from the Image.
				// The cast to IPictureDisp matches the type the interface property expects.
				this.ocx.MouseIcon = ((stdole.IPictureDisp)(GetIPictureFromPicture(value)));
            }
        }
        #endregion

        #region IntegralHeight
		
        /// <summary>
        /// IntegralHeight is a bool forwarded unchanged. Any resizing that results is done by the
        /// control, not by this host.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual bool IntegralHeight
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IntegralHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.IntegralHeight;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IntegralHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.IntegralHeight = value;
            }
        }
        #endregion
        #region SelStart
		
        /// <summary>
        /// SelStart, SelLength and SelText are hidden from the property grid, so they are meant for
        /// run-time use only. SelStart is an int offset handed to the control without bounds
        /// checking here.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int SelStart
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelStart", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.SelStart;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelStart", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.SelStart = value;
            }
        }
        #endregion
        #region SelLength
		
        /// <summary>
        /// SelLength is forwarded as an int. Negative or oversized values reach the control as
        /// given.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int SelLength
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.SelLength;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelLength", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.SelLength = value;
            }
        }
        #endregion
        #region SelText
		
        /// <summary>
        /// SelText reads or replaces the selected text through the control. The wrapper adds
        /// nothing beyond the attachment guard.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual string SelText
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.SelText;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.SelText = value;
            }
        }
        #endregion

        #region MatchEntry
		
        /// <summary>
        /// MatchEntry is an enum passed through unchanged, like Style.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual MSDBCtls.MatchEntryConstants MatchEntry
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MatchEntry", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.MatchEntry;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MatchEntry", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.MatchEntry = value;
            }
        }
        #endregion

        #region SelectedItem
		
        /// <summary>
        /// This method is read only.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual object SelectedItem
        {
            // SelectedItem has only a getter. The object from the control is returned as is, with
            // no conversion to a .NET type.
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectedItem", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.SelectedItem;
            }
        }
        #endregion

        #region VisibleCount
		
        /// <summary>
        /// This method is read only.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual short VisibleCount
        {
            // The count is a 16-bit short because that is the type the interface declares.
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VisibleCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.VisibleCount;
            }
        }
        #endregion
        #region CtlText
		
        /// <summary>
        /// CtlText reads and writes the control's Text member under a different name. It does not
        /// override the inherited Control.Text, so the two can hold different values.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual string CtlText
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                // The value is read from ocx.Text, not from the base control's Text.
                return this.ocx.Text;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlText", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.Text = value;
            }
        }
        #endregion

        #region RowSource
		
        /// <summary>
        /// RowSource is marked bindable but hidden from the property grid. The row cursor object is
        /// handed to and from the control unchanged.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.ComponentModel.BindableAttribute(System.ComponentModel.BindableSupport.Yes)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual MSDBCtls.IRowCursor RowSource
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowSource", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.RowSource;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RowSource", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.RowSource = value;
            }
        }
        #endregion
        #region BackColor
		
        /// <summary>
        /// BackColor overrides the base property and uses the standard dispatch id for back color.
        /// Unlike the guarded properties, it never throws when the control is missing.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.Runtime.InteropServices.DispIdAttribute(-501)]
        [System.ComponentModel.BrowsableAttribute(true)]
        public override System.Drawing.Color BackColor
        {
            get {
                // The control is asked only when it is attached and PropsValid reports its
                // properties usable. Otherwise the value held by the base class is returned. For
                // example, a color set before attachment is read back from base.BackColor.
                if ((this.ocx != null) && this.PropsValid()) 
				{
					return GetColorFromOleColor(this.ocx.BackColor);
				}
                return base.BackColor;
            }
            set 
			{
                // The base value is written first, so the color survives even when ocx is still
                // null. The control is only updated if it is already attached.
                base.BackColor = value;
                if ((this.ocx != null)) 
				{
					// GetOleColorFromColor converts the .NET Color into the control's unsigned OLE
					// color form, as the ComAliasName on the property indicates.
					this.ocx.BackColor = GetOleColorFromColor(value);
				}
            }
        }
        #endregion
        #region ForeColor
		
        /// <summary>
        /// ForeColor follows the same ambient pattern as BackColor, using the standard fore color
        /// dispatch id.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.UInt32")]
        [System.Runtime.InteropServices.DispIdAttribute(-513)]
        [System.ComponentModel.BrowsableAttribute(true)]
        public override System.Drawing.Color ForeColor
        {
            get {
                // GetColorFromOleColor turns the control's OLE color back into a Color when the
                // control can answer.
                if ((this.ocx != null) && this.PropsValid()) 
				{
					return GetColorFromOleColor(this.ocx.ForeColor);
				}
                return base.ForeColor;
            }
            set 
			{
                base.ForeColor = value;
                // When ocx is null the assignment stops at the base class.
                if ((this.ocx != null)) 
				{
					this.ocx.ForeColor = GetOleColorFromColor(value);
				}
            }
        }
        #endregion
        #region Font

        /// <summary>
        /// The COM side uses stdole.IFontDisp while the .NET side uses Font, so both directions go
        /// through AxHost conversion helpers.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.IFontDisp")]
        [System.ComponentModel.BindableAttribute(System.ComponentModel.BindableSupport.Yes)]
        [System.Runtime.InteropServices.DispIdAttribute(-512)]
        [System.ComponentModel.BrowsableAttribute(true)]
        public override System.Drawing.Font Font
        {
            get {
                if ((this.ocx != null) && this.PropsValid()) 
				{
					// GetFontFromIFont creates the .NET font from the control's font object. The
					// cast narrows the helper's result to Font.
					return ((System.Drawing.Font)(GetFontFromIFont(this.ocx.Font)));
				}
                return base.Font;
            }
            set 
			{
                // The base font is updated before the control, matching the color properties, so
                // the value is kept while the control is absent.
                base.Font = value;
                if ((this.ocx != null)) 
				{
					// GetIFontFromFont produces the COM font object that the control's Font
					// property accepts.
					this.ocx.Font = ((stdole.IFontDisp)(GetIFontFromFont(value)));
				}
            }
        }
        #endregion
        #region Enabled
		
        /// <summary>
        /// Enabled uses the standard enabled dispatch id and is marked bindable.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-514)]
        [System.ComponentModel.BrowsableAttribute(true)]
        [System.ComponentModel.BindableAttribute(System.ComponentModel.BindableSupport.Yes)]
        public override bool Enabled
        {
            get 
			{
                // While the control is missing or its properties are not yet valid, the base
                // class's Enabled state is returned.
                if ((this.ocx != null) && this.PropsValid()) 
				{
					return this.ocx.Enabled;
				}
                return base.Enabled;
            }
            set 
			{
                // Setting the base first keeps the host window's enabled state in step with the
                // value even before the control is attached.
                base.Enabled = value;
                if ((this.ocx != null)) 
				{
					this.ocx.Enabled = value;
				}
            }
        }
        #endregion
        #region MatchedWithList
		
        /// <summary>
        /// This method is read only.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual bool MatchedWithList
        {
            // MatchedWithList is read-only and returns the control's bool as is.
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MatchedWithList", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.MatchedWithList;
            }
        }
        #endregion

        #region Appearance
		
        /// <summary>
        /// Appearance is an enum passed through unchanged, like the other interop enums.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual MSDBCtls.AppearanceConstants Appearance
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Appearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.Appearance;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Appearance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.Appearance = value;
            }
        }
        #endregion
        #region Hwnd
		
        /// <summary>
        /// This method is read only.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.ComAliasNameAttribute("System.Int32")]
        [System.Runtime.InteropServices.DispIdAttribute(-515)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual int Hwnd
        {
            // Hwnd returns the int the control reports as its window handle. It is read-only and
            // hidden from the property grid.
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Hwnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.Hwnd;
            }
        }
        #endregion
        #region RightToLeft
		
        /// <summary>
        /// RightToLeft is an ambient bool, stored in the base class first and forwarded once the
        /// control is attached.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(-611)]
        [System.ComponentModel.BrowsableAttribute(true)]
        public override bool RightToLeft
        {
            get 
			{
                // Before attachment or while PropsValid is false, the base value is returned.
                if ((this.ocx != null) && this.PropsValid()) 
				{
					return this.ocx.RightToLeft;
				}
                return base.RightToLeft;
            }
            set 
			{
                base.RightToLeft = value;
                if ((this.ocx != null)) 
				{
					this.ocx.RightToLeft = value;
				}
            }
        }
        #endregion

        #region OLEDragMode
		
        /// <summary>
        /// OLEDragMode and OLEDropMode forward their enum values unchanged. The guard here uses the
        /// same exception as the data properties.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1550)]
        public virtual MSDBCtls.OLEDragConstants OLEDragMode
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDragMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.OLEDragMode;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDragMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.OLEDragMode = value;
            }
        }
        #endregion
        #region OLEDropMode
		
        /// <summary>
        /// OLEDropMode is passed straight to the control.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(1551)]
        public virtual MSDBCtls.OLEDropConstants OLEDropMode
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDropMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.OLEDropMode;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDropMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.OLEDropMode = value;
            }
        }
        #endregion

        #region CacheUp
		
        /// <summary>
        /// CacheUp, CacheDown and SmoothScroll use dispatch ids 100 to 102, are hidden from the
        /// property grid, and are forwarded without checks.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual short CacheUp
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CacheUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.CacheUp;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CacheUp", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.CacheUp = value;
            }
        }
        #endregion
        #region CacheDown
		
        /// <summary>
        /// CacheDown is a short, passed to the control as given.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual short CacheDown
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CacheDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.CacheDown;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CacheDown", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.CacheDown = value;
            }
        }
        #endregion
        #region SmoothScroll
		
        /// <summary>
        /// SmoothScroll is a bool forwarded unchanged.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        [System.ComponentModel.BrowsableAttribute(false)]
        public virtual bool SmoothScroll
        {
            get 
			{
                if ((this.ocx == null)) 
				{
					throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SmoothScroll", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
				}
                return this.ocx.SmoothScroll;
            }
            set 
			{
                if ((this.ocx == null)) 
				{
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SmoothScroll", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
				this.ocx.SmoothScroll = value;
            }
        }
        #endregion

        /// <summary>
        /// Each event is raised only by its matching Raise method further down. Events named with
        /// an Event suffix do not replace the inherited Control events of similar name: for
        /// example, RaiseOnClickEvent invokes ClickEvent, never Control.Click.
        /// </summary>
        public event DDBComboEvents_OLEDragDropEventHandler OLEDragDrop;
        public event DDBComboEvents_OLEDragOverEventHandler OLEDragOver;
        public event DDBComboEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public event DDBComboEvents_OLESetDataEventHandler OLESetData;
        public event DDBComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public event DDBComboEvents_OLEStartDragEventHandler OLEStartDrag;
        /// <summary>
        /// Change uses the plain EventHandler signature and is the class's default event, so it is
        /// the one the designer wires on double-click.
        /// </summary>
        public event System.EventHandler Change;
        public event DDBComboEvents_MouseUpEventHandler MouseUpEvent;
        public event DDBComboEvents_MouseMoveEventHandler MouseMoveEvent;
        public event DDBComboEvents_MouseDownEventHandler MouseDownEvent;
        public event DDBComboEvents_KeyUpEventHandler KeyUpEvent;
        public event DDBComboEvents_KeyPressEventHandler KeyPressEvent;
        public event DDBComboEvents_KeyDownEventHandler KeyDownEvent;
        public event DDBComboEvents_DblClickEventHandler DblClick;
        public event DDBComboEvents_ClickEventHandler ClickEvent;
		
        #region OLEDrag
		
        /// <summary>
        /// OLEDrag asks the control to begin a drag operation. Like every method here, it throws
        /// the AxHost state exception with MethodInvoke when the control is missing.
        /// </summary>
        public virtual void OLEDrag()
        {
            if ((this.ocx == null)) 
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDrag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
            this.ocx.OLEDrag();
        }
        #endregion
        #region CtlRefresh

        /// <summary>
        /// CtlRefresh calls the control's own Refresh. It does not repaint through the inherited
        /// Control.Refresh.
        /// </summary>
        public virtual void CtlRefresh()
        {
            if ((this.ocx == null)) 
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlRefresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
            this.ocx.Refresh();
        }
        #endregion
        #region AboutBox

		/// <summary>
		/// AboutBox is also the delegate registered in the constructor, so the base class's
		/// about-box request ends here.
		/// </summary>
		public virtual void AboutBox()
        {
            if ((this.ocx == null)) 
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
            this.ocx.AboutBox();
        }
        #endregion
        #region get_VisibleItems
		
        /// <summary>
        /// The index is passed to the control as given, without range checking. Whatever the
        /// control returns comes back as an untyped object.
        /// </summary>
        public virtual object get_VisibleItems(short nIndex)
        {
            if ((this.ocx == null)) 
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_VisibleItems", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
            return this.ocx.get_VisibleItems(nIndex);
        }
        #endregion
        #region ReFill

        /// <summary>
        /// ReFill is forwarded to the control with no arguments and returns nothing.
        /// </summary>
        public virtual void ReFill()
        {
            if ((this.ocx == null)) 
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReFill", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
            this.ocx.ReFill();
        }
        #endregion
        #endregion
		
        #region ConnectionPoint Interactions

        /// <summary>
        /// Creates the connection point.
        /// </summary>
        protected override void CreateSink()
        {
            try 
			{
                // The multicaster must exist before the cookie is created, because the cookie
                // subscribes that object as the sink.
                this.eventMulticaster = new AxDBComboEventMulticaster(this);
                // This subscribes the multicaster to the control's DDBComboEvents interface. If
                // ocx is null or the connection fails, the exception is swallowed and none of the
                // events below will be raised.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSDBCtls.DDBComboEvents));
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Detaches the connection point.
        /// </summary>
        protected override void DetachSink()
        {
            try 
			{
                // Disconnect ends the subscription made in CreateSink. Any exception, including
                // one from a never-created cookie, is ignored.
                this.cookie.Disconnect();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Attaches the interfaces.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try 
			{
				// GetOcx returns the hosted COM object, and the cast gives the typed interface
				// every member uses. On failure ocx stays null, so guarded members throw and the
				// ambient properties fall back to base values.
				this.ocx = ((MSDBCtls.IDBCombo)(this.GetOcx()));
            }
            catch (System.Exception)
            {
            }
        }
        #endregion
        #region Event Firing

		/// <summary>
		/// When no handler is subscribed, the call does nothing. Otherwise sender and arguments are
		/// passed on to the subscribers unchanged. The same pattern holds for every Raise method
		/// below.
		/// </summary>
		internal void RaiseOnOLEDragDrop(object sender, DDBComboEvents_OLEDragDropEvent e) 
        {
            if ((OLEDragDrop != null)) 
			{
                OLEDragDrop(sender, e);
            }
        }

		/// <summary>
		/// OLEDragOver subscribers receive the argument object as given, so it is the same instance
		/// the caller holds.
		/// </summary>
		internal void RaiseOnOLEDragOver(object sender, DDBComboEvents_OLEDragOverEvent e) 
        {
            if ((OLEDragOver != null)) 
			{
                OLEDragOver(sender, e);
            }
        }

		/// <summary>
		/// OLECompleteDrag is forwarded only when at least one handler is attached.
		/// </summary>
		internal void RaiseOnOLECompleteDrag(object sender, DDBComboEvents_OLECompleteDragEvent e) 
        {
            if ((OLECompleteDrag != null)) 
			{
                OLECompleteDrag(sender, e);
            }
        }

		/// <summary>
		/// OLESetData subscribers get the caller's sender rather than this control, unless the
		/// caller passes this control.
		/// </summary>
		internal void RaiseOnOLESetData(object sender, DDBComboEvents_OLESetDataEvent e) 
        {
            if ((OLESetData != null)) 
			{
                OLESetData(sender, e);
            }
        }

		/// <summary>
		/// OLEGiveFeedback is raised the same way, with a null check before the call.
		/// </summary>
		internal void RaiseOnOLEGiveFeedback(object sender, DDBComboEvents_OLEGiveFeedbackEvent e) 
        {
            if ((OLEGiveFeedback != null)) 
			{
                OLEGiveFeedback(sender, e);
            }
        }

		/// <summary>
		/// OLEStartDrag is forwarded to its subscribers unchanged.
		/// </summary>
		internal void RaiseOnOLEStartDrag(object sender, DDBComboEvents_OLEStartDragEvent e) 
        {
            if ((OLEStartDrag != null)) 
			{
                OLEStartDrag(sender, e);
            }
        }

		/// <summary>
		/// Change is the one event here with plain EventArgs and no custom argument type.
		/// </summary>
		internal void RaiseOnChange(object sender, System.EventArgs e) 
        {
            if ((Change != null)) 
			{
                Change(sender, e);
            }
        }

		/// <summary>
		/// RaiseOnMouseUpEvent invokes MouseUpEvent, not the inherited MouseUp event.
		/// </summary>
		internal void RaiseOnMouseUpEvent(object sender, DDBComboEvents_MouseUpEvent e) 
        {
            if ((MouseUpEvent != null)) 
			{
                MouseUpEvent(sender, e);
            }
        }

		/// <summary>
		/// RaiseOnMouseMoveEvent invokes MouseMoveEvent only, not the inherited MouseMove.
		/// </summary>
		internal void RaiseOnMouseMoveEvent(object sender, DDBComboEvents_MouseMoveEvent e) 
        {
            if ((MouseMoveEvent != null)) 
			{
                MouseMoveEvent(sender, e);
            }
        }

		/// <summary>
		/// RaiseOnMouseDownEvent invokes MouseDownEvent, leaving the inherited MouseDown untouched.
		/// </summary>
		internal void RaiseOnMouseDownEvent(object sender, DDBComboEvents_MouseDownEvent e) 
        {
            if ((MouseDownEvent != null)) 
			{
                MouseDownEvent(sender, e);
            }
        }

		/// <summary>
		/// RaiseOnKeyUpEvent invokes KeyUpEvent, separate from Control.KeyUp.
		/// </summary>
		internal void RaiseOnKeyUpEvent(object sender, DDBComboEvents_KeyUpEvent e) 
        {
            if ((KeyUpEvent != null)) 
			{
                KeyUpEvent(sender, e);
            }
        }

		/// <summary>
		/// RaiseOnKeyPressEvent invokes KeyPressEvent, separate from Control.KeyPress.
		/// </summary>
		internal void RaiseOnKeyPressEvent(object sender, DDBComboEvents_KeyPressEvent e) 
        {
            if ((KeyPressEvent != null)) 
			{
                KeyPressEvent(sender, e);
            }
        }

		/// <summary>
		/// RaiseOnKeyDownEvent invokes KeyDownEvent, separate from Control.KeyDown.
		/// </summary>
		internal void RaiseOnKeyDownEvent(object sender, DDBComboEvents_KeyDownEvent e) 
        {
            if ((KeyDownEvent != null)) 
			{
                KeyDownEvent(sender, e);
            }
        }

		/// <summary>
		/// DblClick keeps the control's name and its own argument type, and it is not the inherited
		/// DoubleClick event.
		/// </summary>
		internal void RaiseOnDblClick(object sender, DDBComboEvents_DblClickEvent e) 
        {
            if ((DblClick != null)) 
			{
                DblClick(sender, e);
            }
        }

		/// <summary>
		/// RaiseOnClickEvent invokes ClickEvent. The inherited Click event is not raised from here.
		/// </summary>
		internal void RaiseOnClickEvent(object sender, DDBComboEvents_ClickEvent e) 
        {
            if ((ClickEvent != null)) 
			{
                ClickEvent(sender, e);
            }
        }
        #endregion




    }
}
