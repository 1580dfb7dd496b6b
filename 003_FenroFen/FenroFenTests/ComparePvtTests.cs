using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using FenroFen;
using Xunit;
using static TestSupport;

// 运动测试's 单轴位置比较, 二维位置比较 and PT/PVT测试 pages: a tab connected to a simulated card →
// 运动测试 → the page's tab, then the page's own buttons, graph clicks and grids.
public class ComparePvtTests
{
    const BindingFlags Hidden = BindingFlags.Instance | BindingFlags.NonPublic;

    // The page C on the tab titled title of 运动测试, the card connected on the main window's tab.
    sealed class Session<C> : IDisposable where C : Control
    {
        public mainForm Main;
        public C Page;

        public Session(string card, int tab, string title)
        {
            Main = Open(card, tab);
            try
            {
                // every job starts from position 0; shown and painted: a graph takes its scale at paint
                Page = ShowPage<C>(OpenMoveTest(Main, tab), title);
            }
            catch { Close(Main); throw; }
        }

        public T Get<T>(string field) => Field<T>(Page, field);

        public void Click(string button) => Get<Button>(button).PerformClick();

        public string Text(string box) => Get<TextBox>(box).Text;

        public long Num(string box) => long.Parse(Text(box));

        // An LED is lit (red, led_down) for a set output bit or a stopped axis.
        public bool Lit(string led) => ((Bitmap)Get<PictureBox>(led).BackgroundImage).GetPixel(8, 8).R > 150;

        public void Dispose() => Close(Main);
    }

    // A press on the graph as it was last painted (the user sees the painted picture).
    static void MouseDown(Control c, int x, int y)
    {
        c.Update();
        typeof(Control).GetMethod("OnMouseDown", Hidden).Invoke(c, new object[] { new MouseEventArgs(MouseButtons.Left, 1, x, y, 0) });
    }

    // ---- 单轴位置比较 ----

    // Clicks the graph's axis line at about each pulse value; returns the points the page took.
    static int[] ClickLine(Session<compareSinLower> s, params int[] pulses)
    {
        var pic = s.Get<PictureBox>("scopeComPic");
        return pulses.Select(p =>
        {
            MouseDown(pic, (p + s.Page.m_xMinus) * pic.Width / (s.Page.m_xMinus + s.Page.m_xPlus), s.Get<int>("m_midYPos"));
            return int.Parse(s.Text("selectXposTextBox"));
        }).ToArray();
    }

    // 清除数据 and 配置比较器, axis 0 at 1000 p/s, 绝对坐标 (the clicked values are positions).
    static void Prepare(Session<compareSinLower> s)
    {
        SetRow(s.Get<DataGridView>("sinCompareDgv"), "最大速度(p/s)", 1, "1000");
        s.Click("comClearPointBtn");
        s.Click("comConfigBtn");
        s.Get<RadioButton>("posRadio2").Checked = true;
    }

    [Fact]
    public void SingleAxisCompareVisitsTheClickedPointsAndFiresEachOnItsOutput()
    {
        using (var s = new Session<compareSinLower>("DMC5800-0", 0, "单轴位置比较"))
        {
            Prepare(s);
            int[] pts = ClickLine(s, 400, 800, 1200);
            Assert.Equal(pts, s.Get<List<int>>("m_comPtList"));
            bool lit = s.Lit("outputStatus");

            s.Click("comStartBtn");                   // 启动
            WaitFor(() => s.Num("curposText") == pts[2] && s.Num("runnedPointTextBox") == 3 && s.Lit("xStatusPic"));
            Assert.Equal(0, s.Num("remainPointTextBox"));
            Assert.NotEqual(lit, s.Lit("outputStatus"));   // action 3 inverted bit 0 three times
        }
    }

