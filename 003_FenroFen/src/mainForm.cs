using System;
using System.Collections.Generic;
using System.Data;
using System.Data.OleDb;
using System.Windows.Forms;

namespace FenroFen
{
    /// <summary>
    /// 主窗口: 每个选项卡对应一个连接, 选项卡上放置 connectControl 工具栏。
    /// 选项卡序号、GlobalVariables.m_connectionList 和 m_tableList 的序号一一对应。
    /// </summary>
    public partial class mainForm : Form
    {
        /// <summary>
        /// 每个选项卡的配置表
        /// </summary>
        public static List<DataTable> m_tableList = new List<DataTable>();
        /// <summary>
        /// 当前选项卡序号
        /// </summary>
        public static int m_curindex = 0;
        /// <summary>
        /// 选项卡记录: 标题和配置表
        /// </summary>
        static pageControler m_pageControler = new pageControler();

        public mainForm()
        {
            InitializeComponent();

            // 每个选项卡建立一个未连接的连接项, 并载入默认配置表
            GlobalVariables.m_connectionList.Clear();
            m_tableList.Clear();
            m_pageControler = new pageControler();
            for (int i = 0; i < mainTabControl.TabPages.Count; i++)
            {
                m_curindex = i;
                GlobalVariables.m_connectionList.Add(new connectionMsg());
                loadTable("defaultTable");
                m_pageControler.L_tabHead.Add(mainTabControl.TabPages[i].Text);
                m_pageControler.L_dataTable.Add(m_tableList[i]);
                mainTabControl.TabPages[i].TextChanged += new EventHandler(tabPage_TextChanged);
            }
            m_curindex = mainTabControl.SelectedIndex;
        }

        /// <summary>
        /// 读取控制卡型号对应的配置表, 放在当前选项卡的位置。
        /// 卡名带卡号时(如 "DMC5800-0")去掉 "-卡号", 用型号作表名。
        /// </summary>
        public static void loadTable(string cardType)
        {
            string[] strCardConfig = cardType.Split('-');
            string tableName = strCardConfig[0];

            OleDbConnection conn;
            try
            {
                conn = new OleDbConnection(@"Provider=Microsoft.ACE.OLEDB.4.0;Data Source=" + Application.StartupPath + @"\configDB.accdb");
                conn.Open();
            }
            catch
            {
                conn = new OleDbConnection(@"Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + @"\configDB.accdb");
                conn.Open();
            }

            string strcom = "SELECT * FROM [" + tableName.Replace("]", "]]") + "]";
            DataTable table = new DataTable();
            OleDbDataAdapter da = new OleDbDataAdapter(strcom, conn);
            try
            {
                da.Fill(table);
            }
            finally
            {
                conn.Close();
                conn.Dispose();
                da.Dispose();
            }

            m_tableList.Insert(m_curindex, table);
            if (m_curindex < m_pageControler.L_dataTable.Count)
                m_pageControler.L_dataTable[m_curindex] = table;
        }

        private void mainTabControl_SelectedIndexChanged(object sender, EventArgs e)
        {
            m_curindex = mainTabControl.SelectedIndex;
        }

        private void tabPage_TextChanged(object sender, EventArgs e)
        {
            int index = mainTabControl.TabPages.IndexOf((TabPage)sender);
            m_pageControler.L_tabHead[index] = ((TabPage)sender).Text;
        }
    }
}
