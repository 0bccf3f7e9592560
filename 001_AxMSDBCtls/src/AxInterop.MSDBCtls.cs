/*
 * Turns the data-bound combo's COM event callbacks into .NET events on an AxDBCombo. The control
 * calls AxDBComboEventMulticaster through the DDBComboEvents interface. Each callback packs its
 * arguments into the matching event object, passes it to one of parent's Raise methods, and then
 * writes back only the arguments passed by reference, so a handler's change to a field reaches the
 * control only for those. Change carries no values and is raised with a plain EventArgs. The
 * delegates at the end give handlers a typed event object.
 */
namespace AxMSDBCtls{
	using System;
	/// <summary>
	/// Event objects, one per control event that carries values. Handlers may change the fields
	/// of by-reference arguments; the multicaster hands those back to the control.
	/// </summary>
	public class DDBComboEvents_ClickEvent {
		/// <summary>
		/// Public and writable so a handler can change it; Click copies it back into the control's
		/// by-reference argument.
		/// </summary>
		public short area;
		public DDBComboEvents_ClickEvent(short area){
			this.area = area;
		}
	}


	public class DDBComboEvents_DblClickEvent {
		public short area;
		public DDBComboEvents_DblClickEvent(short area){
			this.area = area;
		}
	}


	public class DDBComboEvents_KeyDownEvent {
		public short keyCode;
		/// <summary>
		/// shift is never written back: the control passes it by value, so a handler's change stays
		/// in the event object.
		/// </summary>
		public short shift;
		public DDBComboEvents_KeyDownEvent(short keyCode, short shift){
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}


	public class DDBComboEvents_KeyPressEvent {
		/// <summary>
		/// The only field of KeyPress; whatever a handler leaves here is copied back into the
		/// control's keyAscii.
		/// </summary>
		public short keyAscii;
		public DDBComboEvents_KeyPressEvent(short keyAscii){
			this.keyAscii = keyAscii;
		}
	}


	public class DDBComboEvents_KeyUpEvent {
		public short keyCode;
		public short shift;
		public DDBComboEvents_KeyUpEvent(short keyCode, short shift){
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}


	/// <summary>
	/// None of the mouse fields go back to the control: the callback takes them by value, so a
	/// handler's changes are lost with the event object.
	/// </summary>
	public class DDBComboEvents_MouseDownEvent {
		public short button;
		public short shift;
		/// <summary>
		/// x and y are ints here, while the drag events use floats; the interface tags these as
		/// pixel positions.
		/// </summary>
		public int x;
		public int y;
		public DDBComboEvents_MouseDownEvent(short button, short shift, int x, int y){
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}


	public class DDBComboEvents_MouseMoveEvent {
		public short button;
		public short shift;
		public int x;
		public int y;
		public DDBComboEvents_MouseMoveEvent(short button, short shift, int x, int y){
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}


	public class DDBComboEvents_MouseUpEvent {
		public short button;
		public short shift;
		public int x;
		public int y;
		public DDBComboEvents_MouseUpEvent(short button, short shift, int x, int y){
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}


	public class DDBComboEvents_OLEStartDragEvent {
		/// <summary>
		/// data is typed object but arrives as an IDispatch, since the interface marshals it that
		/// way; a handler may replace it and the new object is passed back.
		/// </summary>
		public object data;
		public int allowedEffects;
		public DDBComboEvents_OLEStartDragEvent(object data, int allowedEffects){
			this.data = data;
			this.allowedEffects = allowedEffects;
		}
	}


	public class DDBComboEvents_OLEGiveFeedbackEvent {
		public int effect;
		public bool defaultCursors;
		public DDBComboEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors){
			this.effect = effect;
			this.defaultCursors = defaultCursors;
		}
	}


	public class DDBComboEvents_OLESetDataEvent {
		public object data;
		public short dataFormat;
		public DDBComboEvents_OLESetDataEvent(object data, short dataFormat){
			this.data = data;
			this.dataFormat = dataFormat;
		}
	}


	public class DDBComboEvents_OLECompleteDragEvent {
		public int effect;
		public DDBComboEvents_OLECompleteDragEvent(int effect){
			this.effect = effect;
		}
	}


