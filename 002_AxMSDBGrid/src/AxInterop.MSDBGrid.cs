/*
 * Carries grid control callbacks into .NET events. One argument class per callback holds that
 * callback's parameters as public fields. AxDBGridEventMulticaster implements
 * MSDBGrid.DBGridEvents and, for each callback, builds the matching argument object and passes it
 * to a RaiseOn method on the parent AxDBGrid, with that parent as sender; callbacks without
 * parameters get a fresh System.EventArgs instead. After the raise it copies back every ref
 * parameter, so a handler that edits the field changes the value the caller gets; by-value
 * parameters are never copied back. The delegates at the end give the handler signature for each
 * argument class.
 */
namespace AxMSDBGrid{
	using System;
	/// <summary>
	/// Holds the column index for ButtonClick. It is read by handlers only, and no value goes back
	/// to the control.
	/// </summary>
	public class DBGridEvents_ButtonClickEvent {
		public short colIndex;
		public DBGridEvents_ButtonClickEvent(short colIndex){
			this.colIndex = colIndex;
		}
	}


	public class DBGridEvents_ColEditEvent {
		public short colIndex;
		public DBGridEvents_ColEditEvent(short colIndex){
			this.colIndex = colIndex;
		}

	}


	/// <summary>
	/// colIndex and keyAscii arrive by value, and BeforeColEdit copies back only cancel. A handler
	/// that changes keyAscii here therefore affects nothing outside the handlers.
	/// </summary>
	public class DBGridEvents_BeforeColEditEvent {
		public short colIndex;
		public short keyAscii;
		public short cancel;
		public DBGridEvents_BeforeColEditEvent(short colIndex, short keyAscii, short cancel){
			this.colIndex = colIndex;
			this.keyAscii = keyAscii;
			this.cancel = cancel;
		}

	}


	public class DBGridEvents_AfterColEditEvent {
		public short colIndex;
		public DBGridEvents_AfterColEditEvent(short colIndex){
			this.colIndex = colIndex;
		}

	}


	/// <summary>
	/// Error copies back only response; dataError is input only.
	/// </summary>
	public class DBGridEvents_ErrorEvent {
		public short dataError;
		public short response;
		public DBGridEvents_ErrorEvent(short dataError, short response){
			this.dataError = dataError;
			this.response = response;
		}

	}


	/// <summary>
	/// bookmark is both input and output: UnboundDeleteRow returns whatever this field holds after
	/// the handlers run.
	/// </summary>
	public class DBGridEvents_UnboundDeleteRowEvent {
		public object bookmark;
		public DBGridEvents_UnboundDeleteRowEvent(object bookmark){
			this.bookmark = bookmark;
		}

	}


	/// <summary>
	/// rowBuf is passed through as is and is never reassigned by the multicaster; only
	/// newRowBookmark is read back after the raise.
	/// </summary>
	public class DBGridEvents_UnboundAddDataEvent {
		public MSDBGrid.RowBuffer rowBuf;
		public object newRowBookmark;
		public DBGridEvents_UnboundAddDataEvent(MSDBGrid.RowBuffer rowBuf, object newRowBookmark){
			this.rowBuf = rowBuf;
			this.newRowBookmark = newRowBookmark;
		}

	}


	public class DBGridEvents_UnboundWriteDataEvent {
		public MSDBGrid.RowBuffer rowBuf;
		public object writeLocation;
		public DBGridEvents_UnboundWriteDataEvent(MSDBGrid.RowBuffer rowBuf, object writeLocation){
			this.rowBuf = rowBuf;
			this.writeLocation = writeLocation;
		}

	}


	/// <summary>
	/// Only startLocation is copied back after the raise; rowBuf and readPriorRows are inputs only.
	/// </summary>
	public class DBGridEvents_UnboundReadDataEvent {
		public MSDBGrid.RowBuffer rowBuf;
		public object startLocation;
		public bool readPriorRows;
		public DBGridEvents_UnboundReadDataEvent(MSDBGrid.RowBuffer rowBuf, object startLocation, bool readPriorRows){
			this.rowBuf = rowBuf;
			this.startLocation = startLocation;
			this.readPriorRows = readPriorRows;
		}

	}


