using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using FenroFen;
using Xunit;
using static TestSupport;

// 运动测试's 手轮测试 (handTest), 原点锁存测试 (homeLatchForm) and 高速锁存测试 (HighSpeedLatchForm) pages:
// a tab connected to a simulated card → 运动测试 → the page's tab, then the page's own grids and buttons.
public class HandLatchTests
{
    sealed class Session : IDisposable
    {
        public mainForm Main;
        public moveTestControl Move;
        public Control Page;

        public Session(string card, string title)
        {
            Main = Open(card);
            Move = OpenMoveTest(Main, 0);    // every job starts from position 0
            Page = ShowPage<Control>(Move, title);
        }

        public T Get<T>(string field) => Field<T>(Page, field);

        public void Click(string button) => Get<Button>(button).PerformClick();

        // Types a value into the page grid's row whose first cell shows title (column = axis or LTC + 1).
        public void Set(string grid, string title, int column, object value) => SetRow(Page, grid, title, column, value);

        public string Cell(string grid, int row, int column) => Get<DataGridView>(grid).Rows[row].Cells[column].Value.ToString();

        // Runs a job on the 单轴运动 tab (its buttons act on the tab shown), then shows the page again.
        public void OnSingleTab(Action job)
        {
            TabControl tabs = Field<TabControl>(Move, "testControl");
            TabPage back = tabs.SelectedTab;
            tabs.SelectedIndex = 0;
            job();
            tabs.SelectedTab = back;
        }

        // 单轴运动 on axis 0: a relative move of dist at 10000 p/s, until it stops.
        public void MoveAxis0(int dist) => OnSingleTab(() =>
        {
            DataGridView status = Field<DataGridView>(Move, "singleStatusData");
            long target = long.Parse(status.Rows[0].Cells[1].Value.ToString()) + dist;
            SingleAxis0(Move, "单轴定长运动", Math.Abs(dist).ToString(), "10000");
            SetRow(Move, "singleDataGridLeft", "运动方向", 1, dist < 0 ? "负向" : "正向");
            Field<Button>(Move, "testBtn").PerformClick();
            WaitFor(() => status.Rows[0].Cells[1].Value.ToString() == target.ToString() && status.Rows[2].Cells[1].Value.ToString() == "停止");
        });

        // 计数器清零 of the encoder only: 位置计数选择 on 反馈位置, then back on 指令位置.
        public void ZeroEncoder() => OnSingleTab(() =>
        {
            SetRow(Move, "singleDataGridRight", "位置计数选择", 1, "反馈位置");
            Field<Button>(Move, "clearBtn").PerformClick();
            SetRow(Move, "singleDataGridRight", "位置计数选择", 1, "指令位置");
        });

        public void Dispose() => Close(Main);
    }

    // ---- 手轮测试 ----

    // Ticks an axis box as a mouse click does.
    static void Tick(Session s, int axis) => TestSupport.Tick(s.Get<List<CheckBox>>("m_axisCheck")[axis]);

    // The status LED shows led_down (red) while the card reports the axis idle.
    static bool Idle(Session s, int axis) =>
        ((Bitmap)s.Get<List<PictureBox>>("m_statusPic")[axis].BackgroundImage).GetPixel(8, 8).R > 150;

    [Fact]
    public void MultiAxisHandwheelStartsTheCheckedAxesWithTheChosenChannelModeAndMultipliers()
    {
        using (var s = new Session("DMC5800-0", "手轮测试"))
        {
            s.Set("handDataGridView", "手轮关联轴数", 1, "多轴");
            s.Set("handDataGridView", "手轮输入通道", 1, "通道1");
            s.Set("handDataGridView", "手轮输入模式", 1, "脉冲+方向");
            Tick(s, 0);
            Tick(s, 1);
            s.Get<List<TextBox>>("m_handWheelMulti")[0].Text = "5";
            s.Get<List<TextBox>>("m_handWheelMulti")[1].Text = "-3";
            s.Click("startBtn");                                  // 启动
            WaitFor(() => !Idle(s, 0) && !Idle(s, 1));
            Assert.True(Idle(s, 2));

            ushort channel = 0, mode = 0, n = 0;
            ushort[] axes = new ushort[8];
            int[] multi = new int[8];
            CardFunction.m_LTDMC.get_handwheel_channel(0, ref channel);
            CardFunction.m_LTDMC.get_handwheel_inmode_extern(0, ref mode, ref n, axes, multi);
            Assert.Equal(new[] { 1, 1, 2 }, new int[] { channel, mode, n });
            Assert.Equal(new ushort[] { 0, 1 }, axes.Take(2));
            Assert.Equal(new[] { 5, -3 }, multi.Take(2));

            s.Click("stopBtn");                                   // 停止
            WaitFor(() => Idle(s, 0) && Idle(s, 1));
        }
    }

    [Fact]
    public void SingleAxisHandwheelKeepsOneAxisTickedAndRunsItOn2410C()
    {
        using (var s = new Session("DMC2410C-0", "手轮测试"))
        {
            Tick(s, 0);
            Tick(s, 2);                                           // 单轴: ticking #2 unticks #0
            Assert.False(s.Get<List<CheckBox>>("m_axisCheck")[0].Checked);
            s.Get<List<TextBox>>("m_handWheelMulti")[2].Text = "7";
            s.Click("startBtn");
            WaitFor(() => !Idle(s, 2));
            Assert.True(Idle(s, 0));
            s.Click("stopBtn");
            WaitFor(() => Idle(s, 2));
        }
    }

