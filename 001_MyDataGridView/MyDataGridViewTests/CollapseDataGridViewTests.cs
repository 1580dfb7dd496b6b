using System;
using System.Windows.Forms;
using MyDataGridView;
using Xunit;

public class CollapseDataGridViewTests
{
    // Clicks the row's header as the mouse does: button down and up, sent to the grid's window.
    static void ClickRowHeader(CollapseDataGridView grid, int rowIndex)
    {
        var rect = grid.GetRowDisplayRectangle(rowIndex, false);
        var at = (IntPtr)(((rect.Y + 5) << 16) | 5);
        foreach (int msg in new[] { 0x0201, 0x0202 })   // WM_LBUTTONDOWN, WM_LBUTTONUP
        {
            var m = Message.Create(grid.Handle, msg, (IntPtr)(msg == 0x0201 ? 1 : 0), at);
            grid.WindowTarget.OnMessage(ref m);
        }
        Application.DoEvents();
    }

    static DataGridViewRow TextRow(string text)
    {
        var row = new DataGridViewRow();
        row.Cells.Add(new DataGridViewTextBoxCell { Value = text });
        return row;
    }

    [Fact]
    public void ParentHeaderClickShowsChildrenBelowItThenHidesThem()
    {
        using (var form = new Form())
        {
            var grid = new CollapseDataGridView { AllowUserToAddRows = false };
            grid.Columns.Add("name", "name");
            form.Controls.Add(grid);
            form.Show();
            var parent = new CollapseDataGridViewRow { IsCollapse = true };
            parent.Cells.Add(new DataGridViewTextBoxCell { Value = "parent" });
            parent.Rows.Add(TextRow("child 1"));
            parent.Rows.Add(TextRow("child 2"));
            grid.Rows.Add(parent);
            grid.Rows.Add(TextRow("next"));

            ClickRowHeader(grid, 0);
            Assert.Equal(new[] { "parent", "child 1", "child 2", "next" }, Names(grid));

            ClickRowHeader(grid, 0);
            Assert.Equal(new[] { "parent", "next" }, Names(grid));

            var other = new CollapseDataGridViewRow();    // a new row starts collapsed
            other.Cells.Add(new DataGridViewTextBoxCell { Value = "other" });
            other.Rows.Add(TextRow("child 3"));
            grid.Rows.Add(other);
            ClickRowHeader(grid, 2);
            Assert.Equal(new[] { "parent", "next", "other", "child 3" }, Names(grid));
        }
    }

    static string[] Names(DataGridView grid)
    {
        var names = new string[grid.Rows.Count];
        for (int i = 0; i < names.Length; i++) names[i] = (string)grid.Rows[i].Cells[0].Value;
        return names;
    }
}
