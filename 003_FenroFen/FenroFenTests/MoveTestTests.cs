using System;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using FenroFen;
using Xunit;
using static TestSupport;

// 运动测试 (moveTestControl) jobs: a tab connected to a simulated card → 运动测试, then the page's
// own grids and buttons.
public class MoveTestTests
{
    // The program's main window, the card connected on a tab, 运动测试 clicked there.
    sealed class Session : IDisposable
    {
        public mainForm Main;
        public moveTestForm Form;
        public moveTestControl Page;

        public Session(string card, int tab = 0)
        {
            Main = Open(card, tab);
            Page = OpenMoveTest(Main, tab);   // every job starts from position 0
            Form = (moveTestForm)Page.FindForm();
        }

        public T Get<T>(string field) => Field<T>(Page, field);

        public void Click(string button) => Get<Button>(button).PerformClick();

        public void Tick(string box) => TestSupport.Tick(Get<CheckBox>(box));

        public void Set(string grid, string title, int column, object value) => SetRow(Page, grid, title, column, value);

        // Status grid cell: row 0 position, 1 speed, 2 state; column = axis + 1.
        public string Status(int row, int axis, string grid = "singleStatusData") =>
            Get<DataGridView>(grid).Rows[row].Cells[axis + 1].Value.ToString();

        public long Pos(int axis, string grid = "singleStatusData") => long.Parse(Status(0, axis, grid));

        public bool Stopped(int axis, string grid = "singleStatusData") => Status(2, axis, grid) == "停止";

        public void Dispose() => Close(Main);
    }

    // ---- 单轴运动 ----

    [Fact]
    public void FixedLengthMoveClimbsTo5000AndStops()
    {
        using (var s = new Session("DMC5800-0"))
        {
            Assert.Equal(0, s.Pos(0));
            SingleAxis0(s.Page, "单轴定长运动", "5000", "5000");     // one second: the climb is seen even on a busy machine
            s.Click("testBtn");

            bool climbing = false;
            WaitFor(() =>
            {
                long p = s.Pos(0);
                climbing |= p > 0 && p < 5000 && s.Status(2, 0).StartsWith("运动中");
                return p == 5000 && s.Stopped(0);
            });
            Assert.True(climbing);
            Assert.Equal(0, s.Pos(1));
        }
    }

    [Fact]
    public void SpeedMoveRunsUntilStopThenHomeReturnsToZero()
    {
        using (var s = new Session("DMC5800-0"))
        {
            SingleAxis0(s.Page, "单轴速度运动", "5000", "20000");
            s.Click("testBtn");
            WaitFor(() => s.Pos(0) > 6000);          // past the 终点位置: a speed move has no end
            Assert.False(s.Stopped(0));

            s.Click("stopBtn");                       // 单轴停止
            WaitFor(() => s.Stopped(0));
            long stoppedAt = s.Pos(0);
            Pump(200);
            Assert.Equal(stoppedAt, s.Pos(0));

            s.Set("singleDataGridRight", "运动方式选择", 1, "回原点");
            s.Click("testBtn");
            WaitFor(() => s.Pos(0) == 0 && s.Stopped(0));
        }
    }

    [Fact]
    public void OnlineSpeedAndPositionChangeActOnTheRunningMoveAndEmergencyStopHalts()
    {
        using (var s = new Session("DMC5800-0"))
        {
            SingleAxis0(s.Page, "单轴定长运动", "50000", "2000");
            s.Click("testBtn");
            WaitFor(() => s.Pos(0) > 200);

            s.Set("singleDataGridLeft", "最大速度(p/s)", 1, "8000");
            s.Click("setSpeedBtn");                   // 在线变速
            WaitFor(() => s.Status(1, 0) == "8000");

            s.Set("singleDataGridLeft", "终点位置", 1, "3000");
            s.Click("setPosBtn");                     // 在线变位
            WaitFor(() => s.Pos(0) == 3000 && s.Stopped(0));

            s.Click("testBtn");                       // 3000 further, relative
            WaitFor(() => s.Pos(0) > 3200);
            s.Click("emgStop");                       // 紧急停止
            WaitFor(() => s.Stopped(0), 500);
            long at = s.Pos(0);
            Assert.InRange(at, 3200, 5999);
            Pump(200);
            Assert.Equal(at, s.Pos(0));
        }
    }

    [Fact]
    public void SaveCurrentSettingsPersistsThemInTheDatabase()
    {
        using (var s = new Session("DMC5800-0"))
        {
            DataTable table = mainForm.m_tableList[mainForm.m_curindex];
            Func<DataTable, DataRow> endPos = t => t.Select("配置类型 = '5' AND 配置项 = '终点位置' AND 轴数 = '1'")[0];
            string old = endPos(table)["配置值"].ToString();

            s.Set("singleDataGridLeft", "终点位置", 1, "4321");
            s.Click("saveBtn2");                      // 保存当前配置

            mainForm.loadTable("DMC5800-0");          // read back from the database
            DataTable saved = mainForm.m_tableList[mainForm.m_curindex];
            mainForm.m_tableList.RemoveAt(mainForm.m_curindex);
            Assert.Equal("4321", endPos(saved)["配置值"].ToString());

            s.Set("singleDataGridLeft", "终点位置", 1, old);
            s.Click("saveBtn2");
        }
    }