	public class DDBComboEvents_OLEDragOverEvent {
		public object data;
		public int effect;
		public short button;
		public short shift;
		public float x;
		public float y;
		/// <summary>
		/// state is the one field the drop event lacks; all seven fields are copied back after the
		/// handlers run.
		/// </summary>
		public short state;
		public DDBComboEvents_OLEDragOverEvent(object data, int effect, short button, short shift, float x, float y, short state){
			this.data = data;
			this.effect = effect;
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
			this.state = state;
		}
	}


	public class DDBComboEvents_OLEDragDropEvent {
		public object data;
		public int effect;
		public short button;
		public short shift;
		public float x;
		public float y;
		public DDBComboEvents_OLEDragDropEvent(object data, int effect, short button, short shift, float x, float y){
			this.data = data;
			this.effect = effect;
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}


	/// <summary>
	/// Sink for the control's DDBComboEvents. Each callback wraps its arguments in an event object,
	/// raises the matching event on parent with parent as sender, and copies the by-reference
	/// arguments back from the event object once the handlers have run.
	/// </summary>
	public class AxDBComboEventMulticaster : MSDBCtls.DDBComboEvents {
		/// <summary>
		/// The wrapper whose events are raised; it is also passed as sender, so handlers see the
		/// AxDBCombo rather than this sink.
		/// </summary>
		private AxMSDBCtls.AxDBCombo parent;
		public AxDBComboEventMulticaster(AxMSDBCtls.AxDBCombo parent){
			this.parent = parent;
		}


		/// <summary>
		/// Example: the control passes area 2, a handler sets e.area to 5, and area holds 5 when
		/// the call returns; with no handler change it stays 2.
		/// </summary>
		public virtual void Click(ref short area){
			DDBComboEvents_ClickEvent e = new DDBComboEvents_ClickEvent(area);
			parent.RaiseOnClickEvent(parent,e);
			area = e.area;
		}


		public virtual void DblClick(ref short area){
			DDBComboEvents_DblClickEvent e = new DDBComboEvents_DblClickEvent(area);
			parent.RaiseOnDblClick(parent,e);
			area = e.area;
		}


		/// <summary>
		/// Only keyCode goes back; a handler that sets e.keyCode to 0 leaves the caller's keyCode
		/// at 0.
		/// </summary>
		public virtual void KeyDown(ref short keyCode, short shift){
			DDBComboEvents_KeyDownEvent e = new DDBComboEvents_KeyDownEvent(keyCode,shift);
			parent.RaiseOnKeyDownEvent(parent,e);
			keyCode = e.keyCode;
		}


		public virtual void KeyPress(ref short keyAscii){
			DDBComboEvents_KeyPressEvent e = new DDBComboEvents_KeyPressEvent(keyAscii);
			parent.RaiseOnKeyPressEvent(parent,e);
			keyAscii = e.keyAscii;
		}


		public virtual void KeyUp(ref short keyCode, short shift){
			DDBComboEvents_KeyUpEvent e = new DDBComboEvents_KeyUpEvent(keyCode,shift);
			parent.RaiseOnKeyUpEvent(parent,e);
			keyCode = e.keyCode;
		}


		/// <summary>
		/// Nothing is read back from e after raising, since every argument came by value.
		/// </summary>
		public virtual void MouseDown(short button, short shift, int x, int y){
			DDBComboEvents_MouseDownEvent e = new DDBComboEvents_MouseDownEvent(button,shift,x,y);
			parent.RaiseOnMouseDownEvent(parent,e);
		}


		public virtual void MouseMove(short button, short shift, int x, int y){
			DDBComboEvents_MouseMoveEvent e = new DDBComboEvents_MouseMoveEvent(button,shift,x,y);
			parent.RaiseOnMouseMoveEvent(parent,e);
		}


		public virtual void MouseUp(short button, short shift, int x, int y){
			DDBComboEvents_MouseUpEvent e = new DDBComboEvents_MouseUpEvent(button,shift,x,y);
			parent.RaiseOnMouseUpEvent(parent,e);
		}


		/// <summary>
		/// Both data and allowedEffects return to the control, so a handler can supply the drag
		/// data and change the permitted effects.
		/// </summary>
		public virtual void OLEStartDrag(ref object data, ref int allowedEffects){
			DDBComboEvents_OLEStartDragEvent e = new DDBComboEvents_OLEStartDragEvent(data,allowedEffects);
			parent.RaiseOnOLEStartDrag(parent,e);
			data = e.data;
			allowedEffects = e.allowedEffects;
		}


