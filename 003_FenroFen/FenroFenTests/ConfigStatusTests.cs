using System;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using FenroFen;
using Xunit;
using static TestSupport;

// 参数配置 (configurationForm/configControl) and 运动状态 (statusForm: statusControl, CANIOModule)
// jobs, reached from the main window as a user does.
public class ConfigStatusTests
{
    // A tab connected to the card with 参数配置 open on it.
    sealed class Config : IDisposable
    {
        public mainForm Main;
        public configurationForm Form;
        public configControl Page;

        public Config(string card, int tab = 0, mainForm main = null)
        {
            Main = main ?? Open(card, tab);
            Assert.False(GlobalVariables.m_bConfig);
            Page = OpenPage<configurationForm, configControl>(Main, tab, "configurationButton");
            Form = (configurationForm)Page.FindForm();
        }

        public DataGridView Grid => Find<DataGridView>(Page, "axisConfigLeft");

        public void Menu(string item) =>
            ((ToolStripMenuItem)((MenuStrip)Page.Controls["fileMenuStrip"]).Items[0]).DropDownItems[item].PerformClick();

        // The item row (a group header may carry the same text above it).
        DataGridViewRow Row(string title) =>
            Grid.Rows.Cast<DataGridViewRow>().Last(r => (r.Cells[0].Value ?? "").ToString() == title);

        // Column 1 is axis 0.
        public string Cell(string title, int column) => Row(title).Cells[column].Value.ToString();

        public void SetCell(string title, int column, string value) => Row(title).Cells[column].Value = value;

        // A click into the grid makes the cell the current one.
        public void Select(string title, int column) => Grid.CurrentCell = Row(title).Cells[column];

        // A click into a drop-down cell edits it, and the pick made in its list stays in edit, as
        // under Mono, until something ends it.
        public void Pick(string title, int column, string value) => Choose(Grid, title, value, column);

        public void Dispose() => Close(Main);
    }

    static int PositiveSoftLimit(ushort axis)
    {
        ushort enable = 0, source = 0, action = 0;
        int negative = 0, positive = 0;
        CardFunction.m_LTDMC.get_softlimit(0, axis, ref enable, ref source, ref action, ref negative, ref positive);
        return positive;
    }

    [Fact]
    public void ConfigurationIsWrittenToTheCardAndReadBack()
    {
        using (var s = new Config("DMC5800-0"))
        {
            s.Menu("readCardToolStripMenuItem");
            // the card maps each signal on the option that names it (EMG, named by none, on 通用输入),
            // on the axis's own input
            Assert.Equal(new[] { "正限位", "原点", "伺服报警", "通用输入", "伺服到位", "1" },
                new[] { "PEL", "ORG", "ALM", "EMG", "INP" }.Select(n => s.Cell(n + "轴映射类型", 2)).Concat(new[] { s.Cell("ALM轴映射编号", 2) }));
            int limit = PositiveSoftLimit(0) + 1234;
            s.SetCell("正向限位脉冲", 1, limit.ToString());
            s.SetCell("反向间隙设置", 1, "7");
            s.SetCell("反向间隙时间", 1, "0.5");
            s.Pick("脉冲类型", 1, "类型4(双脉冲)");
            Assert.True(configurationForm.m_bWritePARAM);

            s.Menu("writeCardToolStripMenuItem");
            Assert.False(configurationForm.m_bWritePARAM);
            ushort mode = 0;
            CardFunction.m_LTDMC.get_pulse_outmode(0, 0, ref mode);
            Assert.Equal(4, mode);
            Assert.Equal(limit, PositiveSoftLimit(0));

            s.SetCell("正向限位脉冲", 1, "0");       // only in the table, not on the card
            s.Select("正向限位脉冲", 2);
            s.Menu("readCardToolStripMenuItem");
            Assert.Equal("类型4(双脉冲)", s.Cell("脉冲类型", 1));
            Assert.Equal(limit.ToString(), s.Cell("正向限位脉冲", 1));
            Assert.Equal("7", s.Cell("反向间隙设置", 1));
            Assert.Equal("0.5", s.Cell("反向间隙时间", 1));
        }
    }