    // 相对坐标 (the default) takes the clicked values as distances: the first point is sent twice,
    // once to reach it and once as the first step of the run.
    [Fact]
    public void RelativeCoordinatesMoveByTheClickedValues()
    {
        using (var s = new Session<compareSinLower>("DMC5800-0", 0, "单轴位置比较"))
        {
            Prepare(s);
            s.Get<RadioButton>("posRadio1").Checked = true;
            int[] pts = ClickLine(s, 500);
            s.Click("comStartBtn");
            WaitFor(() => s.Num("curposText") == 2 * pts[0] && s.Lit("xStatusPic"));
        }
    }

    [Fact]
    public void StopHaltsTheRunClearDataEmptiesTheQueueCounterResetZeroes()
    {
        using (var s = new Session<compareSinLower>("DMC5800-0", 0, "单轴位置比较"))
        {
            Prepare(s);
            int[] pts = ClickLine(s, 200, 1900);
            s.Click("comStartBtn");
            WaitFor(() => CardFunction.m_LTDMC.get_position(0, 0) > pts[0] + 100);
            s.Click("comStopBtn");                    // 停止
            long at = CardFunction.m_LTDMC.get_position(0, 0);
            Assert.InRange(at, pts[0] + 100, pts[1] - 100);
            WaitFor(() => s.Num("curposText") == at && s.Lit("xStatusPic"));
            Pump(200);
            Assert.Equal(at, s.Num("curposText"));
            // the first point fired on reaching it; the far one is still the current, unreached point
            Assert.Equal(new long[] { pts[1], 1, 1 }, new[] { s.Num("composText"), s.Num("runnedPointTextBox"), s.Num("remainPointTextBox") });

            s.Click("comClearPointBtn");              // 清除数据
            int remain = -1;
            CardFunction.m_LTDMC.compare_get_points_remained(0, 0, ref remain, 0);
            Assert.Equal(0, remain);
            Assert.Empty(s.Get<List<int>>("m_comPtList"));

            s.Get<RadioButton>("commandRadio2").Checked = true;   // 反馈位置: 计数器清零 zeroes the encoder only
            s.Click("comClearBtn");
            Assert.Equal(0, CardFunction.m_LTDMC.get_encoder(0, 0));
            Assert.Equal(at, CardFunction.m_LTDMC.get_position(0, 0));
            s.Get<RadioButton>("commandRadio1").Checked = true;   // 指令位置
            s.Click("comClearBtn");
            WaitFor(() => s.Num("curposText") == 0);
        }
    }

    [Fact]
    public void PlotSettingsWidenTheSingleAxisGraph()
    {
        using (var s = new Session<compareSinLower>("DMC5800-0", 0, "单轴位置比较"))
        {
            WithDialog<lineWidth>(dlg =>
            {
                Find<TextBox>(dlg, "plusText").Text = "6000";
                Find<Button>(dlg, "confirmBtn").PerformClick();
            }, () => s.Click("picParamBtn"));         // 绘图参数
            Assert.Equal(6000, s.Page.m_xPlus);
            Pump(100);
            var pic = s.Get<PictureBox>("scopeComPic");
            MouseDown(pic, pic.Width - 2, s.Get<int>("m_midYPos"));
            Assert.InRange(s.Num("selectXposTextBox"), 5900, 6000);
        }
    }

    [Fact]
    public void SingleAxisCompareOnDmc2410C()
    {
        using (var s = new Session<compareSinLower>("DMC2410C-0", 1, "单轴位置比较"))
        {
            Prepare(s);
            int[] pts = ClickLine(s, 400, 900);
            bool lit = s.Lit("outputStatus");
            s.Click("comStartBtn");
            WaitFor(() => s.Num("curposText") == pts[1] && s.Num("runnedPointTextBox") == 2 && s.Lit("xStatusPic"));
            Assert.Equal(0, s.Num("remainPointTextBox"));
            Assert.Equal(lit, s.Lit("outputStatus"));      // inverted twice
        }
    }

    // ---- 二维位置比较 ----

