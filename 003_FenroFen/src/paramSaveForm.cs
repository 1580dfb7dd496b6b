/*
 * Asks whether changed configuration parameters should be saved to a file, written to a
 * motion-control card, or discarded, and then does the chosen action. The caller must set
 * m_headText before showing the form, because the Load handler reads it. Load splits that caption
 * into a card type and a card number, reads the axis count from the table, and localizes the
 * texts. The file button hands the captured table to GlobalVariables.saveTable. The card button
 * runs confingSend, which turns the table's display strings into per-axis codes and sends them
 * through the driver object that matches the card type. Both save buttons clear
 * configurationForm.m_bWritePARAM; the cancel button has no handler and leaves it unchanged.
 */
using System;
using System.Data;
using System.Windows.Forms;

namespace FenroFen
{
    public partial class paramSaveForm : Form
    {
        /// <summary>
        /// Card-type key that decides which label lists and which driver object are used. The
        /// sentinel "defaultTable" makes both save buttons skip their work. The Load handler
        /// replaces it with the part of m_headText before the first '-', except for the
        /// disconnected caption, where the value set by the caller or the sentinel stays.
        /// </summary>
        public string m_cardType = "defaultTable";
        /// <summary>
        /// Caption text set by the caller, expected either as "&lt;card type&gt;-&lt;card
        /// number&gt;", such as "DMC3400-0", or exactly as "Disconnect   " with three trailing
        /// spaces.
        /// </summary>
        public string m_headText = "";
        /// <summary>
        /// Parsed from m_headText in the Load handler. -1 marks a disconnected card and makes
        /// confingSend return without any driver call.
        /// </summary>
        public int m_cardNo;//目标卡号
        /// <summary>
        /// Sizes every per-axis array in confingSend and bounds both its reading loop and its
        /// sending loops. The Load handler takes it from the table and never leaves it below 2
        /// there.
        /// </summary>
        public int m_totalAxisNum = 2;
        /// <summary>
        /// Field initializers run before the constructor body, so this is the table at
        /// mainForm.m_curindex when the form is created. Changing that index afterwards does not
        /// change which table this form saves or sends.
        /// </summary>
        System.Data.DataTable m_table = mainForm.m_tableList[mainForm.m_curindex];

        public paramSaveForm()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The button's DialogResult is OK, so this runs and the dialog then closes with OK. It
        /// saves the captured table under the card-type name unless the type is still the sentinel.
        /// </summary>
        private void fileSave_Click(object sender, EventArgs e)
        {
            if (m_cardType != "defaultTable")
                GlobalVariables.saveTable(m_cardType, m_table);
            // This line is reached on every path through the handler, so choosing this button ends
            // the pending-write state even when nothing was saved.
            configurationForm.m_bWritePARAM = false;
        }

        /// <summary>
        /// Also closes the dialog with OK. confingSend runs unless the type is the sentinel, and
        /// confingSend itself returns early for a disconnected card. The flag is cleared in every
        /// case.
        /// </summary>
        private void cardSave_Click(object sender, EventArgs e)
        {
            if (m_cardType != "defaultTable")
                confingSend();
            configurationForm.m_bWritePARAM = false;
        }