	/// <summary>
	/// Three of the four fields are returned: startLocation, newLocation and approximatePosition
	/// are copied back after the raise, while offSet is input only. For example, if a handler sets
	/// newLocation to 5 and approximatePosition to 12, the caller receives 5 and 12 through its ref
	/// arguments.
	/// </summary>
	public class DBGridEvents_UnboundGetRelativeBookmarkEvent {
		public object startLocation;
		public int offSet;
		public object newLocation;
		public int approximatePosition;
		public DBGridEvents_UnboundGetRelativeBookmarkEvent(object startLocation, int offSet, object newLocation, int approximatePosition){
			this.startLocation = startLocation;
			this.offSet = offSet;
			this.newLocation = newLocation;
			this.approximatePosition = approximatePosition;
		}

	}


	public class DBGridEvents_KeyPressEvent {
		public short keyAscii;
		public DBGridEvents_KeyPressEvent(short keyAscii){
			this.keyAscii = keyAscii;
		}

	}


	/// <summary>
	/// KeyDown copies back keyCode but not shift; KeyUpEvent below follows the same rule.
	/// </summary>
	public class DBGridEvents_KeyDownEvent {
		public short keyCode;
		public short shift;
		public DBGridEvents_KeyDownEvent(short keyCode, short shift){
			this.keyCode = keyCode;
			this.shift = shift;
		}

	}


	public class DBGridEvents_KeyUpEvent {
		public short keyCode;
		public short shift;
		public DBGridEvents_KeyUpEvent(short keyCode, short shift){
			this.keyCode = keyCode;
			this.shift = shift;
		}

	}


	/// <summary>
	/// The mouse argument classes for up, down and move are input only: none of their fields is
	/// read back after the raise.
	/// </summary>
	public class DBGridEvents_MouseUpEvent {
		public short button;
		public short shift;
		public int x;
		public int y;
		public DBGridEvents_MouseUpEvent(short button, short shift, int x, int y){
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}

	}


	public class DBGridEvents_MouseDownEvent {
		public short button;
		public short shift;
		public int x;
		public int y;
		public DBGridEvents_MouseDownEvent(short button, short shift, int x, int y){
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}

	}


	public class DBGridEvents_MouseMoveEvent {
		public short button;
		public short shift;
		public int x;
		public int y;
		public DBGridEvents_MouseMoveEvent(short button, short shift, int x, int y){
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}

	}


	/// <summary>
	/// The single-field cancel classes for SelChange, Scroll, RowResize, BeforeUpdate, BeforeInsert
	/// and BeforeDelete each start with the caller's cancel value. They hand back whatever value
	/// the handlers leave in it.
	/// </summary>
	public class DBGridEvents_SelChangeEvent {
		public short cancel;
		public DBGridEvents_SelChangeEvent(short cancel){
			this.cancel = cancel;
		}

	}


	public class DBGridEvents_ScrollEvent {
		public short cancel;
		public DBGridEvents_ScrollEvent(short cancel){
			this.cancel = cancel;
		}

	}


	public class DBGridEvents_RowResizeEvent {
		public short cancel;
		public DBGridEvents_RowResizeEvent(short cancel){
			this.cancel = cancel;
		}

	}


	/// <summary>
	/// RowColChange copies back lastRow; lastCol is input only.
	/// </summary>
	public class DBGridEvents_RowColChangeEvent {
		public object lastRow;
		public short lastCol;
		public DBGridEvents_RowColChangeEvent(object lastRow, short lastCol){
			this.lastRow = lastRow;
			this.lastCol = lastCol;
		}

	}


	public class DBGridEvents_HeadClickEvent {
		public short colIndex;
		public DBGridEvents_HeadClickEvent(short colIndex){
			this.colIndex = colIndex;
		}

	}


	public class DBGridEvents_ColResizeEvent {
		public short colIndex;
		public short cancel;
		public DBGridEvents_ColResizeEvent(short colIndex, short cancel){
			this.colIndex = colIndex;
			this.cancel = cancel;
		}

	}


