using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using FenroFen;
using Xunit;
using static TestSupport;

// 运动测试's 连续运动测试 (contiMoveTestControl) and PWM设置 (PWMControl) pages on DMC5800-0:
// the page's own grid, buttons and boxes, the card read back through LTDMCCard.
public class ContiPwmTests
{
    static IDMCCard<LTDMC> Card => CardFunction.m_LTDMC;

    // 添加 with the chosen 插补类型, then the row's cells typed in (column index → text).
    static void AddRow(contiMoveTestControl page, string type, params object[] cells)
    {
        Field<ComboBox>(page, "typeCombo").SelectedItem = type;
        Field<Button>(page, "addBtn").PerformClick();
        var grid = Field<DataGridView>(page, "contiDataGrid");
        var row = grid.Rows[grid.Rows.Count - 1];
        for (int i = 0; i < cells.Length; i += 2) row.Cells[(int)cells[i]].Value = cells[i + 1];
    }

    // columns: 1-6 参数1~6, 7 速度, 12 方向/电平, 13 坐标模式, 15 输出口
    [Fact]
    public void ListRunsBothLinesThenSetsTheOutputAndEndsAtTheLastSegment()
    {
        var main = Open("DMC5800-0");
        try
        {
            var page = ShowPage<contiMoveTestControl>(OpenMoveTest(main, 0), "连续运动测试");
            ushort card = (ushort)page.m_cardNo;
            Card.write_outbit(card, 3, 0);
            AddRow(page, "直线插补", 1, "3000", 2, "1000", 7, "10000", 13, "1");
            AddRow(page, "直线插补", 1, "1000", 2, "-2000", 7, "10000", 13, "1");
            AddRow(page, "IO输出", 15, "3", 12, "1");
            Field<Button>(page, "startBtn").PerformClick();

            int farthest = 0;
            WaitFor(() =>
            {
                farthest = Math.Max(farthest, Card.get_position(card, 0));
                return Card.get_position(card, 0) == 1000 && Card.get_position(card, 1) == -2000
                    && Card.check_done(card, 0) == 1 && Card.read_outbit(card, 3) == 1;
            });
            Assert.True(farthest > 2500);                 // the first line ran before the second
            Assert.Equal(0, Card.get_position(card, 2));  // #2 is not an interpolation axis
        }
        finally { Close(main); }
    }

    // 螺旋插补 on #0 #1 #2: 参数1、2 end, 参数3、4 centre, 参数5 #2's end, 14 螺距. The 螺距 is the
    // helix's travel, not a number of turns: half a circle of radius 1000 while #2 rises 1000, about
    // 3300 long, takes two thirds of a second at 5000.
    [Fact]
    public void HelixWithALeadEndsOnItsEndPointInTheTimeItsLengthTakes()
    {
        var main = Open("DMC5800-0");
        try
        {
            var page = ShowPage<contiMoveTestControl>(OpenMoveTest(main, 0), "连续运动测试");
            ushort card = (ushort)page.m_cardNo;
            Field<CheckBox[]>(page, "c_axis")[2].Checked = true;
            AddRow(page, "螺旋插补", 1, "2000", 2, "0", 3, "1000", 4, "0", 5, "1000", 7, "5000", 13, "1", 14, "1000");
            var watch = System.Diagnostics.Stopwatch.StartNew();
            Field<Button>(page, "startBtn").PerformClick();
            int widest = 0;
            WaitFor(() =>
            {
                widest = Math.Max(widest, Math.Abs(Card.get_position(card, 1)));
                return Card.get_position(card, 0) == 2000 && Card.get_position(card, 1) == 0
                    && Card.get_position(card, 2) == 1000 && Card.check_done(card, 0) == 1;
            });
            Assert.InRange(watch.ElapsedMilliseconds, 600, 5000);
            Assert.InRange(widest, 800, 1000);            // round the centre, not straight along
        }
        finally { Close(main); }
    }

    [Fact]
    public void StopEndsTheListWhereItIs()
    {
        var main = Open("DMC5800-0");
        try
        {
            var page = ShowPage<contiMoveTestControl>(OpenMoveTest(main, 0), "连续运动测试");
            ushort card = (ushort)page.m_cardNo;
            AddRow(page, "直线插补", 1, "100000", 7, "10000");   // ten seconds
            Field<Button>(page, "startBtn").PerformClick();
            WaitFor(() => Card.get_position(card, 0) > 1000);
            Field<Button>(page, "stopBtn").PerformClick();
            int stopped = Card.get_position(card, 0);
            Pump(200);
            Assert.Equal(stopped, Card.get_position(card, 0));
            Assert.True(stopped < 100000);
            Assert.Equal(1, Card.check_done(card, 0));
        }
        finally { Close(main); }
    }

    // A cell that is not a number is refused with a prompt and shows the segment's value again.
    [Fact]
    public void ANonNumberInTheListIsRefused()
    {
        var main = Open("DMC5800-0");
        try
        {
            var page = ShowPage<contiMoveTestControl>(OpenMoveTest(main, 0), "连续运动测试");
            AddRow(page, "直线插补");
            var cell = Field<DataGridView>(page, "contiDataGrid").Rows[0].Cells[7];
            Assert.Equal("参数输入错误", Prompt(() => cell.Value = "abc"));
            Assert.Equal("1000", cell.Value);
        }
        finally { Close(main); }
    }

    // 设置 sends 使能 and the channel's 占空比/频率; the card holds them, so 运动测试 opened
    // again shows them.
    [Fact]
    public void PwmSettingsAreHeldByTheCard()
    {
        var main = Open("DMC5800-0");
        try
        {
            var page = ShowPage<PWMControl>(OpenMoveTest(main, 0), "PWM设置");
            Field<CheckBox>(page, "enableCheck").Checked = true;
            Field<ComboBox>(page, "pwmNoCombo").SelectedIndex = 1;
            Field<TextBox>(page, "dutyText").Text = "0.3";
            Field<TextBox>(page, "freText").Text = "2000";
            Field<Button>(page, "setBtn").PerformClick();

            page.FindForm().Close();
            Pump(100);
            page = ShowPage<PWMControl>(OpenMoveTest(main, 0), "PWM设置");
            Assert.True(Field<CheckBox>(page, "enableCheck").Checked);
            Assert.Equal("0", Field<TextBox>(page, "dutyText").Text);     // channel 0 untouched
            Field<ComboBox>(page, "pwmNoCombo").SelectedIndex = 1;
            Assert.Equal("0.3", Field<TextBox>(page, "dutyText").Text);
            Assert.Equal("2000", Field<TextBox>(page, "freText").Text);
        }
        finally { Close(main); }
    }
}