    // Clicks the XY graph at about each (x, y) pulse pair; returns the points the page took.
    static Point[] ClickXY(Session<compareDouDim> s, params int[] xy)
    {
        var pic = s.Get<PictureBox>("comScopePic");
        var c = s.Page;
        var pts = new Point[xy.Length / 2];
        for (int i = 0; i < pts.Length; i++)
        {
            MouseDown(pic, (xy[2 * i] + c.m_xMinus) * pic.Width / (c.m_xMinus + c.m_xPlus),
                      pic.Height - (xy[2 * i + 1] + c.m_yMinus) * pic.Height / (c.m_yMinus + c.m_yPlus));
            pts[i] = new Point(int.Parse(s.Text("selectXposTextBox")), int.Parse(s.Text("selectYposTextBox")));
        }
        return pts;
    }

    static Point Here(Session<compareDouDim> s) => new Point((int)s.Num("curXposText"), (int)s.Num("curYposText"));

    [Fact]
    public void TwoAxisLineVisitsTheClickedPointsAndFiresTheCompareOutput()
    {
        using (var s = new Session<compareDouDim>("DMC5800-0", 0, "二维位置比较"))
        {
            s.Get<ComboBox>("axisXcombo").SelectedIndex = 2;
            s.Get<ComboBox>("axisYcombo").SelectedIndex = 3;
            Point[] pts = ClickXY(s, 400, 400, 800, -400, 1200, 800);
            bool lit = s.Lit("outputStatus");

            s.Get<TextBox>("moveSpeedTextBox").Text = "abc";
            s.Click("startBtn");                      // 启动: the run's thread refuses the speed
            Form box = null;
            WaitFor(() => (box = Application.OpenForms.OfType<Form>().FirstOrDefault(f => f.Visible && f.Text == "提示")) != null);
            Assert.Equal("数据输入错误", MessageText(box));
            box.Invoke((Action)box.Close);
            WaitFor(() => !s.Get<bool>("m_bComMove"));   // the refused run has ended
            Assert.Equal(0, CardFunction.m_LTDMC.get_position(0, 2));

            s.Get<TextBox>("moveSpeedTextBox").Text = "5000";
            s.Click("startBtn");                      // 启动 with the corrected speed
            WaitFor(() => Here(s) == pts[2] && s.Num("runnedPointTextBox") == 3 && s.Lit("xStatusPic") && s.Lit("yStatusPic"));
            Assert.Equal(0, s.Num("remainPointTextBox"));
            Assert.NotEqual(lit, s.Lit("outputStatus"));   // inverted at each of the three points
            Assert.Equal(0, CardFunction.m_LTDMC.get_position(0, 0));
        }
    }

    [Fact]
    public void TwoAxisArcGoesRoundToTheLastPointAndStopHalts()
    {
        using (var s = new Session<compareDouDim>("DMC5800-0", 0, "二维位置比较"))
        {
            s.Get<TextBox>("moveSpeedTextBox").Text = "3000";
            s.Get<ComboBox>("moveTypeCombo").SelectedIndex = 1;    // 圆弧插补
            Point[] pts = ClickXY(s, -1000, 0, 1000, 0);
            s.Click("startBtn");
            int widest = 0;
            WaitFor(() =>
            {
                widest = Math.Max(widest, Math.Abs(CardFunction.m_LTDMC.get_position(0, 1)));
                return Math.Abs(Here(s).X - pts[1].X) <= 1 && Math.Abs(Here(s).Y - pts[1].Y) <= 1 && s.Lit("xStatusPic") && s.Lit("yStatusPic");
            });
            Assert.InRange(widest, 300, 1100);        // round over the segment (radius 1000), not along it

            s.Click("startBtn");                      // again: back to the first point, stopped on the way
            WaitFor(() => CardFunction.m_LTDMC.get_position(0, 0) < pts[1].X - 300);
            s.Click("stopBtn");                       // 停止
            int at = CardFunction.m_LTDMC.get_position(0, 0);
            Assert.InRange(at, pts[0].X + 300, pts[1].X - 300);
            WaitFor(() => Here(s).X == at && s.Lit("xStatusPic") && s.Lit("yStatusPic"));
            Pump(200);
            Assert.Equal(at, Here(s).X);
        }
    }

