// 代替 System.Data.OleDb（Access 数据库引擎在 Mono 下不可用）：FenroFen 调用的连接、数据适配器、
// 命令生成器成员，交给 Mono.Data.Sqlite 执行，给定的 SQL 不变。
// 连接串中 "Data Source=…\configDB.accdb" 指向程序目录（AppDomain 的 BaseDirectory）下同名的 SQLite 文件。
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    public class OleDbConnection : IDisposable
    {
        internal SqliteConnection m_conn;

        public OleDbConnection(string connectionString)
        {
            // 只取 Data Source 的文件名，Provider 不论
            string path = "";
            foreach (string part in connectionString.Split(';'))
            {
                if (part.Trim().StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase))
                {
                    string name = part.Substring(part.IndexOf('=') + 1).Trim().Replace('\\', '/');
                    path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name.Substring(name.LastIndexOf('/') + 1));
                }
            }
            // 文件不存在时 Open 抛出异常，不新建空库
            m_conn = new SqliteConnection("Data Source=" + path + ";FailIfMissing=True");
        }

        public void Open()
        {
            m_conn.Open();
        }

        public void Close()
        {
            m_conn.Close();
        }

        public void Dispose()
        {
            m_conn.Dispose();
        }
    }

    public class OleDbCommand
    {
        internal SqliteCommand m_cmd;

        internal OleDbCommand(SqliteCommand cmd)
        {
            m_cmd = cmd;
        }
    }

    public class OleDbDataAdapter : IDisposable
    {
        internal SqliteDataAdapter m_adapter;
        private OleDbCommand m_updateCommand;

        public OleDbDataAdapter(string selectCommandText, OleDbConnection selectConnection)
        {
            m_adapter = new SqliteDataAdapter(selectCommandText, selectConnection.m_conn);
        }

        public OleDbCommand UpdateCommand
        {
            get { return m_updateCommand; }
            set
            {
                m_updateCommand = value;
                m_adapter.UpdateCommand = value == null ? null : value.m_cmd;
            }
        }

        public int Fill(DataTable dataTable)
        {
            return m_adapter.Fill(dataTable);
        }

        public int Update(DataTable dataTable)
        {
            return m_adapter.Update(dataTable);
        }

        public void Dispose()
        {
            m_adapter.Dispose();
        }
    }

    public class OleDbCommandBuilder : IDisposable
    {
        private SqliteCommandBuilder m_builder;

        public OleDbCommandBuilder(OleDbDataAdapter adapter)
        {
            m_builder = new SqliteCommandBuilder(adapter.m_adapter);
        }

        public OleDbCommand GetUpdateCommand()
        {
            return new OleDbCommand(m_builder.GetUpdateCommand());
        }

        public void Dispose()
        {
            m_builder.Dispose();
        }
    }
}