    [Fact]
    public void PositionBoxesFollowTheCardAndClearZeroesThem()
    {
        using (var s = new Session("DMC5800-0", "手轮测试"))
        {
            s.MoveAxis0(4000);
            TextBox box = s.Get<List<TextBox>>("m_position")[0];
            WaitFor(() => box.Text == "4000");
            s.Click("clearBtn");                                  // 计数器清零
            WaitFor(() => box.Text == "0");
        }
    }

    // ---- 原点锁存测试: status rows 0 position, 2 latch state, 3 latched value, 4 axis state ----

    [Fact]
    public void HomeLatchCatchesTheOriginCrossingAndLocatesIt()
    {
        using (var s = new Session("DMC5800-0", "原点锁存测试"))
        {
            Func<long> pos = () => long.Parse(s.Cell("homeLatchStatusDgv", 0, 1));
            s.Set("HomeLatchDgv", "运动轴选择", 1, true);
            s.Click("setHomeLatchBtn");                           // 配置锁存器
            WaitFor(() => s.Cell("homeLatchStatusDgv", 2, 1) == "未锁存");

            // a fractional time is taken, with no prompt
            Assert.Null(Prompt(() => s.Set("HomeLatchDgv", "加速时间(s)", 1, "0.05")));
            Assert.Contains(s.Get<DataTable>("m_table").Select("配置类型 = '5' AND 轴数 = '1'"), r => r["配置项"].ToString() == "加速时间(s)" && r["配置值"].ToString() == "0.05");

            s.Set("HomeLatchDgv", "运动方向", 1, "负向");
            s.Click("startBtn");                                  // 启动: leaving the origin latches nothing
            WaitFor(() => pos() < -2000);
            s.Click("stopBtn");
            Assert.Equal("未锁存", s.Cell("homeLatchStatusDgv", 2, 1));

            s.Set("HomeLatchDgv", "运动方向", 1, "正向");
            s.Click("startBtn");                                  // back across the origin
            WaitFor(() => s.Cell("homeLatchStatusDgv", 2, 1) == "已锁存" && pos() > 1000);
            s.Click("stopBtn");
            Assert.Equal("0", s.Cell("homeLatchStatusDgv", 3, 1));

            s.Click("setOrgBtn");                                 // 定位原点
            WaitFor(() => pos() == 0 && s.Cell("homeLatchStatusDgv", 4, 1) == "停止");
            s.Click("resetBtn");                                  // 复位锁存器
            WaitFor(() => s.Cell("homeLatchStatusDgv", 2, 1) == "未锁存");
        }
    }

    [Fact]
    public void HomeLatchOn2410CHomesAcrossTheOrigin()
    {
        using (var s = new Session("DMC2410C-0", "原点锁存测试"))
        {
            s.MoveAxis0(5000);
            s.ZeroEncoder();                                      // the encoder reads -5000 at the origin
            s.Set("HomeLatchDgv", "运动轴选择", 1, true);
            s.Click("setHomeLatchBtn");
            WaitFor(() => s.Cell("homeLatchStatusDgv", 2, 1) == "未锁存");
            s.Click("startBtn");                                  // this card's 启动 homes
            WaitFor(() => s.Cell("homeLatchStatusDgv", 2, 1) == "已锁存" && s.Cell("homeLatchStatusDgv", 0, 1) == "0");
            Assert.Equal("-5000", s.Cell("homeLatchStatusDgv", 3, 1));   // caught before homing zeroes it
        }
    }

    // ---- 高速锁存测试: status grid row = axis; cells 1 source, 3 found value, 4 latched values ----

    [Fact]
    public void ContinuousLatchListsEachCrossingAndSearchClampsToTheLastOne()
    {
        using (var s = new Session("DMC5800-0", "高速锁存测试"))
        {
            s.Set("highSpeedLatchDgv", "高速锁存模式", 1, "连续锁存");   // LTC0: axes #0-#3
            s.Get<DataGridView>("searchStatusDgv").Rows[0].Cells[1].Value = "反馈位置";
            s.Click("config");                                    // 配置锁存器

            s.MoveAxis0(3000);
            s.MoveAxis0(-6000);                                   // across the origin, encoder 0 there
            s.ZeroEncoder();                                      // at -3000
            s.MoveAxis0(6000);                                    // across again, encoder 3000 there
            WaitFor(() => s.Cell("searchStatusDgv", 0, 4) == "0,3000,");
            // LTC0 latched #1-#3 with #0; the group's 已锁存个数 box shows #3's count
            Assert.Equal("2", s.Get<List<TextBox>>("m_latched")[0].Text);
            Assert.Equal("0", s.Get<List<TextBox>>("m_latched")[1].Text);

            TextBox index = s.Get<List<TextBox>>("m_searchIndex")[0];
            index.Text = "5";
            s.Click("search");                                    // 查找 past the last latch
            Assert.Equal("1", index.Text);
            Assert.Equal("3000", s.Cell("searchStatusDgv", 0, 3));
            index.Text = "0";
            s.Click("search");
            Assert.Equal("0", s.Cell("searchStatusDgv", 0, 3));
        }
    }
}
