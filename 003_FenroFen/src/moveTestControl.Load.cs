/*
 * Configures the motion test control on load from the configuration table of the currently
 * selected main form entry. Load scans the table's rows twice. The first pass collects
 * configuration item names that depend on the chosen motion mode. The second pass reads the card
 * type and axis count. With those values it sizes the drawing area, creates per-axis indicator
 * boxes, builds the data grids and adds optional test pages that each get the card number, card
 * type and axis count. setString then translates the fixed tabs, and a 10 ms timer is started.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.CodeDom.Compiler;
using System.IO.Ports;
using System.Xml.Serialization;
using FenroFen;


namespace FenroFen
{
    public partial class moveTestControl : UserControl
    {
        public moveTestControl()
        {
            InitializeComponent();
        }

        private void moveTestControl_Load(object sender, EventArgs e)
        {
            m_modifyDgv = false;

            string type, data, str, content, strAxisNum;
            // First pass: it looks only for the motion-mode row and rebuilds m_strFob from that
            // row's value.
            if (m_table.Rows.Count > 0) {
                foreach (DataRow row in m_table.Rows) {
                    type = row["配置类型"].ToString();
                    str = row["配置名称"].ToString();
                    data = row["配置项"].ToString();
                    str = row["配置值"].ToString();
                    content = row["内容"].ToString();
                    strAxisNum = row["轴数"].ToString();
                    // The axis count is parsed before the type check, so every row needs an
                    // integer in 轴数, or int.Parse throws FormatException.
                    int axisIndex = int.Parse(strAxisNum);
                    // Only rows of type "8" whose item is 运动方式选择 count. The list is cleared on
                    // each such row, so when there are several, the last one decides its contents.
                    if (type == "8" && data == "运动方式选择") {
                        m_strFob.Clear();
                        if (str == "直线插补运动") {
                            m_strFob.Add("圆弧方向选择");
                            m_strFob.Add("圆弧半径");
                            m_strFob.Add("插补圈数");
                        }
                        // The radius name is added unless the mode is one of the three
                        // radius-plus-endpoint forms. For 平面圆弧(半径+终点) the radius is skipped but
                        // 插补圈数 is still added at the next test. For 螺旋线(半径+终点) neither is added.
                        if (str != "平面圆弧(半径+终点)" && str != "螺旋线(半径+终点)" && str != "半径终点式圆弧/螺旋线") {
                            m_strFob.Add("圆弧半径");
                        }
                        // The turn-count name is added unless the mode is one of the six helix or
                        // combined arc/helix forms listed here.
                        if (str != "螺旋线(圆心+终点)" && str != "螺旋线(三点)" && str != "螺旋线(半径+终点)" &&
                            str != "圆心终点式圆弧/螺旋线" && str != "半径终点式圆弧/螺旋线" && str != "三点式圆弧/螺旋线") {
                            m_strFob.Add("插补圈数");
                        }
                    }
                }
            }
            // The drawing area is the picture box minus a margin on every side. With margins of 5
            // and a 400×300 box, the width is 390 and the height 290, left is 5, right 395, top 5
            // and bottom 295. The y axis grows downward, so the bottom edge has the larger value.
            m_nPageWidth = scopePicS.Width;
            m_nPageHeight = scopePicS.Height;
            m_duPageWidth = m_nPageWidth - 2 * m_xDisLeft;
            m_duPageHeight = m_nPageHeight - 2 * m_yDisLeft;
            m_duPageLeft = m_xDisLeft; //始终是最左边
            m_duPageBottom = m_nPageHeight - m_yDisLeft;
            m_duPageTop = m_yDisLeft;
            m_duPageRight = m_nPageWidth - m_xDisLeft;//作图区域的最右边

            string axisType, totalAxisStr;
            // Second pass: the row of type "0" supplies the card type string and total axis count.
            // If several such rows exist, the last one wins. If none exists, both keep their
            // earlier values.
            if (m_table.Rows.Count > 0) {
                foreach (DataRow row in m_table.Rows) {
                    axisType = row["配置类型"].ToString();
                    if (axisType == "0") {
                        totalAxisStr = row["轴数"].ToString();
                        m_cardType = row["配置名称"].ToString();
                        m_totalAxisNum = int.Parse(totalAxisStr);
                        // At least two axes are kept. A table value of 1 or 0 becomes 2.
                        if (m_totalAxisNum < 2) {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }
            // Each of the five signal groups gets two picture boxes per axis, one in each list of
            // a pair. With 4 axes that makes 40 boxes. The lists are filled before LayoutUI runs.
            for (int i = 0; i < m_totalAxisNum; i++) {
                PictureBox alm = new PictureBox();
                PictureBox alm2 = new PictureBox();
                p_ALM.Add(alm);
                p_ALM2.Add(alm2);
            }
            for (int i = 0; i < m_totalAxisNum; i++) {
                PictureBox pel = new PictureBox();
                PictureBox pel2 = new PictureBox();
                p_PEL.Add(pel);
                p_PEL2.Add(pel2);
            }
            for (int i = 0; i < m_totalAxisNum; i++) {
                PictureBox mel = new PictureBox();
                PictureBox mel2 = new PictureBox();
                p_MEL.Add(mel);
                p_MEL2.Add(mel2);
            }
            for (int i = 0; i < m_totalAxisNum; i++) {
                PictureBox emg = new PictureBox();
                PictureBox emg2 = new PictureBox();
                p_EMG.Add(emg);
                p_EMG2.Add(emg2);
            }
            for (int i = 0; i < m_totalAxisNum; i++) {
                PictureBox org = new PictureBox();
                PictureBox org2 = new PictureBox();
                p_ORG.Add(org);
                p_ORG2.Add(org2);
            }
            // LayoutUI runs after the page sizes, the axis count and the indicator lists are all
            // set.
            LayoutUI();

            // The single-axis and multi-axis parameter and status grids are built before any grid
            // is opened or reordered.
            creatSingleDataLeft(singleDataGridLeft);
            creatSingleDataRight(singleDataGridRight);
            creatMultiDataLeft(multiDataGridLeft);
            creatMultiDataRight(multiDataGridRight);
            creatMultiStatusData(MultiStatusData);
            creatSingleStatusData(singleStatusData);
            // The selection goes to the second page and then back to the first. Because the index
            // really changes both times, the tab control raises its selection change for both
            // pages, and the first page ends up selected.
            testControl.SelectedIndex = 1;
            testControl.SelectedIndex = 0;


            orderDgv(multiDataGridRight);


            GlobalVariables.openGrid(singleDataGridRight);
            GlobalVariables.openGrid(multiDataGridLeft);
            GlobalVariables.openGrid(multiDataGridRight);
          
            //使状态显示DGV不可用
            singleStatusData.Enabled = false;
            MultiStatusData.Enabled = false;
            // One card type has the multi-axis tab detached from its tab control. Every other type
            // gets a handwheel test page instead.
            if (m_cardType == "DMC1C80") {
                multTab.Parent = null;
            }
            if (m_cardType != "DMC1C80") {
                // Each optional page follows the same steps. It creates the test control, copies
                // the card number, card type and axis count into it, puts it on a new page and
                // adds the page to testControl. The Chinese title is then passed to the language
                // manager, which writes the translation back through the ref argument. Pages
                // appear in the order of these blocks.
                TabPage handTestPage = new TabPage();
                handTest aHandTest = new handTest();
                aHandTest.m_cardNo = this.m_cardNo;
                aHandTest.m_cardType = this.m_cardType;
                aHandTest.m_totalAxisNum = this.m_totalAxisNum;
                handTestPage.Controls.Add(aHandTest);
                testControl.Controls.Add(handTestPage);
                handTestPage.Text = "手轮测试";
                string sText = handTestPage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                handTestPage.Text = sText;
            }
            // The PT/PVT page is added only for the card types listed in this test.
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800"
            || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410") {
                TabPage PVTPage = new TabPage();
                PVTtest aPVT = new PVTtest();
                aPVT.m_cardNo = this.m_cardNo;
                aPVT.m_cardType = this.m_cardType;
                aPVT.m_totalAxisNum = this.m_totalAxisNum;
                PVTPage.Controls.Add(aPVT);
                testControl.Controls.Add(PVTPage);
                PVTPage.Text = "PT/PVT测试";
                string sText = PVTPage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                PVTPage.Text = sText;
            }
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800"
             || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC2410C") {
                TabPage compareSinLowerPage = new TabPage();
                compareSinLower aCompSinLow = new compareSinLower();
                aCompSinLow.m_cardNo = this.m_cardNo;
                aCompSinLow.m_cardType = this.m_cardType;
                aCompSinLow.m_totalAxisNum = this.m_totalAxisNum;
                // Position compare uses 256 as m_comNum, except for one card type, which gets 8.
                aCompSinLow.m_comNum = 256;
                if (m_cardType == "DMC2410C") {
                    aCompSinLow.m_comNum = 8;
                }
                compareSinLowerPage.Controls.Add(aCompSinLow);
                testControl.Controls.Add(compareSinLowerPage);
                compareSinLowerPage.Text = "单轴位置比较";
                string sText = compareSinLowerPage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                compareSinLowerPage.Text = sText;
            }
            // The two-dimensional compare page uses the same card list as the PT/PVT page, with
            // m_comNum fixed at 256.
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
            || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410") {
                TabPage compareDouDimPage = new TabPage();
                compareDouDim aCompDouDim = new compareDouDim();
                aCompDouDim.m_cardNo = this.m_cardNo;
                aCompDouDim.m_cardType = this.m_cardType;
                aCompDouDim.m_totalAxisNum = this.m_totalAxisNum;
                aCompDouDim.m_comNum = 256;
                compareDouDimPage.Controls.Add(aCompDouDim);
                testControl.Controls.Add(compareDouDimPage);
                compareDouDimPage.Text = "二维位置比较";
                string sText = compareDouDimPage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                compareDouDimPage.Text = sText;
            }
            // The home latch page also accepts the card type that the high-speed latch page below
            // does not include.
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00"
            || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5801"
            || m_cardType == "DMC5401" || m_cardType == "DMC2410C") {
                TabPage homeLatchPage = new TabPage();
                homeLatchForm aHomeLatch = new homeLatchForm();
                aHomeLatch.m_cardNo = this.m_cardNo;
                aHomeLatch.m_cardType = this.m_cardType;
                aHomeLatch.m_totalAxisNum = this.m_totalAxisNum;
                aHomeLatch.m_comNum = 256;
                homeLatchPage.Controls.Add(aHomeLatch);
                testControl.Controls.Add(homeLatchPage);
                homeLatchPage.Text = "原点锁存测试";
                string sText = homeLatchPage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                homeLatchPage.Text = sText;
            }
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800"
             || m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" || m_cardType == "DMC5801" || m_cardType == "DMC5401") {
                TabPage HighSpeedLatchPage = new TabPage();
                HighSpeedLatchForm aHighSpeedLatch = new HighSpeedLatchForm();
                aHighSpeedLatch.m_cardNo = this.m_cardNo;
                aHighSpeedLatch.m_cardType = this.m_cardType;
                aHighSpeedLatch.m_totalAxisNum = this.m_totalAxisNum;
                aHighSpeedLatch.m_comNum = 256;
                // Two latch channels are the default. The two card types named here get four.
                aHighSpeedLatch.m_ltcNum = 2;
                if (m_cardType == "DMC3410" || m_cardType == "DMC5410") {
                    aHighSpeedLatch.m_ltcNum = 4;
                }
                HighSpeedLatchPage.Controls.Add(aHighSpeedLatch);
                testControl.Controls.Add(HighSpeedLatchPage);
                HighSpeedLatchPage.Text = "高速锁存测试";
                string sText = HighSpeedLatchPage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                HighSpeedLatchPage.Text = sText;
            }
            // The continuous motion page is offered only for the card types listed in this test.
            if (m_cardType == "DMC5801" || m_cardType == "DMC5401" || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5410") {
                TabPage contiMovePage = new TabPage();
                contiMoveTestControl aContiMove = new contiMoveTestControl();
                aContiMove.m_cardNo = this.m_cardNo;
                aContiMove.m_cardType = this.m_cardType;
                aContiMove.m_totalAxisNum = this.m_totalAxisNum;
                contiMovePage.Controls.Add(aContiMove);
                testControl.Controls.Add(contiMovePage);
                contiMovePage.Text = "连续运动测试";
                string sText = contiMovePage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                contiMovePage.Text = sText;
            }
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" || m_cardType == "DMC3C00" || m_cardType == "DMC5600" || m_cardType == "DMC5400"
          || m_cardType == "DMC5800" || m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401") {
                // The PWM control receives the card number and type but no axis count.
                TabPage PWMPage = new TabPage();
                PWMControl aPWMControl = new PWMControl();
                aPWMControl.m_cardNo = this.m_cardNo; 
                aPWMControl.m_cardType = this.m_cardType; 
                PWMPage.Controls.Add(aPWMControl);
                testControl.Controls.Add(PWMPage);
                PWMPage.Text = "PWM设置";
                string sText = PWMPage.Text;

                GlobalVariables.g_LangManager.GetDlgContext(sText, ref sText);
                PWMPage.Text = sText;
            }

            // The Windows Forms timer is switched on and its period set to 10 ms. Ticks run on the
            // UI thread.
            workTimer.Enabled = true;
            workTimer.Interval = 10;
            // setString translates only the fixed tabs and panels. The pages added above were
            // already translated in their own blocks.
            setString();
        }
        /// <summary>
        /// The instance field initializer runs before the constructor body. It takes the table at
        /// mainForm.m_curindex at construction time, so later changes to that index do not change
        /// which table this control reads.
        /// </summary>
        DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];

        /// <summary>
        /// Holds configuration item names derived from the selected motion mode. It is rebuilt in
        /// Load.
        /// </summary>
        List<string> m_strFob = new List<string>();

        /// <summary>
        /// Sends the text of singleTab and multTab, and of the direct child controls of those tabs,
        /// picShow and picShow2, through the language manager. Each text is replaced in place.
        /// Controls nested deeper are not visited.
        /// </summary>
        private void setString()
        {
            string sText = singleTab.Text;
            GlobalVariables.g_LangManager.GetControlContext(sText, ref sText);
            singleTab.Text = sText;

            foreach (Control aControl1 in singleTab.Controls) {
                sText = aControl1.Text;
                GlobalVariables.g_LangManager.GetControlContext(sText, ref sText);
                aControl1.Text = sText;
            }

            // multTab is translated even when Load has detached it, because the control object
            // still exists.
            sText = multTab.Text;
            GlobalVariables.g_LangManager.GetControlContext(sText, ref sText);
            multTab.Text = sText;
            foreach (Control aControl1 in multTab.Controls) {
                sText = aControl1.Text;
                GlobalVariables.g_LangManager.GetControlContext(sText, ref sText);
                aControl1.Text = sText;
            }

            foreach (Control aControl1 in picShow.Controls) {
                sText = aControl1.Text;
                GlobalVariables.g_LangManager.GetControlContext(sText, ref sText);
                aControl1.Text = sText;
            }

            foreach (Control aControl1 in picShow2.Controls) {
                sText = aControl1.Text;
                GlobalVariables.g_LangManager.GetControlContext(sText, ref sText);
                aControl1.Text = sText;
            }
        }
        void orderDgv(DataGridView dgv)
        {

        }


        string m_value = "";

        #region 单动作测试相关变量         

        /// <summary>
        /// Public so the caller can set it. Load overwrites it from the type "0" row and keeps it
        /// at 2 or more.
        /// </summary>
        public int m_totalAxisNum = 2;  // 总轴数

        /// <summary>
        /// One list per signal group and per display copy, filled in Load with one picture box per
        /// axis, index matching axis number.
        /// </summary>
        List<PictureBox> p_ALM = new List<PictureBox>();
        List<PictureBox> p_PEL = new List<PictureBox>();
        List<PictureBox> p_MEL = new List<PictureBox>();
        List<PictureBox> p_EMG = new List<PictureBox>();
        List<PictureBox> p_ORG = new List<PictureBox>();
        List<PictureBox> p_ALM2 = new List<PictureBox>();
        List<PictureBox> p_PEL2 = new List<PictureBox>();
        List<PictureBox> p_MEL2 = new List<PictureBox>();
        List<PictureBox> p_EMG2 = new List<PictureBox>();
        List<PictureBox> p_ORG2 = new List<PictureBox>();
        #endregion
        #region 位置更新
        Stopwatch MyWatch = new Stopwatch();
        /// <summary>
        /// Stopwatch.Frequency is the number of timer ticks per second, so dividing an elapsed tick
        /// count by sUnit gives seconds.
        /// </summary>
        float sUnit = Stopwatch.Frequency;

        #endregion

        #region 轨迹观察
        #region 定义变量

        /// <summary>
        /// These margins are subtracted twice from the picture box size in Load to get the drawing
        /// width and height.
        /// </summary>
        int m_xDisLeft = 5, m_yDisLeft = 5;                  // 绘图区域的边距
        PointF m_drawOrgPt = new PointF(0,0);
        float m_yScale = 1, m_xScale =1;                 // x和y方向的显示比例放大
        double m_minDis = 50;                              // 最小的步数单位
        #endregion
        #region set original field
        /// <summary>
        /// Public range and sampling defaults that a caller can change.
        /// </summary>
        public double m_sampDis = 50;                      // 每个50个脉冲采样一次
        public double m_rangeTimeMin = 10000;
        public double m_rangePosMin = 3000;                 // y对应的最大的脉冲数,单位是脉冲
        public double m_rangeSpeedMin = 3000;              // 对应y 的最大脉冲数/S
        public double m_rangeAccMin = 3000;                 // 对应y 的最大的脉冲数/S/K
        #endregion

        #endregion

    }

 
}
