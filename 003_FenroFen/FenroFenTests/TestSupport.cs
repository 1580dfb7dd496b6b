using System;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using FenroFen;
using Xunit;

// What the test classes share: the main window and its tabs' toolbars, connectForm, modal dialogs,
// the windows a toolbar button opens, 运动测试's page, and the message loop.
static class TestSupport
{
    // Starts the main window the way Program.Main does.
    public static mainForm Start()
    {
        GlobalVariables.g_LangManager.LoadIniFile("中文");
        var main = new mainForm();
        main.Show();
        return main;
    }

    // The main window with the card connected on the tab.
    public static mainForm Open(string card, int tab = 0)
    {
        var main = Start();
        try
        {
            Connect(main, tab, card);
            Assert.Equal(card + "   ", Tabs(main).TabPages[tab].Text);
            return main;
        }
        catch { Close(main); throw; }
    }

    // Closes every window the test opened (configurationForm without asking to save).
    public static void Close(mainForm main)
    {
        configurationForm.m_bWritePARAM = false;
        foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f != main).ToList()) f.Close();
        main.Dispose();
        Pump(50);
    }

    // Ticks a check box as a mouse click does (toggle, then its Click handler).
    public static void Tick(CheckBox box) =>
        typeof(CheckBox).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(box, new object[] { EventArgs.Empty });

    public static TabControl Tabs(mainForm form) => (TabControl)form.Controls["mainTabControl"];

    // Clicks a button of the tab's toolbar (connectControl).
    public static void Press(mainForm form, int tab, string button)
    {
        Tabs(form).SelectedIndex = tab;
        var toolbar = (connectControl)Tabs(form).TabPages[tab].Controls[0];
        ((Button)toolbar.Controls[button]).PerformClick();
    }

    // Clicks 连接设备 on the tab; while connectForm is open, reads its list (name -> status icon
    // colour), clicks the row named card and confirms.
    public static string[] Connect(mainForm form, int tab, string card)
    {
        string[] rows = null;
        WithDialog<connectForm>(dlg =>
        {
            var list = (ListView)dlg.Controls["deviceListView"];
            rows = new string[list.Items.Count];
            foreach (ListViewItem item in list.Items)
            {
                var icon = (Bitmap)list.SmallImageList.Images[item.ImageIndex];
                rows[item.Index] = item.SubItems[1].Text + " " + Status(icon.GetPixel(8, 8));
                item.Selected = item.SubItems[1].Text == card;
            }
            typeof(Control).GetMethod("OnMouseClick", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(list, new object[] { new MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0) });
            ((Button)dlg.Controls["confirmButton"]).PerformClick();
            if (dlg.Visible) dlg.Close();
        }, () => Press(form, tab, "connectButton"));
        return rows;
    }

    // The placeholder icons differ by colour: connected green, disconnect red, add (free) blue.
    static string Status(Color c) => c.G > 150 ? "connected" : c.R > 150 ? "disconnect" : "free";

    // While the action runs, the first visible modal dialog of type T (that is which) gets handle(dialog).
    public static void WithDialog<T>(Action<T> handle, Action action, Func<T, bool> which = null) where T : Form
    {
        var timer = new Timer { Interval = 50 };
        timer.Tick += (s, e) =>
        {
            var dlg = Application.OpenForms.OfType<T>().FirstOrDefault(f => f.Visible && (which == null || which(f)));
            if (dlg == null) return;
            timer.Stop();
            handle(dlg);
        };
        timer.Start();
        action();
        timer.Dispose();
    }

    // Clicks the toolbar button that opens window F and returns its page C.
    public static C OpenPage<F, C>(mainForm main, int tab, string button) where F : Form where C : Control
    {
        Press(main, tab, button);
        var form = Application.OpenForms.OfType<F>().Single();
        Pump(100);
        return Find<C>(form);
    }

    // The text of a MessageBox window (a label on .NET, a field of Mono's message box form).
    public static string MessageText(Form box) =>
        (string)box.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic)?.GetValue(box) ?? Find<Label>(box)?.Text;

    // Runs action; the text of the 提示 message box it shows, closed as OK does, or null if none shows.
    public static string Prompt(Action action)
    {
        string text = null;
        WithDialog<Form>(box => { text = MessageText(box); box.Close(); }, action, f => f.Text == "提示");
        return text;
    }

    public static T Find<T>(Control parent, string name = null) where T : Control
    {
        foreach (Control c in parent.Controls)
        {
            if (c is T && (name == null || c.Name == name)) return (T)c;
            T found = Find<T>(c, name);
            if (found != null) return found;
        }
        return null;
    }

    // Clicks the control at (x, y) as the mouse does: left button down and up, sent to its window.
    public static void Click(Control control, int x, int y)
    {
        foreach (int msg in new[] { 0x0201, 0x0202 })   // WM_LBUTTONDOWN, WM_LBUTTONUP
        {
            var m = Message.Create(control.Handle, msg, (IntPtr)(msg == 0x0201 ? 1 : 0), (IntPtr)((y << 16) | x));
            control.WindowTarget.OnMessage(ref m);
        }
        Pump(50);
    }

    // Presses the key as the keyboard does in the control that has the input focus: key down and
    // up, sent to its window.
    public static void Key(Control control, Keys key)
    {
        foreach (int msg in new[] { 0x0100, 0x0101 })   // WM_KEYDOWN, WM_KEYUP
        {
            var m = Message.Create(control.Handle, msg, (IntPtr)key, (IntPtr)1);
            control.WindowTarget.OnMessage(ref m);
        }
        Pump(50);
    }

    public static void Click(DataGridViewCell cell)
    {
        var rect = cell.DataGridView.GetCellDisplayRectangle(cell.ColumnIndex, cell.RowIndex, false);
        Click(cell.DataGridView, rect.X + 10, rect.Y + rect.Height / 2);
    }

    // Picks item in the drop-down cell of the row titled title as the mouse does: a click on the
    // cell, then on the item in its open list (Mono's list window, found by its field).
    public static void Choose(DataGridView grid, string title, string item, int column = 1)
    {
        Click(Cell(grid, title, column));
        var combo = (ComboBox)grid.EditingControl;
        combo.DroppedDown = true;
        var list = (Control)typeof(ComboBox).GetField("listbox_ctrl", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(combo);
        Click(list, 10, combo.Items.IndexOf(item) * combo.ItemHeight + combo.ItemHeight / 2);
    }

    [DllImport("libX11.so.6")] static extern IntPtr XOpenDisplay(IntPtr name);
    [DllImport("libX11.so.6")] static extern int XSetInputFocus(IntPtr display, IntPtr window, int revertTo, IntPtr time);
    [DllImport("libX11.so.6")] static extern int XCloseDisplay(IntPtr display);

    // Types keys (SendKeys syntax) into the control that has the focus in the window, as the
    // keyboard does: the window gets the X input focus (a window manager's job when the user
    // clicks it), then the keys go through the program's message loop, which (unlike DoEvents)
    // lets the window see command keys first.
    public static void TypeKeys(Form window, string keys)
    {
        IntPtr display = XOpenDisplay(IntPtr.Zero);
        XSetInputFocus(display, window.Handle, 2, IntPtr.Zero);   // RevertToParent, CurrentTime
        XCloseDisplay(display);
        var loop = new ApplicationContext();
        var timer = new Timer { Interval = 100 };
        int ticks = 0;
        timer.Tick += (s, e) =>
        {
            if (ticks++ == 0) SendKeys.Send(keys);
            else { timer.Stop(); loop.ExitThread(); }
        };
        timer.Start();
        Application.Run(loop);
        timer.Dispose();
    }

    public static void Pump(int ms)
    {
        var watch = Stopwatch.StartNew();
        while (watch.ElapsedMilliseconds < ms) { DoEvents(); System.Threading.Thread.Sleep(5); }
    }

    // Handles the waiting messages. Mono's Application.DoEvents returns only once none is left,
    // which a timer whose tick outlasts its interval (运动测试's 10 ms workTimer on a slow machine)
    // never allows; so, outside a dialog's own loop, the message loop runs for one 50 ms slice.
    static void DoEvents()
    {
        if (Application.MessageLoop) { Application.DoEvents(); return; }
        var loop = new ApplicationContext();
        var timer = new Timer { Interval = 50 };
        timer.Tick += (s, e) => { timer.Stop(); loop.ExitThread(); };
        timer.Start();
        Application.Run(loop);
        timer.Dispose();
    }

    public static void WaitFor(Func<bool> done, int ms = 5000)
    {
        var watch = Stopwatch.StartNew();
        while (!done())
        {
            Assert.True(watch.ElapsedMilliseconds < ms, "timed out");
            DoEvents();
            System.Threading.Thread.Sleep(5);
        }
    }

    // ---- 运动测试 (moveTestControl) ----

    // 运动测试 on the tab, with the card in its start state (see Reset).
    public static moveTestControl OpenMoveTest(mainForm main, int tab)
    {
        var page = OpenPage<moveTestForm, moveTestControl>(main, tab, "moveTest");
        Reset(page);
        return page;
    }

    // The card is static and keeps its state from test to test: every job starts with the axes
    // stopped (紧急停止) and command and encoder positions at 0 (计数器清零 with 位置计数选择 on
    // 指令位置, then on 反馈位置, then back to 指令位置 as in the table).
    static void Reset(moveTestControl page)
    {
        Field<TabControl>(page, "testControl").SelectedIndex = 0;
        Field<Button>(page, "emgStop").PerformClick();
        Field<Button>(page, "clearBtn").PerformClick();
        SetRow(page, "singleDataGridRight", "位置计数选择", 1, "反馈位置");
        Field<Button>(page, "clearBtn").PerformClick();
        SetRow(page, "singleDataGridRight", "位置计数选择", 1, "指令位置");
        Pump(50);
    }

    // A page's own (private) field.
    public static T Field<T>(Control page, string name) =>
        (T)page.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(page);

    // The page T on the tab titled title of 运动测试, shown (its Load runs when it is first shown).
    public static T ShowPage<T>(moveTestControl test, string title) where T : Control
    {
        var tabs = Field<TabControl>(test, "testControl");
        tabs.SelectedTab = tabs.TabPages.Cast<TabPage>().Single(p => p.Text == title);
        Pump(100);
        return Find<T>(tabs.SelectedTab);
    }

    // Types a value into the grid row whose first cell shows title (column = axis number).
    public static void SetRow(Control page, string grid, string title, int column, object value) =>
        SetRow(Field<DataGridView>(page, grid), title, column, value);

    public static void SetRow(DataGridView grid, string title, int column, object value) =>
        Cell(grid, title, column).Value = value;

    // The cell in the given column of the grid row whose first cell shows title.
    public static DataGridViewCell Cell(DataGridView grid, string title, int column) =>
        grid.Rows.Cast<DataGridViewRow>().First(r => (r.Cells[0].Value ?? "").ToString() == title).Cells[column];

    // 单轴运动 settings on axis 0 only.
    public static void SingleAxis0(moveTestControl page, string mode, string endPos, string maxSpeed)
    {
        SetRow(page, "singleDataGridLeft", "运动轴选择", 1, true);
        SetRow(page, "singleDataGridLeft", "运动轴选择", 2, false);
        SetRow(page, "singleDataGridLeft", "终点位置", 1, endPos);
        SetRow(page, "singleDataGridLeft", "最大速度(p/s)", 1, maxSpeed);
        SetRow(page, "singleDataGridLeft", "运动方向", 1, "正向");
        SetRow(page, "singleDataGridRight", "运动方式选择", 1, mode);
        SetRow(page, "singleDataGridRight", "位置坐标类型", 1, "相对坐标");
    }
}