	public class DBGridEvents_BeforeUpdateEvent {
		public short cancel;
		public DBGridEvents_BeforeUpdateEvent(short cancel){
			this.cancel = cancel;
		}

	}


	public class DBGridEvents_BeforeInsertEvent {
		public short cancel;
		public DBGridEvents_BeforeInsertEvent(short cancel){
			this.cancel = cancel;
		}

	}


	public class DBGridEvents_BeforeDeleteEvent {
		public short cancel;
		public DBGridEvents_BeforeDeleteEvent(short cancel){
			this.cancel = cancel;
		}

	}


	/// <summary>
	/// BeforeColUpdate copies back both oldValue and cancel; colIndex is input only.
	/// </summary>
	public class DBGridEvents_BeforeColUpdateEvent {
		public short colIndex;
		public object oldValue;
		public short cancel;
		public DBGridEvents_BeforeColUpdateEvent(short colIndex, object oldValue, short cancel){
			this.colIndex = colIndex;
			this.oldValue = oldValue;
			this.cancel = cancel;
		}

	}


	public class DBGridEvents_AfterColUpdateEvent {
		public short colIndex;
		public DBGridEvents_AfterColUpdateEvent(short colIndex){
			this.colIndex = colIndex;
		}

	}


	/// <summary>
	/// Receives each callback through the MSDBGrid.DBGridEvents methods and turns it into a raise
	/// on the parent grid. Each method follows the same order: build the argument object from the
	/// parameters, call the parent's RaiseOn method, then assign the ref parameters from the
	/// object's fields. If the copy-back ran before the raise, the caller would get back the
	/// unchanged input values.
	/// </summary>
	public class AxDBGridEventMulticaster : MSDBGrid.DBGridEvents {
		/// <summary>
		/// The grid whose events are raised. It is set once in the constructor and dereferenced by
		/// every callback, so it must not be null, or each callback throws NullReferenceException.
		/// </summary>
		private AxMSDBGrid.AxDBGrid parent;
		public AxDBGridEventMulticaster(AxMSDBGrid.AxDBGrid parent){
			this.parent = parent;
		}

		/// <summary>
		/// Callbacks without parameters create a new System.EventArgs per call, and nothing is
		/// returned to the caller.
		/// </summary>
		public virtual void OnAddNew(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnOnAddNew(parent,e);
		}


		public virtual void ButtonClick(short colIndex){
			DBGridEvents_ButtonClickEvent e = new DBGridEvents_ButtonClickEvent(colIndex);
			parent.RaiseOnButtonClick(parent,e);
		}


		public virtual void ColEdit(short colIndex){
			DBGridEvents_ColEditEvent e = new DBGridEvents_ColEditEvent(colIndex);
			parent.RaiseOnColEdit(parent,e);
		}


		/// <summary>
		/// Example: the caller passes cancel 0. If a handler sets e.cancel to 1, the assignment
		/// after RaiseOnBeforeColEdit returns 1 to the caller; if no handler touches it, the
		/// original 0 goes back unchanged.
		/// </summary>
		public virtual void BeforeColEdit(short colIndex, short keyAscii, ref short cancel){
			DBGridEvents_BeforeColEditEvent e = new DBGridEvents_BeforeColEditEvent(colIndex,keyAscii,cancel);
			parent.RaiseOnBeforeColEdit(parent,e);
			cancel = e.cancel;
		}


		public virtual void AfterColEdit(short colIndex){
			DBGridEvents_AfterColEditEvent e = new DBGridEvents_AfterColEditEvent(colIndex);
			parent.RaiseOnAfterColEdit(parent,e);
		}


		/// <summary>
		/// response goes out to the handlers in e.response and comes back from it; dataError is not
		/// written back.
		/// </summary>
		public virtual void Error(short dataError, ref short response){
			DBGridEvents_ErrorEvent e = new DBGridEvents_ErrorEvent(dataError,response);
			parent.RaiseOnError(parent,e);
			response = e.response;
		}