		/// <summary>
		/// A handler that sets e.defaultCursors to false leaves the caller's variable false; effect
		/// passes through unchanged if no handler touches it.
		/// </summary>
		public virtual void OLEGiveFeedback(ref int effect, ref bool defaultCursors){
			DDBComboEvents_OLEGiveFeedbackEvent e = new DDBComboEvents_OLEGiveFeedbackEvent(effect,defaultCursors);
			parent.RaiseOnOLEGiveFeedback(parent,e);
			effect = e.effect;
			defaultCursors = e.defaultCursors;
		}


		public virtual void OLESetData(ref object data, ref short dataFormat){
			DDBComboEvents_OLESetDataEvent e = new DDBComboEvents_OLESetDataEvent(data,dataFormat);
			parent.RaiseOnOLESetData(parent,e);
			data = e.data;
			dataFormat = e.dataFormat;
		}


		public virtual void OLECompleteDrag(ref int effect){
			DDBComboEvents_OLECompleteDragEvent e = new DDBComboEvents_OLECompleteDragEvent(effect);
			parent.RaiseOnOLECompleteDrag(parent,e);
			effect = e.effect;
		}


		/// <summary>
		/// Copies all seven values back in parameter order; a handler can change the reported point
		/// or the effect, and the control gets the new values.
		/// </summary>
		public virtual void OLEDragOver(ref object data, ref int effect, ref short button, ref short shift, ref float x, ref float y, ref short state){
			DDBComboEvents_OLEDragOverEvent e = new DDBComboEvents_OLEDragOverEvent(data,effect,button,shift,x,y,state);
			parent.RaiseOnOLEDragOver(parent,e);
			data = e.data;
			effect = e.effect;
			button = e.button;
			shift = e.shift;
			x = e.x;
			y = e.y;
			state = e.state;
		}


		public virtual void OLEDragDrop(ref object data, ref int effect, ref short button, ref short shift, ref float x, ref float y){
			DDBComboEvents_OLEDragDropEvent e = new DDBComboEvents_OLEDragDropEvent(data,effect,button,shift,x,y);
			parent.RaiseOnOLEDragDrop(parent,e);
			data = e.data;
			effect = e.effect;
			button = e.button;
			shift = e.shift;
			x = e.x;
			y = e.y;
		}


		/// <summary>
		/// No values travel with Change, so a fresh EventArgs is raised instead of a dedicated
		/// event class.
		/// </summary>
		public virtual void Change(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnChange(parent,e);
		}
	}


	/// <summary>
	/// Handler delegates, one per event object type; sender is the AxDBCombo.
	/// </summary>
	public delegate void DDBComboEvents_ClickEventHandler(object sender, DDBComboEvents_ClickEvent e);
	public delegate void DDBComboEvents_DblClickEventHandler(object sender, DDBComboEvents_DblClickEvent e);
	public delegate void DDBComboEvents_KeyDownEventHandler(object sender, DDBComboEvents_KeyDownEvent e);
	public delegate void DDBComboEvents_KeyPressEventHandler(object sender, DDBComboEvents_KeyPressEvent e);
	public delegate void DDBComboEvents_KeyUpEventHandler(object sender, DDBComboEvents_KeyUpEvent e);
	public delegate void DDBComboEvents_MouseDownEventHandler(object sender, DDBComboEvents_MouseDownEvent e);
	public delegate void DDBComboEvents_MouseMoveEventHandler(object sender, DDBComboEvents_MouseMoveEvent e);
	public delegate void DDBComboEvents_MouseUpEventHandler(object sender, DDBComboEvents_MouseUpEvent e);
	public delegate void DDBComboEvents_OLECompleteDragEventHandler(object sender, DDBComboEvents_OLECompleteDragEvent e);
	public delegate void DDBComboEvents_OLEDragDropEventHandler(object sender, DDBComboEvents_OLEDragDropEvent e);
	public delegate void DDBComboEvents_OLEDragOverEventHandler(object sender, DDBComboEvents_OLEDragOverEvent e);
	public delegate void DDBComboEvents_OLEGiveFeedbackEventHandler(object sender, DDBComboEvents_OLEGiveFeedbackEvent e);
	public delegate void DDBComboEvents_OLESetDataEventHandler(object sender, DDBComboEvents_OLESetDataEvent e);
	public delegate void DDBComboEvents_OLEStartDragEventHandler(object sender, DDBComboEvents_OLEStartDragEvent e);
}
