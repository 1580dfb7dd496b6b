/*
 * Shows a live 3D plot of motion positions by hosting a WPF chart control inside an ElementHost.
 * On load, and then on every 100 ms timer tick, loadData pushes the current positions, axis count
 * and axis selection into the chart. TestLineScatterPlot then redraws it and the control is hosted
 * again. A context menu item toggles whether the window stays above other windows.
 */
using System;
using System.Data;
using System.Windows.Forms;
using WPF3DChart;

namespace FenroFen
{
    public partial class show3DForm : Form
    {
        WPF3DUserControl btn = new WPF3DUserControl(); //声明3D图像
        DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];
        public int m_totalAxisNum = 2;      // 轴数
        public int m_moveType = 1;          // 1 直线插补  2 圆弧插补
        /// <summary>
        /// Arrays are reference types, so the chart receives this same array and sees any later
        /// changes to its elements.
        /// </summary>
        public int[] m_select = new int[32]; // 当前插补轴
        public bool m_draw;

        public show3DForm()
        {
            InitializeComponent();
        }

        private void show3DForm_Load(object sender, EventArgs e)
        {
            alwaysShow.Checked = true;
            loadData();
            btn.TestLineScatterPlot();
            picShow.Child = btn;
            workTimer.Enabled = true;
            workTimer.Interval = 100;
        }

        private void loadData()
        {
            btn.m_posData = moveTestControl.m_posData;
            btn.m_totalAxisNum = m_totalAxisNum;
            btn.m_select = m_select;
        }

        private void workTimer_Tick(object sender, EventArgs e)
        {
            loadData();
            btn.TestLineScatterPlot();
            picShow.Child = btn;
        }

        private void alwaysShow_Click(object sender, EventArgs e)
        {
            alwaysShow.Checked = !alwaysShow.Checked;
            if (alwaysShow.Checked == true)
            {
                this.TopMost = true;
            }
            if (alwaysShow.Checked == false)
            {
                this.TopMost = false;
            }
        }
    }
}
