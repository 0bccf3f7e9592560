/*
 * Drives an AxDBCombo's events without a live control. The first test builds the wrapper directly
 * and calls its multicaster the way the control would, checking what handlers see and what comes
 * back through the ref arguments; the second checks the errors from members used before the
 * control exists.
 */
using System.Windows.Forms;
using AxMSDBCtls;
using Xunit;

public class AxDBComboTests
{
    [Fact]
    public void ControlEventsReachHandlersAndTheirValuesGoBack()
    {
        var combo = new AxDBCombo();
        var events = new AxDBComboEventMulticaster(combo);
        var seen = new System.Collections.Generic.List<string>();
        combo.Change += (s, e) => seen.Add("change");
        combo.ClickEvent += (s, e) => seen.Add("click " + e.area);
        combo.DblClick += (s, e) => seen.Add("dblclick " + e.area);
        combo.KeyDownEvent += (s, e) => { seen.Add("down " + e.shift); e.keyCode = 0; };
        combo.MouseUpEvent += (s, e) => seen.Add("up " + e.button + " " + e.x + "," + e.y);
        combo.OLEDragDrop += (s, e) => { seen.Add("drop " + e.data + " " + e.x); e.effect = 1; };
        combo.OLEGiveFeedback += (s, e) => e.defaultCursors = false;

        events.Change();
        // key 40 becomes 0 in the KeyDown handler; effect starts at 0, becomes 1 in the drop
        // handler, and stays 1 through OLEGiveFeedback, whose handler leaves it alone.
        short area = 2, key = 40;
        events.Click(ref area);
        events.DblClick(ref area);
        events.KeyDown(ref key, 1);
        events.MouseUp(1, 0, 5, 6);
        object data = "text";
        int effect = 0;
        short button = 1, shift = 0;
        float x = 3, y = 4;
        events.OLEDragDrop(ref data, ref effect, ref button, ref shift, ref x, ref y);
        bool defaultCursors = true;
        events.OLEGiveFeedback(ref effect, ref defaultCursors);

        // x is the float 3, which prints as "3" in the drop entry.
        Assert.Equal(new[] { "change", "click 2", "dblclick 2", "down 1", "up 1 5,6", "drop text 3" }, seen);
        Assert.Equal(0, key);
        Assert.Equal(1, effect);
        Assert.False(defaultCursors);
    }

    [Fact]
    public void MembersUsedBeforeTheControlExistsNameThemselves()
    {
        var combo = new AxDBCombo();
        Assert.Contains("BoundText", Assert.Throws<AxHost.InvalidActiveXStateException>(() => combo.BoundText).ToString());
        Assert.Contains("ReFill", Assert.Throws<AxHost.InvalidActiveXStateException>(() => combo.ReFill()).ToString());
    }
}