    // ---- 多轴运动 ----

    static void MultiAxes(Session s, bool axis0, bool axis1, string mode)
    {
        s.Get<TabControl>("testControl").SelectedIndex = 1;
        s.Set("multiDataGridLeft", "运动轴选择", 1, axis0);
        s.Set("multiDataGridLeft", "运动轴选择", 2, axis1);
        s.Set("multiDataGridRight", "运动方式选择", 1, mode);
        s.Set("multiDataGridRight", "位置坐标类型", 1, "绝对坐标");
    }

    [Fact]
    public void LineAndCentreArcEndOnTheirEndPoints()
    {
        using (var s = new Session("DMC5800-0"))
        {
            MultiAxes(s, true, true, "直线插补运动");
            s.Set("multiDataGridLeft", "插补终点", 1, "3000");
            s.Set("multiDataGridLeft", "插补终点", 2, "4000");
            s.Click("multiBtn");
            WaitFor(() => s.Pos(0, "MultiStatusData") == 3000 && s.Pos(1, "MultiStatusData") == 4000
                          && s.Stopped(0, "MultiStatusData") && s.Stopped(1, "MultiStatusData"));

            // half circle around (3000, 2000) from (3000, 4000) to (3000, 0)
            Choose(s.Get<DataGridView>("multiDataGridRight"), "运动方式选择", "圆心终点式圆弧/螺旋线");
            s.Set("multiDataGridLeft", "插补终点", 2, "0");
            s.Set("multiDataGridLeft", "圆心位置", 1, "3000");
            s.Set("multiDataGridLeft", "圆心位置", 2, "2000");
            s.Click("multiBtn");
            long widest = 0;
            WaitFor(() =>
            {
                widest = Math.Max(widest, Math.Abs(s.Pos(0, "MultiStatusData") - 3000));
                return s.Pos(0, "MultiStatusData") == 3000 && s.Pos(1, "MultiStatusData") == 0 && s.Stopped(1, "MultiStatusData");
            });
            Assert.InRange(widest, 1500, 2000);        // it went round, not straight down
        }
    }

    [Fact]
    public void LineWithOneAxisIsAnsweredWithTheAxisCountMessage()
    {
        using (var s = new Session("DMC5800-0"))
        {
            MultiAxes(s, true, false, "直线插补运动");
            s.Set("multiDataGridLeft", "插补终点", 1, "3000");
            string title = null;
            WithDialog<Form>(box =>
            {
                title = box.Text + ":" + MessageText(box);
                box.Close();
            }, () => s.Click("multiBtn"), f => f.Text == "提示");
            Assert.Equal("提示:该模式至少要选择两个运动轴", title);
            Pump(200);
            Assert.Equal(0, s.Pos(0, "MultiStatusData"));
        }
    }

    // With a left cell being edited, a pick in 运动方式选择 shows that mode's rows at once; a click
    // on 保存当前配置, the pick back to the line, and a check-box click after 插补速度 was typed
    // leave the right grid whole with what was entered. So do keyboard picks in the open list.
    [Fact]
    public void ChangingTheMoveModeWhileEditingKeepsTheRightGridWhole()
    {
        using (var s = new Session("DMC5800-0"))
        {
            MultiAxes(s, true, true, "直线插补运动");
            var left = s.Get<DataGridView>("multiDataGridLeft");
            var right = s.Get<DataGridView>("multiDataGridRight");
            Func<string, bool> shown = title => right.Rows.Cast<DataGridViewRow>().Any(r => (r.Cells[0].Value ?? "").ToString() == title);

            Click(Cell(left, "插补终点", 1));
            left.EditingControl.Text = "3000";
            Choose(right, "运动方式选择", "圆心终点式圆弧/螺旋线");
            Pump(100);
            Assert.True(shown("圆弧方向选择") && shown("插补圈数"));

            var save = s.Get<Button>("saveBtn");
            Click(save, 5, 5);                                // 保存当前配置
            Assert.Equal("3000", Cell(left, "插补终点", 1).Value);
            Choose(right, "运动方式选择", "直线插补运动");
            Pump(100);
            Assert.False(shown("圆弧方向选择") || shown("插补圈数"));

            Click(Cell(right, "插补速度(p/s)", 1));
            right.EditingControl.Text = "20000";
            Click(Cell(left, "运动轴选择", 3));                // a check box
            Pump(100);
            Assert.Equal(2, right.Columns.Count);
            Assert.Equal("20000", Cell(right, "插补速度(p/s)", 1).Value.ToString());
            Assert.True(s.Form.Visible && !s.Form.IsDisposed);

            // Down in the open list (then Enter), and Down again; the grid keeps the input focus
            foreach (Keys[] keys in new[] { new[] { Keys.Down, Keys.Enter }, new[] { Keys.Down } })
            {
                Click(Cell(right, "运动方式选择", 1));
                ((ComboBox)right.EditingControl).DroppedDown = true;
                foreach (Keys key in keys) Key(right, key);
            }
            Click(Cell(right, "插补速度(p/s)", 1));
            Assert.Equal("半径终点式圆弧/螺旋线", Cell(right, "运动方式选择", 1).Value);
            Assert.True(shown("圆弧半径") && shown("插补圈数"));
            Assert.Equal(2, right.Columns.Count);
        }
    }