        /// <summary>
        /// Must finish before either save button is used. Both buttons test m_cardType, and
        /// confingSend depends on m_cardNo and m_totalAxisNum, all of which are set here.
        /// </summary>
        private void paramSaveForm_Load(object sender, EventArgs e)
        {
            string[] strCardConfig;
            // Exact comparison, including the three trailing spaces. Any other caption is treated
            // as a type-number pair.
            if (m_headText == "Disconnect   ")
            {
                m_cardNo = -1;
            }
            else
            {
                // Only the first two parts are used, so "DMC5400-1" gives type "DMC5400" and card
                // 1, and any further '-' parts are ignored. A caption without '-' throws
                // IndexOutOfRangeException on the next line, and a non-numeric second part throws
                // FormatException from int.Parse.
                strCardConfig = m_headText.Split('-');
                m_cardNo = int.Parse(strCardConfig[1]);
                m_cardType = strCardConfig[0];
            }
            string configType, axisNum;
            // With no rows the loop would not run anyway, and m_totalAxisNum keeps its prior
            // value, 2 unless the caller changed it.
            if (m_table.Rows.Count > 0)
            {
                // Every matching row overwrites the axis count, so if several rows have
                // configuration type "0", the last one in table order decides.
                foreach (DataRow row in m_table.Rows)
                {
                    configType = row["配置类型"].ToString();
                    // Only type "0" rows supply the axis count here. The type "1" rows are the
                    // per-axis settings that confingSend reads.
                    if (configType == "0")
                    {
                        axisNum = row["轴数"].ToString();
                        m_totalAxisNum = int.Parse(axisNum);
                        // Values below 2 are raised to 2: 轴数 "1" gives 2, while "8" stays 8. A
                        // non-integer 轴数 in a type "0" row throws from int.Parse above.
                        if (m_totalAxisNum < 2)
                        {
                            m_totalAxisNum = 2;
                        }
                    }
                }
            }
            // Runs last and changes only the displayed texts, not the card fields set above.
            setString();
        }
        /// <summary>
        /// Replaces the form caption and each direct child's text with the language manager's
        /// entry. The current text is passed both as the lookup key and as the ref output, so after
        /// each call it holds whatever the manager wrote back. Controls nested inside other
        /// controls are not visited.
        /// </summary>
        private void setString()
        {
            string strText = this.Text;
            GlobalVariables.g_LangManager.GetDlgContext(strText, ref strText);
            this.Text = strText;
            // The label and the three buttons are all direct children of the form, so all four are
            // looked up one by one.
            foreach (Control c in this.Controls)
            {
                strText = c.Text;
                GlobalVariables.g_LangManager.GetControlContext(strText, ref strText);
                c.Text = strText;
            }
        }
        /// <summary>
        /// Converts the captured table into per-axis numeric settings and writes them to the card.
        /// First it scans every row once per axis and fills zero-initialized arrays. It picks each
        /// row by its section and item names and maps the display string in 配置值 to a driver code.
        /// Then it calls the driver object chosen by m_cardType for each axis. All parsing finishes
        /// before the first driver call, so a bad number throws before anything is sent. Card types
        /// named in none of the sending branches get no calls.
        /// </summary>
        public void confingSend()
        {
            int axisNum = 0;
            // -1 is the disconnected marker set by the Load handler. The ushort cast below happens
            // only after this check; a card number above 65535 would wrap in that cast.
            if (m_cardNo == -1)
                return;
            ushort cardNo = (ushort)m_cardNo;
            // Every per-axis array has m_totalAxisNum entries, indexed from 0, and starts as all
            // zeros. An axis with no matching row, or one whose value matches none of the listed
            // labels, keeps 0 for that setting unless an earlier row changed it.
            ushort[] pulseType = new ushort[m_totalAxisNum];
            ushort[] countMode = new ushort[m_totalAxisNum];
            ushort[] ezEffective = new ushort[m_totalAxisNum];
            ushort[] logicalMethod = new ushort[m_totalAxisNum];
            ushort[] homemode = new ushort[m_totalAxisNum];
            double[] velMode = new double[m_totalAxisNum];
            ushort[] el_mode_en = new ushort[m_totalAxisNum];
            ushort[] el_mode_ae = new ushort[m_totalAxisNum];
            ushort[] el_mode_ds = new ushort[m_totalAxisNum];
            ushort[] softlimit_en = new ushort[m_totalAxisNum];
            ushort[] softlimit_br = new ushort[m_totalAxisNum];
            int[] positiveFilter = new int[m_totalAxisNum];
            int[] negativeFilter = new int[m_totalAxisNum];
            ushort[] alm_mode_en = new ushort[m_totalAxisNum];
            ushort[] alm_mode_ae = new ushort[m_totalAxisNum];
            ushort[] emg_mode_en = new ushort[m_totalAxisNum];
            ushort[] emg_mode_ae = new ushort[m_totalAxisNum];
            ushort[] inp_mode_en = new ushort[m_totalAxisNum];
            ushort[] inp_mode_ae = new ushort[m_totalAxisNum];
            ushort[] dstp_mode_en = new ushort[m_totalAxisNum];
            ushort[] dstp_mode_ae = new ushort[m_totalAxisNum];
            uint[] dstp_mode_dt = new uint[m_totalAxisNum];
            int[] m_backlash = new int[m_totalAxisNum];
            double[] m_backlashTime = new double[m_totalAxisNum];
            double[] m_equiv = new double[m_totalAxisNum];
            ushort[] PEL_map_type = new ushort[m_totalAxisNum];
            ushort[] NEL_map_type = new ushort[m_totalAxisNum];
            ushort[] ORG_map_type = new ushort[m_totalAxisNum];
            ushort[] EMG_map_type = new ushort[m_totalAxisNum];
            ushort[] DSTP_map_type = new ushort[m_totalAxisNum];
            ushort[] ALM_map_type = new ushort[m_totalAxisNum];
            ushort[] INP_map_type = new ushort[m_totalAxisNum];
            ushort[] DEC_map_type = new ushort[m_totalAxisNum];
            ushort[] PEL_map_num = new ushort[m_totalAxisNum];
            ushort[] NEL_map_num = new ushort[m_totalAxisNum];
            ushort[] ORG_map_num = new ushort[m_totalAxisNum];
            ushort[] EMG_map_num = new ushort[m_totalAxisNum];
            ushort[] DSTP_map_num = new ushort[m_totalAxisNum];
            ushort[] ALM_map_num = new ushort[m_totalAxisNum];
            ushort[] INP_map_num = new ushort[m_totalAxisNum];
            ushort[] DEC_map_num = new ushort[m_totalAxisNum];
            double[] PEL_filter = new double[m_totalAxisNum];
            double[] NEL_filter = new double[m_totalAxisNum];
            double[] ORG_filter = new double[m_totalAxisNum];
            double[] EMG_filter = new double[m_totalAxisNum];
            double[] DSTP_filter = new double[m_totalAxisNum];
            double[] ALM_filter = new double[m_totalAxisNum];
            double[] INP_filter = new double[m_totalAxisNum];
            // Passed as the last home-mode argument by the DMC2410C, DMC5480 and DMC1C80 branches.
            // The LTDMC branch passes the literal 1 in that position instead.
            ushort Old_Main_Type = 0;
            // Passed unchanged as the home-mode argument after the axis index to every driver. No
            // row in the table changes it.
            ushort mode = 0;

            // Column values of the current row, reassigned for every row inside the loop.
            string configType = "";
            string configName = "";
            string configItem = "";
            string level = "";
            string configValue = "";//参数值
            string controlType = "";//控件类型
            string strAxisNum = "";
            string m_comStr = "";
            int num_axis;
            // Axis numbers in the table's 轴数 column are 1-based, and each is stored at index
            // axisNum - 1.
            axisNum = 1;
            // Example: with m_totalAxisNum 4 the passes run for axes 1 to 4, and a row with 轴数 "3"
            // is used only in the third pass, where it writes index 2. Rows whose axis number lies
            // outside 1..m_totalAxisNum never match.
            for (; axisNum <= m_totalAxisNum; ++axisNum)
            {
                // The whole table is scanned once per axis, so the work grows with axes times
                // rows. When several rows for one axis match the same item, the later row in table
                // order overwrites the earlier one.
                foreach (DataRow row in m_table.Rows)
                {
                    configType = row["配置类型"].ToString();
                    configName = row["配置名称"].ToString();
                    configItem = row["配置项"].ToString();
                    level = row["级别"].ToString();
                    configValue = row["配置值"].ToString();
                    controlType = row["控件类型"].ToString();
                    strAxisNum = row["轴数"].ToString();
                    // Parsed for every row, type "0" rows included, so any row with an empty or
                    // non-integer 轴数 throws FormatException here.
                    num_axis = int.Parse(strAxisNum);
                    // A setting is selected by type "1", the section in 配置名称, the item in 配置项 and
                    // the axis number together; 配置值 is then mapped to the code. Example:
                    // "类型4(双脉冲)" on axis 2 stores 4 in pulseType[1], which later becomes
                    // set_pulse_outmode(cardNo, 1, 4).
                    if (configType == "1" && configName == "脉冲信号设置" && configItem == "脉冲类型" && num_axis == axisNum)
                    {
                        // Resetting to 0 before the label checks means an unrecognized label sends
                        // 0 rather than a value kept from an earlier matching row.
                        pulseType[axisNum - 1] = 0;
                        m_comStr = "类型0(脉冲+方向)";
                        if (configValue == m_comStr)
                        {
                            pulseType[axisNum - 1] = 0;
                        }
                        m_comStr = "类型1(脉冲+方向)";
                        if (configValue == m_comStr)
                        {
                            pulseType[axisNum - 1] = 1;
                        }
                        m_comStr = "类型2(脉冲+方向)";
                        if (configValue == m_comStr)
                        {
                            pulseType[axisNum - 1] = 2;
                        }
                        m_comStr = "类型3(脉冲+方向)";
                        if (configValue == m_comStr)
                        {
                            pulseType[axisNum - 1] = 3;
                        }
                        m_comStr = "类型4(双脉冲)";
                        if (configValue == m_comStr)
                        {
                            pulseType[axisNum - 1] = 4;
                        }
                        m_comStr = "类型5(双脉冲)";
                        if (configValue == m_comStr)
                        {
                            pulseType[axisNum - 1] = 5;
                        }
                    }
                    // Encoder counting mode: the four labels map in order to 0 through 3, so
                    // "AB相4倍计数(4*A/B)" sends 3.
                    if (configType == "1" && configName == "编码器设置" && configItem == "脉冲输入模式" && num_axis == axisNum)
                    {
                        // The same reset as for the pulse type, so an unknown label falls back to
                        // code 0.
                        countMode[axisNum - 1] = 0;
                        if (configValue == "非AB相(脉冲/方向)")
                        {
                            countMode[axisNum - 1] = 0;
                        }
                        if (configValue == "AB相1倍计数(1*A/B)")
                        {
                            countMode[axisNum - 1] = 1;
                        }
                        if (configValue == "AB相2倍计数(2*A/B)")
                        {
                            countMode[axisNum - 1] = 2;

                        }
                        if (configValue == "AB相4倍计数(4*A/B)")
                        {
                            countMode[axisNum - 1] = 3;
                        }
                    }
                    // Level items like this one map "低电平" to 0 and "高电平" to 1. Any other string
                    // leaves the entry unchanged.
                    if (configType == "1" && configName == "编码器设置" && configItem == "EZ有效电平选择" && num_axis == axisNum)
                    {
                        if (configValue == "低电平")
                        {
                            ezEffective[axisNum - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            ezEffective[axisNum - 1] = 1;
                        }
                    }
                    // Writes the same logicalMethod array as the ORG有效电平选择 item further down.
                    // Whichever of the two rows for an axis comes later in the table decides the
                    // value that set_home_pin_logic receives.
                    if (configType == "1" && configName == "回零运动设置" && configItem == "原点有效电平" && num_axis == axisNum)
                    {
                        if (configValue == "低电平")
                        {
                            logicalMethod[axisNum - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            logicalMethod[axisNum - 1] = 1;
                        }
                    }
                    // Kept in a double array holding 0 or 1, and passed as the fourth argument of
                    // every set_homemode call.
                    if (configType == "1" && configName == "回零运动设置" && configItem == "回零速度设置" && num_axis == axisNum)
                    {
                        if (configValue == "低速回零")
                        {
                            velMode[axisNum - 1] = 0;
                        }
                        if (configValue == "高速回零")
                        {
                            velMode[axisNum - 1] = 1;
                        }
                    }
                    // The code for a homing label differs by card family, so the label is checked
                    // against each family's lists in turn. A card type named in several lists is
                    // checked against all of them. Example: "原点锁存" gives 6 on DMC5600 through the
                    // third list. DMC3400 gets 6 from "反找EZ" in the fourth list, and for it "原点锁存"
                    // matches nothing and stays 0.
                    if (configType == "1" && configName == "回零运动设置" && configItem == "回原点方式" && num_axis == axisNum)
                    {
                        // First list: the two basic labels, coded 0 and 1, for every card type
                        // sent through the LTDMC driver.
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" ||
                            m_cardType == "DMC3C00" ||
                            m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" ||
                            m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            if (configValue == "一次回零")
                            {
                                homemode[axisNum - 1] = 0;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homemode[axisNum - 1] = 1;
                            }
                        }
                        // DMC3410 and DMC5410 can only get codes 0 to 4, from the first two lists.
                        // DMC5600 appears in the first and third lists, so codes 0 to 9 can be
                        // produced for it.
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" ||
                            m_cardType == "DMC3410" ||
                            m_cardType == "DMC5410")
                        {
                            if (configValue == "二次回零")
                            {
                                homemode[axisNum - 1] = 2;
                            }
                            if (configValue == "一次回零再记一个EZ脉冲")
                            {
                                homemode[axisNum - 1] = 3;
                            }
                            if (configValue == "记一个EZ回零")
                            {
                                homemode[axisNum - 1] = 4;
                            }
                        }
                        if (m_cardType == "DMC3C00" ||
                            m_cardType == "DMC5801" || m_cardType == "DMC5401" ||
                            m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC5400" || m_cardType == "DMC5600")
                        {
                            if (configValue == "二次回零")
                            {
                                homemode[axisNum - 1] = 2;
                            }
                            if (configValue == "一次回零再记一个EZ脉冲")
                            {
                                homemode[axisNum - 1] = 3;
                            }
                            if (configValue == "记一个EZ回零")
                            {
                                homemode[axisNum - 1] = 4;
                            }
                            if (configValue == "一次回零再反找EZ脉冲")
                            {
                                homemode[axisNum - 1] = 5;
                            }
                            if (configValue == "原点锁存")
                            {
                                homemode[axisNum - 1] = 6;
                            }
                            if (configValue == "原点锁存+同向EZ锁存")
                            {
                                homemode[axisNum - 1] = 7;
                            }
                            if (configValue == "单独EZ回零(带锁存)")
                            {
                                homemode[axisNum - 1] = 8;
                            }
                            if (configValue == "原点锁存+反向EZ锁存")
                            {
                                homemode[axisNum - 1] = 9;
                            }
                        }
                        // Extra labels for DMC3400, DMC3600 and DMC3800 only. Their codes run 6
                        // and 7, then jump to 10 through 14, so 8 and 9 cannot be produced for
                        // these types.
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800")
                        {
                            if (configValue == "反找EZ")
                            {
                                homemode[axisNum - 1] = 6;
                            }
                            if (configValue == "原点捕获回零")
                            {
                                homemode[axisNum - 1] = 7;
                            }
                            if (configValue == "一次回零(带锁存)")
                            {
                                homemode[axisNum - 1] = 10;
                            }
                            if (configValue == "一次回零加回找(带锁存)")
                            {
                                homemode[axisNum - 1] = 11;
                            }
                            if (configValue == "一次回零加回找+同向找EZ(带锁存)")
                            {
                                homemode[axisNum - 1] = 12;
                            }
                            if (configValue == "一次回零加回找+反找EZ(带锁存)")
                            {
                                homemode[axisNum - 1] = 13;
                            }
                            if (configValue == "单独记一个EZ回零(带锁存)")
                            {
                                homemode[axisNum - 1] = 14;
                            }
                        }
                        // DMC2410C has its own numbering. For example, "一次回零加反找" gives 2 here but
                        // 1 in the first list, and "二次回零" gives 3 here instead of 2.
                        if (m_cardType == "DMC2410C")
                        {
                            if (configValue == "一次回零")
                            {
                                homemode[axisNum - 1] = 0;
                            }
                            if (configValue == "Home+EZ回零")
                            {
                                homemode[axisNum - 1] = 1;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homemode[axisNum - 1] = 2;
                            }
                            if (configValue == "二次回零")
                            {
                                homemode[axisNum - 1] = 3;
                            }
                            if (configValue == "EZ单独回零")
                            {
                                homemode[axisNum - 1] = 4;
                            }
                            if (configValue == "原点捕获回零")
                            {
                                homemode[axisNum - 1] = 5;
                            }
                        }
                        // DMC5480 gets the same codes 0 to 4 as the first two lists, but it is not
                        // named in them.
                        if (m_cardType == "DMC5480")
                        {
                            if (configValue == "一次回零")
                            {
                                homemode[axisNum - 1] = 0;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homemode[axisNum - 1] = 1;
                            }
                            if (configValue == "二次回零")
                            {
                                homemode[axisNum - 1] = 2;
                            }
                            if (configValue == "一次回零再记一个EZ脉冲")
                            {
                                homemode[axisNum - 1] = 3;
                            }
                            if (configValue == "记一个EZ回零")
                            {
                                homemode[axisNum - 1] = 4;
                            }
                        }
                        // DMC1C80 accepts only three labels, with "二次回零" coded 1 and "一次回零加反找"
                        // coded 2.
                        if (m_cardType == "DMC1C80")
                        {
                            if (configValue == "一次回零")
                            {
                                homemode[axisNum - 1] = 0;
                            }
                            if (configValue == "二次回零")
                            {
                                homemode[axisNum - 1] = 1;
                            }
                            if (configValue == "一次回零加反找")
                            {
                                homemode[axisNum - 1] = 2;
                            }
                        }
                    }
                    // The multi-option card types use labels beginning with a digit from 0 to 3
                    // and store that digit. DMC3410, DMC5410, DMC1C80 and DMC2410C take the plain
                    // strings "0" and "1". No branch names DMC5480, so its enable entry is always
                    // 0.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬件限位使能" && num_axis == axisNum)
                    {
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" ||
                            m_cardType == "DMC3C00" ||
                            m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            if (configValue == "0-正禁止,负禁止")
                            {
                                el_mode_en[axisNum - 1] = 0;
                            }
                            if (configValue == "1-正允许,负允许")
                            {
                                el_mode_en[axisNum - 1] = 1;
                            }
                            if (configValue == "2-正禁止,负允许")
                            {
                                el_mode_en[axisNum - 1] = 2;
                            }
                            if (configValue == "3-正允许,负禁止")
                            {
                                el_mode_en[axisNum - 1] = 3;
                            }
                        }
                        if (m_cardType == "DMC3410" ||
                            m_cardType == "DMC5410")
                        {
                            if (configValue == "0")
                            {
                                el_mode_en[axisNum - 1] = 0;
                            }
                            if (configValue == "1")
                            {
                                el_mode_en[axisNum - 1] = 1;
                            }
                        }
                        if (m_cardType == "DMC1C80")
                        {
                            if (configValue == "0")
                            {
                                el_mode_en[axisNum - 1] = 0;
                            }
                            if (configValue == "1")
                            {
                                el_mode_en[axisNum - 1] = 1;
                            }
                        }
                        if (m_cardType == "DMC2410C")
                        {
                            if (configValue == "0")
                            {
                                el_mode_en[axisNum - 1] = 0;
                            }
                            if (configValue == "1")
                            {
                                el_mode_en[axisNum - 1] = 1;
                            }
                        }
                    }
                    // The first group uses four combined positive/negative options, coded 0 to 3.
                    // The DMC2410C, DMC3410, DMC5410, DMC1C80 and DMC5480 branches all map low to
                    // 0 and high to 1.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬限位有效电平" && num_axis == axisNum)
                    {
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" ||
                            m_cardType == "DMC3C00" ||
                            m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            if (configValue == "0-正低有效,负低有效")
                            {
                                el_mode_ae[axisNum - 1] = 0;
                            }
                            if (configValue == "1-正高有效,负高有效")
                            {
                                el_mode_ae[axisNum - 1] = 1;
                            }
                            if (configValue == "2-正低有效,负高有效")
                            {
                                el_mode_ae[axisNum - 1] = 2;
                            }

                            if (configValue == "3-正高有效,负低有效")
                            {
                                el_mode_ae[axisNum - 1] = 3;
                            }
                        }
                        if (m_cardType == "DMC2410C" || m_cardType == "DMC3410" ||
                            m_cardType == "DMC5410")
                        {
                            if (configValue == "低电平")
                            {
                                el_mode_ae[axisNum - 1] = 0;
                            }
                            if (configValue == "高电平")
                            {
                                el_mode_ae[axisNum - 1] = 1;
                            }
                        }
                        if (m_cardType == "DMC1C80")
                        {
                            if (configValue == "低电平")
                            {
                                el_mode_ae[axisNum - 1] = 0;
                            }
                            if (configValue == "高电平")
                            {
                                el_mode_ae[axisNum - 1] = 1;
                            }
                        }
                        if (m_cardType == "DMC5480")
                        {
                            if (configValue == "低电平")
                            {
                                el_mode_ae[axisNum - 1] = 0;
                            }
                            if (configValue == "高电平")
                            {
                                el_mode_ae[axisNum - 1] = 1;
                            }
                        }
                    }
                    // Four combined stop options for the first group, and two for DMC2410C,
                    // DMC3410, DMC5410 and DMC5480. No branch names DMC1C80, so its stop entry
                    // stays 0.
                    if (configType == "1" && configName == "硬件限位" && configItem == "硬件限位制动" && num_axis == axisNum)
                    {
                        if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" ||
                            m_cardType == "DMC3C00" ||
                            m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                            m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                        {
                            if (configValue == "0-正立即停止,负立即停止")
                            {
                                el_mode_ds[axisNum - 1] = 0;
                            }
                            if (configValue == "1-正减速停止,负减速停止")
                            {
                                el_mode_ds[axisNum - 1] = 1;
                            }
                            if (configValue == "2-正立即停止,负减速停止")
                            {
                                el_mode_ds[axisNum - 1] = 2;
                            }
                            if (configValue == "3-正减速停止,负立即停止")
                            {
                                el_mode_ds[axisNum - 1] = 3;
                            }
                        }
                        if (m_cardType == "DMC2410C" ||
                            m_cardType == "DMC3410" || m_cardType == "DMC5410")
                        {
                            if (configValue == "立即停止")
                            {
                                el_mode_ds[axisNum - 1] = 0;
                            }
                            if (configValue == "减速停止")
                            {
                                el_mode_ds[axisNum - 1] = 1;
                            }
                        }
                        if (m_cardType == "DMC5480")
                        {
                            if (configValue == "立即停止")
                            {
                                el_mode_ds[axisNum - 1] = 0;
                            }
                            if (configValue == "减速停止")
                            {
                                el_mode_ds[axisNum - 1] = 1;
                            }
                        }
                    }
                    // Soft-limit items apply to every card type. Only the exact strings "0" and
                    // "1" change the enable entry.
                    if (configType == "1" && configName == "软件限位" && configItem == "软限位使能" && num_axis == axisNum)
                    {
                        if (configValue == "0")
                        {
                            softlimit_en[axisNum - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            softlimit_en[axisNum - 1] = 1;
                        }

                    }
                    if (configType == "1" && configName == "软件限位" && configItem == "软限位制动" && num_axis == axisNum)
                    {
                        if (configValue == "立即停止")
                        {
                            softlimit_br[axisNum - 1] = 0;
                        }
                        if (configValue == "减速停止")
                        {
                            softlimit_br[axisNum - 1] = 1;
                        }
                    }
                    // Despite the array name, this holds the positive soft-limit value from
                    // 正向限位脉冲. It is sent as the last argument of set_softlimit, after the negative
                    // value.
                    if (configType == "1" && configName == "软件限位" && configItem == "正向限位脉冲" && num_axis == axisNum)
                    {
                        // Empty, non-numeric or out-of-range text throws from int.Parse and stops
                        // the method before anything is sent.
                        positiveFilter[axisNum - 1] = int.Parse(configValue);
                    }
                    if (configType == "1" && configName == "软件限位" && configItem == "反向限位脉冲" && num_axis == axisNum)
                    {
                        negativeFilter[axisNum - 1] = int.Parse(configValue);
                    }
                    // Map-type items use the same seven labels, coded 0 to 6. The identical table
                    // repeats below for EMG, INP, DSTP, PEL, NEL and ORG.
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM轴映射类型" && num_axis == axisNum)
                    {
                        if (configValue == "正限位")
                        {
                            ALM_map_type[axisNum - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            ALM_map_type[axisNum - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            ALM_map_type[axisNum - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            ALM_map_type[axisNum - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            ALM_map_type[axisNum - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            ALM_map_type[axisNum - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            ALM_map_type[axisNum - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM轴映射编号" && num_axis == axisNum)
                    {
                        // Map numbers are parsed as ushort, so a negative value or one above 65535
                        // throws OverflowException, and non-numeric text throws FormatException.
                        ALM_map_num[axisNum - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM滤波时间" && num_axis == axisNum)
                    {
                        // Filter times use double.Parse with the current culture, so the expected
                        // decimal separator depends on the machine's regional settings.
                        ALM_filter[axisNum - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM信号使能" && num_axis == axisNum)
                    {
                        if (configValue == "0")
                        {
                            alm_mode_en[axisNum - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            alm_mode_en[axisNum - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "ALM报警信号" && configItem == "ALM有效电平选择" && num_axis == axisNum)
                    {
                        if (configValue == "低电平")
                        {
                            alm_mode_ae[axisNum - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            alm_mode_ae[axisNum - 1] = 1;
                        }
                    }
                    // EMG items follow the ALM pattern. The DMC1C80 branch sends only the first
                    // axis's EMG entries.
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG轴映射类型" && num_axis == axisNum)
                    {
                        if (configValue == "正限位")
                        {
                            EMG_map_type[axisNum - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            EMG_map_type[axisNum - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            EMG_map_type[axisNum - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            EMG_map_type[axisNum - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            EMG_map_type[axisNum - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            EMG_map_type[axisNum - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            EMG_map_type[axisNum - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG轴映射编号" && num_axis == axisNum)
                    {
                        EMG_map_num[axisNum - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG滤波时间" && num_axis == axisNum)
                    {
                        EMG_filter[axisNum - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG信号使能" && num_axis == axisNum)
                    {
                        if (configValue == "0")
                        {
                            emg_mode_en[axisNum - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            emg_mode_en[axisNum - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "EMG紧急停止信号" && configItem == "EMG有效电平选择" && num_axis == axisNum)
                    {
                        if (configValue == "低电平")
                        {
                            emg_mode_ae[axisNum - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            emg_mode_ae[axisNum - 1] = 1;
                        }
                    }
                    // INP items are sent only by the LTDMC branch, through axis I/O index 7 and
                    // set_inp_mode.
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP轴映射类型" && num_axis == axisNum)
                    {
                        if (configValue == "正限位")
                        {
                            INP_map_type[axisNum - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            INP_map_type[axisNum - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            INP_map_type[axisNum - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            INP_map_type[axisNum - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            INP_map_type[axisNum - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            INP_map_type[axisNum - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            INP_map_type[axisNum - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP轴映射编号" && num_axis == axisNum)
                    {
                        INP_map_num[axisNum - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP滤波时间" && num_axis == axisNum)
                    {
                        INP_filter[axisNum - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP信号使能" && num_axis == axisNum)
                    {
                        if (configValue == "0")
                        {
                            inp_mode_en[axisNum - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            inp_mode_en[axisNum - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "INP伺服到位信号" && configItem == "INP有效电平选择" && num_axis == axisNum)
                    {
                        if (configValue == "低电平")
                        {
                            inp_mode_ae[axisNum - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            inp_mode_ae[axisNum - 1] = 1;
                        }
                    }
                    // DSTP items are sent only by the LTDMC branch, through axis I/O index 4 and
                    // set_dstp_mode.
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP轴映射类型" && num_axis == axisNum)
                    {
                        if (configValue == "正限位")
                        {
                            DSTP_map_type[axisNum - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            DSTP_map_type[axisNum - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            DSTP_map_type[axisNum - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            DSTP_map_type[axisNum - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            DSTP_map_type[axisNum - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            DSTP_map_type[axisNum - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            DSTP_map_type[axisNum - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP轴映射编号" && num_axis == axisNum)
                    {
                        DSTP_map_num[axisNum - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP滤波时间" && num_axis == axisNum)
                    {
                        DSTP_filter[axisNum - 1] = double .Parse(configValue);
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP信号使能" && num_axis == axisNum)
                    {
                        if (configValue == "0")
                        {
                            dstp_mode_en[axisNum - 1] = 0;
                        }
                        if (configValue == "1")
                        {
                            dstp_mode_en[axisNum - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP有效电平选择" && num_axis == axisNum)
                    {
                        if (configValue == "低电平")
                        {
                            dstp_mode_ae[axisNum - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            dstp_mode_ae[axisNum - 1] = 1;
                        }
                    }
                    if (configType == "1" && configName == "DSTP减速停止信号" && configItem == "DSTP减速时间" && num_axis == axisNum)
                    {
                        // Parsed as uint, so a negative value throws OverflowException.
                        dstp_mode_dt[axisNum - 1] = uint.Parse(configValue);
                    }
                    // PEL and NEL have only map type, number and filter items here. Their enable,
                    // level and stop codes come from the 硬件限位 items above and are sent by
                    // set_el_mode.
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL轴映射类型" && num_axis == axisNum)
                    {
                        if (configValue == "正限位")
                        {
                            PEL_map_type[axisNum - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            PEL_map_type[axisNum - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            PEL_map_type[axisNum - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            PEL_map_type[axisNum - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            PEL_map_type[axisNum - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            PEL_map_type[axisNum - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            PEL_map_type[axisNum - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL轴映射编号" && num_axis == axisNum)
                    {
                        PEL_map_num[axisNum - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "正限位PEL信号" && configItem == "PEL滤波时间" && num_axis == axisNum)
                    {
                        PEL_filter[axisNum - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL轴映射类型" && num_axis == axisNum)
                    {
                        if (configValue == "正限位")
                        {
                            NEL_map_type[axisNum - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            NEL_map_type[axisNum - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            NEL_map_type[axisNum - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            NEL_map_type[axisNum - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            NEL_map_type[axisNum - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            NEL_map_type[axisNum - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            NEL_map_type[axisNum - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL轴映射编号" && num_axis == axisNum)
                    {
                        NEL_map_num[axisNum - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "负限位NEL信号" && configItem == "NEL滤波时间" && num_axis == axisNum)
                    {
                        NEL_filter[axisNum - 1] = double.Parse(configValue);
                    }
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG轴映射类型" && num_axis == axisNum)
                    {
                        if (configValue == "正限位")
                        {
                            ORG_map_type[axisNum - 1] = 0;
                        }
                        if (configValue == "负限位")
                        {
                            ORG_map_type[axisNum - 1] = 1;
                        }
                        if (configValue == "原点")
                        {
                            ORG_map_type[axisNum - 1] = 2;
                        }
                        if (configValue == "伺服报警")
                        {
                            ORG_map_type[axisNum - 1] = 3;
                        }
                        if (configValue == "伺服准备")
                        {
                            ORG_map_type[axisNum - 1] = 4;
                        }
                        if (configValue == "伺服到位")
                        {
                            ORG_map_type[axisNum - 1] = 5;
                        }
                        if (configValue == "通用输入")
                        {
                            ORG_map_type[axisNum - 1] = 6;
                        }
                    }
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG轴映射编号" && num_axis == axisNum)
                    {
                        ORG_map_num[axisNum - 1] = ushort.Parse(configValue);
                    }
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG滤波时间" && num_axis == axisNum)
                    {
                        ORG_filter[axisNum - 1] = double.Parse(configValue);
                    }
                    // Second writer of logicalMethod (see the 原点有效电平 item above). For the same
                    // axis, a later row in the table overrides an earlier one.
                    if (configType == "1" && configName == "ORG原点信号" && configItem == "ORG有效电平选择" && num_axis == axisNum)
                    {
                        if (configValue == "低电平")
                        {
                            logicalMethod[axisNum - 1] = 0;
                        }
                        if (configValue == "高电平")
                        {
                            logicalMethod[axisNum - 1] = 1;
                        }
                    }
                    // The backlash amount goes to set_backlash for every LTDMC card type. The
                    // backlash time below and the pulse equivalent reach only the DMC5 subset
                    // tested in the sending stage.
                    if (configType == "1" && configName == "反向间隙设置" && configItem == "反向间隙设置" && num_axis == axisNum)
                    {
                        m_backlash[axisNum - 1] = int.Parse(configValue);
                    }
                    if (configType == "1" && configName == "反向间隙设置" && configItem == "反向间隙时间" && num_axis == axisNum)
                    {
                        m_backlashTime[axisNum - 1] = double.Parse(configValue);
                    }
                    // Parsed with double.Parse under the current culture, like the filter times.
                    if (configType == "1" && configName == "脉冲当量设置" && configItem == "脉冲当量" && num_axis == axisNum)
                    {
                        m_equiv[axisNum - 1] = double.Parse(configValue);
                    }
                }
            }
            // Sending stage. The four branches test disjoint sets of card-type strings, so at most
            // one of them runs.
            ushort j;
            if (m_cardType == "DMC3400" || m_cardType == "DMC3600" || m_cardType == "DMC3800" ||
                m_cardType == "DMC3C00" ||
                m_cardType == "DMC5600" || m_cardType == "DMC5400" || m_cardType == "DMC5800" ||
                m_cardType == "DMC5C00" || m_cardType == "DMC3410" || m_cardType == "DMC5410" ||
                m_cardType == "DMC5801" || m_cardType == "DMC5401")
            {
                // Axes are sent 0-based, so table axis 1 becomes driver axis 0.
                for (j = 0; j < m_totalAxisNum; ++j)
                {////先设置轴IO（注意顺序） 然后是脉冲信号 编码器 原点 速度 软限位 ALM EMG INP DSTP限位
                    // Signal indices 0, 1, 2, 3, 4, 5 and 7 carry PEL, NEL, ORG, EMG, DSTP, ALM
                    // and INP in that order. No map is set for index 6.
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, j, 0, PEL_map_type[j], PEL_map_num[j], PEL_filter[j]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, j, 1, NEL_map_type[j], NEL_map_num[j], NEL_filter[j]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, j, 2, ORG_map_type[j], ORG_map_num[j], ORG_filter[j]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, j, 3, EMG_map_type[j], EMG_map_num[j], EMG_filter[j]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, j, 4, DSTP_map_type[j], DSTP_map_num[j], DSTP_filter[j]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, j, 5, ALM_map_type[j], ALM_map_num[j], ALM_filter[j]);
                    CardFunction.m_LTDMC.set_AxisIoMap(cardNo, j, 7, INP_map_type[j], INP_map_num[j], INP_filter[j]);

                    CardFunction.m_LTDMC.set_pulse_outmode(cardNo, j, pulseType[j]);
                    CardFunction.m_LTDMC.set_counter_inmode(cardNo, j, countMode[j]);
                    CardFunction.m_LTDMC.set_ez_mode(cardNo, j, ezEffective[j], 0, 0.0);
                    CardFunction.m_LTDMC.set_home_pin_logic(cardNo, j, logicalMethod[j], 0.0);
                    // mode is always 0 and the speed value is 0 or 1. homemode holds the
                    // family-specific code chosen above, and this branch passes 1 as the last
                    // argument.
                    CardFunction.m_LTDMC.set_homemode(cardNo, j, mode, velMode[j], homemode[j], 1);
                    // Arguments are enable, a literal 0, stop mode, then the negative value before
                    // the positive one.
                    CardFunction.m_LTDMC.set_softlimit(cardNo, j, softlimit_en[j], 0, softlimit_br[j], negativeFilter[j],
                        positiveFilter[j]);
                    CardFunction.m_LTDMC.set_alm_mode(cardNo, j, alm_mode_en[j], alm_mode_ae[j], 0);
                    CardFunction.m_LTDMC.set_emg_mode(cardNo, j, emg_mode_en[j], emg_mode_ae[j]);
                    CardFunction.m_LTDMC.set_inp_mode(cardNo, j, inp_mode_en[j], inp_mode_ae[j]);
                    CardFunction.m_LTDMC.set_dstp_mode(cardNo, j, dstp_mode_en[j], dstp_mode_ae[j], dstp_mode_dt[j]);
                    // The enable, level and stop codes come from label sets that depend on card
                    // type; DMC3410 and DMC5410 can only produce 0 or 1 for the enable.
                    CardFunction.m_LTDMC.set_el_mode(cardNo, j, el_mode_en[j], el_mode_ae[j], el_mode_ds[j]);//必须放置在设置轴IO之后
                    CardFunction.m_LTDMC.set_backlash(cardNo, j, m_backlash[j]);
                    // Only this subset of the LTDMC card types also gets the pulse equivalent and
                    // the backlash time. For them set_backlash is issued a second time, after the
                    // time has been set.
                    if (m_cardType == "DMC5400" || m_cardType == "DMC5600" || m_cardType == "DMC5800" ||
                        m_cardType == "DMC5C00" || m_cardType == "DMC5801" || m_cardType == "DMC5401")
                    {
                        CardFunction.m_LTDMC.set_equiv(cardNo, j, m_equiv[j]);
                        CardFunction.m_LTDMC.set_backlashTime(cardNo, j, m_backlashTime[j]);
                        CardFunction.m_LTDMC.set_backlash(cardNo, j, m_backlash[j]);
                    }
                }
            }
            ushort coreIndex;
            // DMC2410C gets no axis I/O mapping and no INP or DSTP calls. Otherwise it follows the
            // LTDMC order, with set_el_mode last.
            if (m_cardType == "DMC2410C")
            {
                for (coreIndex = 0; coreIndex < m_totalAxisNum; ++coreIndex)
                {
                    CardFunction.m_2410C.set_pulse_outmode(cardNo, coreIndex, pulseType[coreIndex]);
                    CardFunction.m_2410C.set_counter_inmode(cardNo, coreIndex, countMode[coreIndex]);
                    CardFunction.m_2410C.set_ez_mode(cardNo, coreIndex, ezEffective[coreIndex], 0, 0.0);
                    CardFunction.m_2410C.set_home_pin_logic(cardNo, coreIndex, logicalMethod[coreIndex], 0.0);
                    // The last argument is Old_Main_Type, which is 0 here and in the two branches
                    // below.
                    CardFunction.m_2410C.set_homemode(cardNo, coreIndex, mode, velMode[coreIndex], homemode[coreIndex],
                        Old_Main_Type);
                    CardFunction.m_2410C.set_softlimit(cardNo, coreIndex, softlimit_en[coreIndex], 0,
                        softlimit_br[coreIndex], negativeFilter[coreIndex], positiveFilter[coreIndex]);
                    CardFunction.m_2410C.set_alm_mode(cardNo, coreIndex, alm_mode_en[coreIndex], alm_mode_ae[coreIndex],
                        0);
                    CardFunction.m_2410C.set_emg_mode(cardNo, coreIndex, emg_mode_en[coreIndex], emg_mode_ae[coreIndex]);
                    CardFunction.m_2410C.set_el_mode(cardNo, coreIndex, el_mode_en[coreIndex], el_mode_ae[coreIndex],el_mode_ds[coreIndex]);
                }
            }
            ushort num1;
            // DMC5480 gets the same call sequence as DMC2410C through its own driver object. Its
            // hardware-limit enable is always 0, because no enable branch names this type.
            if (m_cardType == "DMC5480")
            {
                for (num1 = 0; num1 < m_totalAxisNum; ++num1)
                {
                    CardFunction.m_5480.set_pulse_outmode(cardNo, num1, pulseType[num1]);
                    CardFunction.m_5480.set_counter_inmode(cardNo, num1, countMode[num1]);
                    CardFunction.m_5480.set_ez_mode(cardNo, num1, ezEffective[num1], 0, 0.0);
                    CardFunction.m_5480.set_home_pin_logic(cardNo, num1, logicalMethod[num1], 0.0);
                    CardFunction.m_5480.set_homemode(cardNo, num1, mode, velMode[num1], homemode[num1], Old_Main_Type);
                    CardFunction.m_5480.set_softlimit(cardNo, num1, softlimit_en[num1], 0, softlimit_br[num1],
                        negativeFilter[num1], positiveFilter[num1]);
                    CardFunction.m_5480.set_alm_mode(cardNo, num1, alm_mode_en[num1], alm_mode_ae[num1], 0);
                    CardFunction.m_5480.set_emg_mode(cardNo, num1, emg_mode_en[num1], emg_mode_ae[num1]);
                    CardFunction.m_5480.set_el_mode(cardNo, num1, el_mode_en[num1], el_mode_ae[num1], el_mode_ds[num1]);
                }
            }
            ushort k;
            // DMC1C80 leaves set_emg_mode out of the per-axis loop and sets EMG once after it.
            if (m_cardType == "DMC1C80")
            {
                for (k = 0; k < m_totalAxisNum; ++k)
                {
                    CardFunction.m_1C80.set_pulse_outmode(cardNo, k, pulseType[k]);
                    CardFunction.m_1C80.set_counter_inmode(cardNo, k, countMode[k]);
                    CardFunction.m_1C80.set_ez_mode(cardNo, k, ezEffective[k], 0, 0.0);
                    CardFunction.m_1C80.set_home_pin_logic(cardNo, k, logicalMethod[k], 0.0);
                    CardFunction.m_1C80.set_homemode(cardNo, k, mode, velMode[k], homemode[k], Old_Main_Type);
                    CardFunction.m_1C80.set_softlimit(cardNo, k, softlimit_en[k], 0, softlimit_br[k], negativeFilter[k],
                        positiveFilter[k]);
                    CardFunction.m_1C80.set_alm_mode(cardNo, k, alm_mode_en[k], alm_mode_ae[k], 0);
                    CardFunction.m_1C80.set_el_mode(cardNo, k, el_mode_en[k], el_mode_ae[k], el_mode_ds[k]);
                }
                // Sent once, for axis 0 with the first axis's EMG entries. EMG rows for other axes
                // are parsed but not sent for this card type.
                CardFunction.m_1C80.set_emg_mode(cardNo, 0, emg_mode_en[0], emg_mode_ae[0]);
            }
        }
    }
}
