/*
 * Holds program-wide state in static fields: the shared language manager, card and connection
 * lists, dialog flags, sampling settings and a data table. It also provides helpers that expand or
 * collapse grouped rows in a DataGridView and write a DataTable back to an Access database in the
 * startup folder. openGrid toggles every collapsible row and relies on RemoveAllSubRow to strip
 * child rows recursively. saveTable works independently of the grid helpers.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data;
using System.Data.OleDb;

namespace FenroFen
{
    class GlobalVariables
    {
        public static CLanguageManager g_LangManager = new CLanguageManager();

        public static List<string> m_connectedCard = new List<string>();
        public static List<cardMsg> m_cardList = new List<cardMsg>();
        public static List<connectionMsg> m_connectionList = new List<connectionMsg>();
        public static int m_inInit = 0;
        public static int m_index = 0;

        public static bool m_bConfig = false;
        public static bool m_bStatus = false;
        public static bool m_bTest = false;
        public static bool m_bScope = false;
        public static bool m_bRunTestDlg = false;

        /// <summary>
        /// Captured once when the class is first used, so it reflects the working directory at that
        /// moment, which can differ from Application.StartupPath.
        /// </summary>
        public static string RootDirectory = Environment.CurrentDirectory;

        public static double m_sampDis = 10.0;
        public static double m_sampTotal = 4000.0;
        public static bool m_STcope = false;
        public static bool m_PTcope = false;
        public static bool m_ATcope = false;
        public static bool m_XYcope = false;

        public static System.Data.DataTable m_table = null;

        /// <summary>
        /// Toggles each collapsible row in a single pass. Because RowCount is re-read on every
        /// iteration, child rows inserted below an expanding row are visited next, and any
        /// collapsed group among them is also expanded in the same pass.
        /// </summary>
        public static void openGrid(DataGridView dgv)
        {
            for (int i = 0; i < dgv.RowCount; i++)
            {
                DataGridViewRow row = dgv.Rows[i];
                if (row is MyDataGridView.CollapseDataGridViewRow)
                {
                    if ((row as MyDataGridView.CollapseDataGridViewRow).IsCollapse)
                    {
                        (row as MyDataGridView.CollapseDataGridViewRow).IsCollapse = false;
                        if ((row as MyDataGridView.CollapseDataGridViewRow).Rows.Count != 0)
                        {
                            foreach (DataGridViewRow item in dgv.Rows)
                            {
                                if (item is MyDataGridView.CollapseDataGridViewRow)
                                {
                                    if (!(item as MyDataGridView.CollapseDataGridViewRow).IsCollapse && item != row)
                                    {
                                        int count = (item as MyDataGridView.CollapseDataGridViewRow).Rows.Count;
                                        int subrowsindex = (item as MyDataGridView.CollapseDataGridViewRow).Index;

                                    }
                                }
                            }
                            for (int j = 0; j < (row as MyDataGridView.CollapseDataGridViewRow).Rows.Count; j++)
                            {
                                // Children go directly below the parent in order: a parent at
                                // index 2 with three children puts them at 3, 4 and 5.
                                dgv.Rows.Insert(i + 1 + j, (row as MyDataGridView.CollapseDataGridViewRow).Rows[j]);
                            }
                        }
                    }
                    else
                    {
                        if ((row as MyDataGridView.CollapseDataGridViewRow).Rows.Count != 0)
                        {
                            // Passing false keeps the parent in the grid and removes only its
                            // displayed children; the parent is then marked collapsed.
                            GlobalVariables.RemoveAllSubRow((MyDataGridView.CollapseDataGridViewRow)row, dgv, false);
                        }
                        (row as MyDataGridView.CollapseDataGridViewRow).IsCollapse = true;
                    }
                }
            }
            dgv.ClearSelection();
        }
        /// <summary>
        /// With flag false, removes row's expanded children but keeps row itself. With flag true,
        /// used for nested groups, row is also marked collapsed and removed even when it has no
        /// children, which is why the outer test admits flag. Children are read from row.Rows
        /// rather than the grid, so removals don't shift the indices being iterated.
        /// </summary>
        public static void RemoveAllSubRow(MyDataGridView.CollapseDataGridViewRow row, DataGridView grid, bool flag)
        {
            if (row.Rows.Count != 0 || flag)
            {
                if (!row.IsCollapse)
                {
                    for (int i = 0; i < row.Rows.Count; i++)
                    {
                        if (row.Rows[i] is MyDataGridView.CollapseDataGridViewRow)
                        {
                            RemoveAllSubRow((MyDataGridView.CollapseDataGridViewRow)row.Rows[i], grid, true);
                        }
                        else
                        {
                            grid.Rows.Remove(row.Rows[i]);
                        }
                    }
                }
                if (flag)
                {
                    row.IsCollapse = true;
                    grid.Rows.Remove(row);
                }
            }
        }
        public static void saveTable(string cardType, DataTable table)
        {
            OleDbConnection conn;
            try
            {
                // Tries the first provider and, on any exception, retries with the 12.0 provider;
                // if the second open fails, the exception propagates to the caller.
                conn = new OleDbConnection(@"Provider=Microsoft.ACE.OLEDB.4.0;Data Source=" + Application.StartupPath + @"\configDB.accdb");
                conn.Open();
            }
            catch
            {
                conn = new OleDbConnection(@"Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + Application.StartupPath + @"\configDB.accdb");
                conn.Open();
            }

            // Bracket-quotes the table name with any ] doubled and treats null as empty; the
            // command builder generates the UPDATE from this SELECT.
            string strcom = "SELECT * FROM [" + (cardType ?? "").Replace("]", "]]") + "]";
            DataTable dt_origin = new DataTable();
            OleDbDataAdapter da = new OleDbDataAdapter(strcom, conn);
            OleDbCommandBuilder buider = new OleDbCommandBuilder(da);
            da.Fill(dt_origin);
            dt_origin = table;
            da.UpdateCommand = buider.GetUpdateCommand();
            try
            {
                // Writes the passed table's rows according to their row states. Any error is
                // rethrown as a plain Exception carrying the original's full text, and the finally
                // block disposes the connection, builder and adapter either way.
                da.Update(dt_origin);
            }
            catch (Exception e)
            {
                throw new Exception(e.ToString());
            }
            finally
            {
                conn.Close();
                conn.Dispose();
                buider.Dispose();
                da.Dispose();
            }
        }
    }
}