    // ---- scopes ----

    [Fact]
    public void TickedCurvesOpenTheirScopesOnStartAndWaveformButtonOpensScope()
    {
        using (var s = new Session("DMC5800-0"))
        {
            SingleAxis0(s.Page, "单轴定长运动", "5000", "10000");
            foreach (string box in new[] { "STcheckBox1", "PTcheckBox1", "ATcheckBox1", "XYcheckBox1" }) s.Tick(box);
            s.Click("testBtn");
            Assert.Single(Application.OpenForms.OfType<scopeST>());
            Assert.Single(Application.OpenForms.OfType<scopePT>());
            Assert.Single(Application.OpenForms.OfType<scopeAT>());
            Assert.Single(Application.OpenForms.OfType<scopeXY>());
            // the four windows repaint every 10 ms; closed again so the rest of the test runs quickly
            foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Name.StartsWith("scope")).ToList()) f.Close();
            WaitFor(() => s.Pos(0) == 5000 && s.Stopped(0));
            Pump(100);

            // what they plot: the sampled run of axis 0 (samples interleaved over the axes)
            var axis0 = moveTestControl.m_posData.Where((p, i) => i % s.Page.m_totalAxisNum == 0).ToList();
            Assert.Contains(axis0, p => p > 0 && p < 5000);
            Assert.Equal(5000, moveTestControl.m_rangePos[1]);
            Assert.Equal(10000, moveTestControl.m_rangeSpeed[1], 3);

            s.Get<TabControl>("testControl").SelectedIndex = 1;
            s.Tick("STcheckBox");
            Assert.True(s.Get<Button>("multiScope").Visible);
            s.Click("multiScope");                    // 波形显示
            var scopeWindow = Application.OpenForms.OfType<scope>().Single();
            Assert.Equal("scope-多轴运动", scopeWindow.Text);
            Assert.True(GlobalVariables.m_bScope);
            scopeWindow.Close();
            Assert.False(GlobalVariables.m_bScope);
        }
    }

    // ---- Ctrl+O output log ----

    // Ctrl+O typed while a grid cell is being edited opens 输出 with the calls' return codes;
    // after 返回 and 运动测试 again, it opens 输出 again.
    [Fact]
    public void CtrlOOpensTheOutputFromAnEditedCellAndAfterReopening()
    {
        using (var s = new Session("DMC5800-0"))
        {
            SingleAxis0(s.Page, "单轴定长运动", "1000", "10000");
            s.Click("testBtn");
            var page = s.Page;
            for (int round = 0; round < 2; round++)
            {
                var grid = Field<DataGridView>(page, "singleDataGridLeft");
                grid.CurrentCell = Cell(grid, "终点位置", 1);
                Assert.True(grid.IsCurrentCellInEditMode);
                grid.EditingControl.Focus();
                TypeKeys(page.FindForm(), "^o");
                WaitFor(() => Application.OpenForms.OfType<OutputForm>().Any(f => f.Visible && f.Owner == page.FindForm()));
                string log = Application.OpenForms.OfType<OutputForm>().Single().Controls["outputText"].Text;
                Assert.Contains("set_profile 返回值 = 0", log);
                Assert.Contains("pmove1 返回值 = 0", log);
                if (round == 1) break;

                Field<Button>(page, "cancelBtn").PerformClick();   // 返回
                Pump(100);
                page = OpenMoveTest(s.Main, 0);
            }
        }
    }

    // ---- DMC2410C: the same fixed-length move through the Dmc2410C card class ----

    [Fact]
    public void FixedLengthMoveOnDmc2410C()
    {
        using (var s = new Session("DMC2410C-0", 1))
        {
            SingleAxis0(s.Page, "单轴定长运动", "5000", "10000");
            s.Click("testBtn");
            WaitFor(() => s.Pos(0) == 5000 && s.Stopped(0));

            // 绝对坐标 goes to the entered position, whatever the direction
            s.Set("singleDataGridRight", "位置坐标类型", 1, "绝对坐标");
            s.Set("singleDataGridLeft", "运动方向", 1, "负向");
            s.Set("singleDataGridLeft", "终点位置", 1, "2000");
            s.Click("testBtn");
            WaitFor(() => s.Pos(0) == 2000 && s.Stopped(0));
        }
    }
}