		public virtual void UnboundDeleteRow(ref object bookmark){
			DBGridEvents_UnboundDeleteRowEvent e = new DBGridEvents_UnboundDeleteRowEvent(bookmark);
			parent.RaiseOnUnboundDeleteRow(parent,e);
			bookmark = e.bookmark;
		}


		/// <summary>
		/// newRowBookmark is reassigned from e.newRowBookmark after the raise, so a handler
		/// supplies the bookmark the caller receives by setting that field.
		/// </summary>
		public virtual void UnboundAddData(MSDBGrid.RowBuffer rowBuf, ref object newRowBookmark){
			DBGridEvents_UnboundAddDataEvent e = new DBGridEvents_UnboundAddDataEvent(rowBuf,newRowBookmark);
			parent.RaiseOnUnboundAddData(parent,e);
			newRowBookmark = e.newRowBookmark;
		}


		/// <summary>
		/// writeLocation follows the same pattern: it is passed in the argument object and
		/// reassigned from e.writeLocation once the handlers return.
		/// </summary>
		public virtual void UnboundWriteData(MSDBGrid.RowBuffer rowBuf, ref object writeLocation){
			DBGridEvents_UnboundWriteDataEvent e = new DBGridEvents_UnboundWriteDataEvent(rowBuf,writeLocation);
			parent.RaiseOnUnboundWriteData(parent,e);
			writeLocation = e.writeLocation;
		}


		/// <summary>
		/// readPriorRows is passed by value; only startLocation comes back.
		/// </summary>
		public virtual void UnboundReadData(MSDBGrid.RowBuffer rowBuf, ref object startLocation, bool readPriorRows){
			DBGridEvents_UnboundReadDataEvent e = new DBGridEvents_UnboundReadDataEvent(rowBuf,startLocation,readPriorRows);
			parent.RaiseOnUnboundReadData(parent,e);
			startLocation = e.startLocation;
		}


		/// <summary>
		/// The three ref parameters are copied back in the order startLocation, newLocation,
		/// approximatePosition, all from the same argument object after a single raise; offSet
		/// stays as passed.
		/// </summary>
		public virtual void UnboundGetRelativeBookmark(ref object startLocation, int offSet, ref object newLocation, ref int approximatePosition){
			DBGridEvents_UnboundGetRelativeBookmarkEvent e = new DBGridEvents_UnboundGetRelativeBookmarkEvent(startLocation,offSet,newLocation,approximatePosition);
			parent.RaiseOnUnboundGetRelativeBookmark(parent,e);
			startLocation = e.startLocation;
			newLocation = e.newLocation;
			approximatePosition = e.approximatePosition;
		}


		public virtual void Change(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnChange(parent,e);
		}


		/// <summary>
		/// keyAscii returns from e.keyAscii, so a handler can replace the key code the caller sees;
		/// with no change, the same code goes back.
		/// </summary>
		public virtual void KeyPress(ref short keyAscii){
			DBGridEvents_KeyPressEvent e = new DBGridEvents_KeyPressEvent(keyAscii);
			parent.RaiseOnKeyPressEvent(parent,e);
			keyAscii = e.keyAscii;
		}


		/// <summary>
		/// shift is a by-value parameter and is not copied back, even if a handler edits e.shift.
		/// </summary>
		public virtual void KeyDown(ref short keyCode, short shift){
			DBGridEvents_KeyDownEvent e = new DBGridEvents_KeyDownEvent(keyCode,shift);
			parent.RaiseOnKeyDownEvent(parent,e);
			keyCode = e.keyCode;
		}


		public virtual void KeyUp(ref short keyCode, short shift){
			DBGridEvents_KeyUpEvent e = new DBGridEvents_KeyUpEvent(keyCode,shift);
			parent.RaiseOnKeyUpEvent(parent,e);
			keyCode = e.keyCode;
		}


		/// <summary>
		/// The mouse callbacks pass button, shift, x and y one way only; nothing returns to the
		/// caller.
		/// </summary>
		public virtual void MouseUp(short button, short shift, int x, int y){
			DBGridEvents_MouseUpEvent e = new DBGridEvents_MouseUpEvent(button,shift,x,y);
			parent.RaiseOnMouseUpEvent(parent,e);
		}