    [Fact]
    public void ConfigurationSavedToFileIsReloadedAndSurvivesARestart()
    {
        string old, saved, oldType;
        using (var s = new Config("DMC5800-0", 1))
        {
            DataTable firstTab = mainForm.m_tableList[0];
            old = s.Cell("反向限位脉冲", 2);
            oldType = s.Cell("脉冲类型", 2);
            string axis0Type = s.Cell("脉冲类型", 1);
            Click(Cell(s.Grid, "脉冲类型", 1));   // the page's first drop-down click
            Assert.Equal(axis0Type, s.Cell("脉冲类型", 1));
            saved = (int.Parse(old) + 111).ToString();
            s.SetCell("反向限位脉冲", 2, saved);
            s.Pick("脉冲类型", 2, "类型5(双脉冲)");
            s.Menu("writeFileToolStripMenuItem");
            Assert.False(configurationForm.m_bWritePARAM);

            s.SetCell("反向限位脉冲", 2, old);      // not saved
            s.Select("反向限位脉冲", 1);
            s.Menu("readFileToolStripMenuItem");
            Assert.Equal(saved, s.Cell("反向限位脉冲", 2));
            Assert.Equal("类型5(双脉冲)", s.Cell("脉冲类型", 2));
            Assert.Equal(axis0Type, s.Cell("脉冲类型", 1));
            // the reload replaces this tab's table only
            Assert.Equal(3, mainForm.m_tableList.Count);
            Assert.Same(firstTab, mainForm.m_tableList[0]);
        }
        using (var s = new Config("DMC5800-0", 1))      // restart: the window opens with the card's values
        {
            s.Menu("readFileToolStripMenuItem");
            Assert.Equal(saved, s.Cell("反向限位脉冲", 2));
            s.SetCell("反向限位脉冲", 2, old);
            s.SetCell("脉冲类型", 2, oldType);
            s.Menu("writeFileToolStripMenuItem");
        }
    }

    [Fact]
    public void ClosingWithChangesOffersParamSaveFormAndWritesTheCard()
    {
        using (var s = new Config("DMC5800-0"))
        {
            int limit = PositiveSoftLimit(1) + 4321;
            s.SetCell("正向限位脉冲", 2, limit.ToString());
            WithDialog<paramSaveForm>(dlg => ((Button)dlg.Controls["cardSave"]).PerformClick(), () => s.Form.Close());
            Assert.Equal(limit, PositiveSoftLimit(1));
            Assert.False(configurationForm.m_bWritePARAM);
            Assert.False(GlobalVariables.m_bConfig);

            // the window opens again, and reads back the NEL mapping the prompt wrote
            var again = new Config(null, 0, s.Main);
            Assert.NotSame(s.Form, again.Form);
            again.Menu("readCardToolStripMenuItem");
            Assert.Equal("负限位", again.Cell("NEL轴映射类型", 2));
        }
    }

    [Fact]
    public void StatusFollowsAMoveStartedFromTheMotionTest()
    {
        var main = Open("DMC5800-0");
        try
        {
            var grid = Find<DataGridView>(OpenPage<statusForm, statusControl>(main, 0, "statusButton"), "statusData");
            Func<int, string> axis0 = row => grid.Rows[row].Cells[1].Value.ToString();

            var test = OpenMoveTest(main, 0);   // 紧急停止, 计数器清零
            WaitFor(() => axis0(0) == "0" && axis0(1) == "0" && axis0(3) == "停止" && axis0(8) == "有效");

            SingleAxis0(test, "单轴定长运动", "4000", "8000");
            Field<Button>(test, "testBtn").PerformClick();

            WaitFor(() => axis0(3) == "运动" && int.Parse(axis0(0)) > 0);
            Assert.Equal("8000", axis0(2));
            Assert.Equal("无效", axis0(8));             // off the origin
            WaitFor(() => axis0(3) == "停止");
            Assert.Equal("4000", axis0(0));
            Assert.Equal("4000", axis0(1));
            Assert.Equal("0", axis0(2));
        }
        finally { Close(main); }
    }

    [Fact]
    public void CanOutputIsWrittenAndReadBack()
    {
        var main = Open("DMC5800-0");
        try
        {
            var can = OpenPage<statusForm, CANIOModule>(main, 0, "statusButton");
            ((TabControl)can.FindForm().Controls["mainTabControl"]).SelectedIndex = 1;   // CANIO测试
            Find<Button>(can, "connectBtn").PerformClick();
            Assert.Equal("已连接", Find<Label>(can, "stateLabel").Text);

            var out3 = Find<CheckBox>(can, "out3");
            Tick(out3);
            Assert.Equal(1, CardFunction.m_LTDMC.read_can_outbit(0, 1, 3));
            Assert.Equal(0, CardFunction.m_LTDMC.read_can_outbit(0, 1, 2));
            Pump(300);                                   // refreshed from the card
            Assert.True(out3.Checked);

            Tick(out3);
            Assert.Equal(0, CardFunction.m_LTDMC.read_can_outbit(0, 1, 3));
        }
        finally { Close(main); }
    }
}