    [Fact]
    public void PlotSettingsChangeTheXYGraphRange()
    {
        using (var s = new Session<compareDouDim>("DMC5800-0", 0, "二维位置比较"))
        {
            string message = null;
            WithDialog<coordinateSetForm>(dlg =>
            {
                Find<TextBox>(dlg, "yMinusText").Text = "500";   // corrected in the dialog still open
                Find<Button>(dlg, "confirmBtn").PerformClick();
            }, () => WithDialog<coordinateSetForm>(dlg =>
            {
                Find<TextBox>(dlg, "xPlusText").Text = "8000";
                Find<TextBox>(dlg, "yMinusText").Text = "x";
                message = Prompt(() => Find<Button>(dlg, "confirmBtn").PerformClick());
            }, () => s.Click("drawParaBtn")), dlg => message != null);   // 绘图参数
            Assert.Equal("参数输入错误", message);
            Pump(100);
            var pic = s.Get<PictureBox>("comScopePic");
            MouseDown(pic, pic.Width - 2, pic.Height - 2);   // the bottom right corner
            Assert.InRange(s.Num("selectXposTextBox"), 7900, 8000);
            Assert.InRange(s.Num("selectYposTextBox"), -500, -480);
        }
    }

    // ---- PT/PVT测试 ----

    [Fact]
    public void PvtTableIsPreviewedDownloadedAndPlayedOnTwoAxes()
    {
        using (var s = new Session<PVTtest>("DMC5800-0", 0, "PT/PVT测试"))
        {
            var data = s.Get<DataGridView>("dataDgv");
            var onAdd = typeof(DataGridView).GetMethod("OnCellMouseDown", Hidden);
            for (int i = 0; i < 3; i++)               // 添加: points at 0, 1 and 2 s
                onAdd.Invoke(data, new object[] { new DataGridViewCellMouseEventArgs(0, i, 5, 5, new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)) });
            data.Rows[1].Cells[2].Value = 1000;
            data.Rows[2].Cells[2].Value = 3000;
            Assert.Equal(new[] { 0.0, 1, 2 }, s.Get<List<double>>("m_timeList"));
            data.CurrentCell = data.Rows[3].Cells[0];  // Delete on the 添加 row removes nothing
            Key(data, Keys.Delete);
            Assert.Equal(3, s.Get<List<double>>("m_timeList").Count);

            // the position preview rises to the last point at the plot's top right corner
            var pic = s.Get<PictureBox>("PTpic");
            var shot = new Bitmap(pic.Width, pic.Height);
            using (var g = Graphics.FromImage(shot))
                typeof(Control).GetMethod("OnPaint", Hidden).Invoke(pic, new object[] { new PaintEventArgs(g, pic.ClientRectangle) });
            Func<int, int, bool> green = (x, y) => shot.GetPixel(x, y).ToArgb() == Color.LimeGreen.ToArgb();
            Assert.Contains(Enumerable.Range(0, 25), k => green(pic.Width - 10 - k % 5, 10 + k / 5));

            foreach (var box in s.Get<List<CheckBox>>("m_axisCheck").Take(2)) box.Checked = true;   // #0 #1
            Assert.Equal("数据下载成功", Prompt(() => s.Click("downloadBtn")));

            s.Click("startBtn");                      // 启动
            var status = s.Get<DataGridView>("pvtStatusDgv");
            Func<int, int, string> cell = (row, axis) => status.Rows[row].Cells[axis + 1].Value.ToString();
            bool midway = false;
            WaitFor(() =>
            {
                midway |= cell(0, 0) != "0" && cell(0, 0) != "3000";
                return cell(0, 0) == "3000" && cell(0, 1) == "3000" && cell(1, 0) == "0" && cell(1, 1) == "0";
            });
            Assert.True(midway);
            Assert.Equal("0", cell(0, 2));

            s.Click("clearBtn");                      // 计数器清零
            WaitFor(() => cell(0, 0) == "0" && cell(0, 1) == "0");
        }
    }
}