		public virtual void MouseDown(short button, short shift, int x, int y){
			DBGridEvents_MouseDownEvent e = new DBGridEvents_MouseDownEvent(button,shift,x,y);
			parent.RaiseOnMouseDownEvent(parent,e);
		}


		public virtual void MouseMove(short button, short shift, int x, int y){
			DBGridEvents_MouseMoveEvent e = new DBGridEvents_MouseMoveEvent(button,shift,x,y);
			parent.RaiseOnMouseMoveEvent(parent,e);
		}


		public virtual void SplitChange(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnSplitChange(parent,e);
		}


		public virtual void SelChange(ref short cancel){
			DBGridEvents_SelChangeEvent e = new DBGridEvents_SelChangeEvent(cancel);
			parent.RaiseOnSelChange(parent,e);
			cancel = e.cancel;
		}


		public virtual void Scroll(ref short cancel){
			DBGridEvents_ScrollEvent e = new DBGridEvents_ScrollEvent(cancel);
			parent.RaiseOnScrollEvent(parent,e);
			cancel = e.cancel;
		}


		public virtual void RowResize(ref short cancel){
			DBGridEvents_RowResizeEvent e = new DBGridEvents_RowResizeEvent(cancel);
			parent.RaiseOnRowResize(parent,e);
			cancel = e.cancel;
		}


		/// <summary>
		/// lastRow is ref and returns from e.lastRow; lastCol is not copied back.
		/// </summary>
		public virtual void RowColChange(ref object lastRow, short lastCol){
			DBGridEvents_RowColChangeEvent e = new DBGridEvents_RowColChangeEvent(lastRow,lastCol);
			parent.RaiseOnRowColChange(parent,e);
			lastRow = e.lastRow;
		}


		public virtual void HeadClick(short colIndex){
			DBGridEvents_HeadClickEvent e = new DBGridEvents_HeadClickEvent(colIndex);
			parent.RaiseOnHeadClick(parent,e);
		}


		/// <summary>
		/// colIndex stays as passed; cancel returns from e.cancel.
		/// </summary>
		public virtual void ColResize(short colIndex, ref short cancel){
			DBGridEvents_ColResizeEvent e = new DBGridEvents_ColResizeEvent(colIndex,cancel);
			parent.RaiseOnColResize(parent,e);
			cancel = e.cancel;
		}


		public virtual void BeforeUpdate(ref short cancel){
			DBGridEvents_BeforeUpdateEvent e = new DBGridEvents_BeforeUpdateEvent(cancel);
			parent.RaiseOnBeforeUpdate(parent,e);
			cancel = e.cancel;
		}


		public virtual void BeforeInsert(ref short cancel){
			DBGridEvents_BeforeInsertEvent e = new DBGridEvents_BeforeInsertEvent(cancel);
			parent.RaiseOnBeforeInsert(parent,e);
			cancel = e.cancel;
		}


		public virtual void BeforeDelete(ref short cancel){
			DBGridEvents_BeforeDeleteEvent e = new DBGridEvents_BeforeDeleteEvent(cancel);
			parent.RaiseOnBeforeDelete(parent,e);
			cancel = e.cancel;
		}


		/// <summary>
		/// oldValue is assigned before cancel, and both come from the same argument object after a
		/// single raise.
		/// </summary>
		public virtual void BeforeColUpdate(short colIndex, ref object oldValue, ref short cancel){
			DBGridEvents_BeforeColUpdateEvent e = new DBGridEvents_BeforeColUpdateEvent(colIndex,oldValue,cancel);
			parent.RaiseOnBeforeColUpdate(parent,e);
			oldValue = e.oldValue;
			cancel = e.cancel;
		}


		public virtual void AfterUpdate(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnAfterUpdate(parent,e);
		}


		public virtual void AfterInsert(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnAfterInsert(parent,e);
		}


		public virtual void AfterDelete(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnAfterDelete(parent,e);
		}


