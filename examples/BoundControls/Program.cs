// A form that hosts the data-bound grid and combo, as a calling program writes it.
// The ActiveX controls must be installed (Windows) for the form to show them.
using System;
using System.Windows.Forms;
using AxMSDBCtls;
using AxMSDBGrid;

class BoundControlsForm : Form
{
    readonly AxDBGrid grid = new AxDBGrid();
    readonly AxDBCombo combo = new AxDBCombo();
    readonly Label status = new Label { Dock = DockStyle.Bottom };

    BoundControlsForm()
    {
        Text = "Bound controls";
        combo.Dock = DockStyle.Top;
        grid.Dock = DockStyle.Fill;
        Controls.AddRange(new Control[] { grid, combo, status });
        grid.BeforeDelete += (sender, e) =>
        {
            if (MessageBox.Show("Delete this row?", Text, MessageBoxButtons.YesNo) == DialogResult.No)
                e.cancel = 1;
        };
        combo.Change += (sender, e) => status.Text = "Chosen: " + combo.BoundText;
    }

    [STAThread]
    static void Main()
    {
        Application.EnableVisualStyles();
        Application.Run(new BoundControlsForm());
    }
}
