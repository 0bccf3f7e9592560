/*
 * Tests that AxDBGridEventMulticaster raises each control event on the AxDBGrid's own .NET events
 * with the grid as sender, and copies values that handlers change back into its by-ref arguments.
 * With no handler attached, those arguments are expected to keep their values. Members used before
 * the ActiveX control exists are expected to throw an exception that names the member and the kind
 * of access.
 */
using System.Windows.Forms;
using AxMSDBGrid;
using Xunit;

public class AxDBGridTests
{
    [Fact]
    public void ControlEventsReachHandlersAndTheirValuesGoBack()
    {
        var grid = new AxDBGrid();
        var events = new AxDBGridEventMulticaster(grid);
        short seenCol = 0;
        object sender = null;
        grid.BeforeColEdit += (s, e) => { sender = s; seenCol = e.colIndex; e.cancel = 1; };
        grid.KeyPressEvent += (s, e) => e.keyAscii = (short)'B';
        // The start bookmark is a boxed int 10 and the offset is 2, so the handler sets 10 + 2 =
        // 12, which is checked below.
        grid.UnboundGetRelativeBookmark += (s, e) => { e.newLocation = (int)e.startLocation + e.offSet; e.approximatePosition = 9; };

        short cancel = 0, key = (short)'a';
        // cancel goes in as 0 and is expected back as 1 only because the handler's e.cancel is
        // copied into the ref argument.
        events.BeforeColEdit(3, 65, ref cancel);
        events.KeyPress(ref key);
        object start = 10, next = null;
        int position = 0;
        events.UnboundGetRelativeBookmark(ref start, 2, ref next, ref position);

        Assert.Same(grid, sender);
        Assert.Equal(3, seenCol);
        Assert.Equal(1, cancel);
        Assert.Equal((short)'B', key);
        Assert.Equal(12, next);
        Assert.Equal(9, position);
    }

    [Fact]
    public void EventsWithoutHandlersLeaveTheControlsValues()
    {
        var events = new AxDBGridEventMulticaster(new AxDBGrid());
        short response = 5;
        events.Error(7, ref response);
        events.Click();
        Assert.Equal(5, response);
    }

    [Fact]
    public void MembersUsedBeforeTheControlExistsNameThemselves()
    {
        var grid = new AxDBGrid();
        // The grid is constructed but its underlying control is never created, so reads, writes
        // and calls alike are expected to throw.
        var get = Assert.Throws<AxHost.InvalidActiveXStateException>(() => grid.AllowDelete);
        var set = Assert.Throws<AxHost.InvalidActiveXStateException>(() => grid.Caption = "x");
        var call = Assert.Throws<AxHost.InvalidActiveXStateException>(() => grid.ReBind());
        // The text is expected to hold the member name plus Get, Set or Invoke for a read, a write
        // or a method call.
        Assert.Contains("AllowDelete", get.ToString());
        Assert.Contains("Get", get.ToString());
        Assert.Contains("Caption", set.ToString());
        Assert.Contains("Set", set.ToString());
        Assert.Contains("ReBind", call.ToString());
        Assert.Contains("Invoke", call.ToString());
    }
}