		public virtual void AfterColUpdate(short colIndex){
			DBGridEvents_AfterColUpdateEvent e = new DBGridEvents_AfterColUpdateEvent(colIndex);
			parent.RaiseOnAfterColUpdate(parent,e);
		}


		/// <summary>
		/// DblClick and Click each pass a fresh EventArgs and return nothing to the caller.
		/// </summary>
		public virtual void DblClick(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnDblClick(parent,e);
		}

		public virtual void Click(){
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnClickEvent(parent,e);
		}
	}
	/// <summary>
	/// Each delegate takes a sender and the matching argument class; the multicaster always passes
	/// parent as the sender. Handlers report values back by assigning the argument's public fields.
	/// </summary>
	public delegate void DBGridEvents_AfterColEditEventHandler(object sender, DBGridEvents_AfterColEditEvent e);
	public delegate void DBGridEvents_AfterColUpdateEventHandler(object sender, DBGridEvents_AfterColUpdateEvent e);
	public delegate void DBGridEvents_BeforeColEditEventHandler(object sender, DBGridEvents_BeforeColEditEvent e);
	public delegate void DBGridEvents_BeforeColUpdateEventHandler(object sender, DBGridEvents_BeforeColUpdateEvent e);
	public delegate void DBGridEvents_BeforeDeleteEventHandler(object sender, DBGridEvents_BeforeDeleteEvent e);
	public delegate void DBGridEvents_BeforeInsertEventHandler(object sender, DBGridEvents_BeforeInsertEvent e);
	public delegate void DBGridEvents_BeforeUpdateEventHandler(object sender, DBGridEvents_BeforeUpdateEvent e);
	public delegate void DBGridEvents_ButtonClickEventHandler(object sender, DBGridEvents_ButtonClickEvent e);
	public delegate void DBGridEvents_ColEditEventHandler(object sender, DBGridEvents_ColEditEvent e);
	public delegate void DBGridEvents_ColResizeEventHandler(object sender, DBGridEvents_ColResizeEvent e);
	public delegate void DBGridEvents_ErrorEventHandler(object sender, DBGridEvents_ErrorEvent e);
	public delegate void DBGridEvents_HeadClickEventHandler(object sender, DBGridEvents_HeadClickEvent e);
	public delegate void DBGridEvents_KeyDownEventHandler(object sender, DBGridEvents_KeyDownEvent e);
	public delegate void DBGridEvents_KeyPressEventHandler(object sender, DBGridEvents_KeyPressEvent e);
	public delegate void DBGridEvents_KeyUpEventHandler(object sender, DBGridEvents_KeyUpEvent e);
	public delegate void DBGridEvents_MouseDownEventHandler(object sender, DBGridEvents_MouseDownEvent e);
	public delegate void DBGridEvents_MouseMoveEventHandler(object sender, DBGridEvents_MouseMoveEvent e);
	public delegate void DBGridEvents_MouseUpEventHandler(object sender, DBGridEvents_MouseUpEvent e);
	public delegate void DBGridEvents_RowColChangeEventHandler(object sender, DBGridEvents_RowColChangeEvent e);
	public delegate void DBGridEvents_RowResizeEventHandler(object sender, DBGridEvents_RowResizeEvent e);
	public delegate void DBGridEvents_ScrollEventHandler(object sender, DBGridEvents_ScrollEvent e);
	public delegate void DBGridEvents_SelChangeEventHandler(object sender, DBGridEvents_SelChangeEvent e);
	public delegate void DBGridEvents_UnboundAddDataEventHandler(object sender, DBGridEvents_UnboundAddDataEvent e);
	public delegate void DBGridEvents_UnboundDeleteRowEventHandler(object sender, DBGridEvents_UnboundDeleteRowEvent e);
	public delegate void DBGridEvents_UnboundGetRelativeBookmarkEventHandler(object sender, DBGridEvents_UnboundGetRelativeBookmarkEvent e);
	public delegate void DBGridEvents_UnboundReadDataEventHandler(object sender, DBGridEvents_UnboundReadDataEvent e);
	public delegate void DBGridEvents_UnboundWriteDataEventHandler(object sender, DBGridEvents_UnboundWriteDataEvent e);
}
