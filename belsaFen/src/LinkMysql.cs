/*
 * Works with a MySQL server over one connection kept in _conn, which Connect replaces. The
 * expected order is Connect, then GetDatabases and GetTables, where GetTables switches the current
 * database. After that comes GetTablesData, then UpdateData, which reuses the adapter built by the
 * latest GetTablesData. A MySqlException is shown in a message box and swallowed, and the method
 * then returns 0 or null or leaves the lists as they are.
 */
using System;
using System.Windows.Forms;
using System.Text;
using System.Data;
using MySql.Data.MySqlClient;

namespace belsaFen
{
    public class LinkMysql : ILinkDbBase
    {
        //连接数据库
        private MySqlConnection _conn;
        private System.Data.DataTable _data;
        /// <summary>
        /// _da and _cb are created by GetTablesData, so UpdateData needs GetTablesData to have run
        /// first.
        /// </summary>
        private MySqlDataAdapter _da;
        private MySqlCommandBuilder _cb;

        public void Connect(string connStr)
        {
            // If the new connection fails to open, _conn still points to that unopened connection
            // object.
            if (_conn != null) _conn.Close();
            // 建立连接
            try
            {
                _conn = new MySqlConnection(connStr);
                _conn.Open();
            }
            catch (MySqlException ex)
            {
                // The error is only shown; the caller goes on with a connection that is not open.
                MessageBox.Show("连接数据库失败: " + ex.Message);
            }
        }

        public string GetConStrFormat()
        {
            // The placeholders are, in order, server, user id, password and database;
            // pooling=false makes each Close end the physical connection.
            return
                "server={0};user id={1}; password={2}; database={3}; pooling=false";
        }

        public void GetDatabases(ComboBox databaseList)
        {
            MySqlDataReader reader = null;

            //建立命令
            MySqlCommand cmd =
                new MySqlCommand("SHOW DATABASES", _conn);

            try
            {
                reader = cmd.ExecuteReader();

                //先清空列表
                databaseList.Items.Clear();

                //读取并添加数据
                while (reader.Read())
                {
                    databaseList.Items.Add(reader.GetString(0));
                }
            }
            catch (MySqlException ex)
            {
                MessageBox.Show("枚举数据库失败: " + ex.Message);
            }
            finally
            {
                //千万要关闭，否则释放不了，一直占有数据库读取数据
                if (reader != null) reader.Close();
            }
        }

        public void GetTables(string databaseName, ComboBox tables)
        {
            MySqlDataReader reader = null;
            //选择数据库
            _conn.ChangeDatabase(databaseName);

            MySqlCommand cmd = new MySqlCommand("SHOW TABLES", _conn);

            try
            {
                reader = cmd.ExecuteReader();

                //先清空列表
                tables.Items.Clear();

                //读取并添加数据
                while (reader.Read())
                {
                    tables.Items.Add(reader.GetString(0));
                }
            }
            catch (MySqlException ex)
            {
                MessageBox.Show("枚举mysql 列表失败 " + ex.Message);
            }
            finally
            {
                //千万要关闭，否则释放不了，一直占有数据库读取数据
                if (reader != null) reader.Close();
            }
        }

        public DataTable GetTablesData(string tablesname)
        {
            _data = new DataTable();
            // Backticks are doubled so the name stays one quoted identifier: a`b becomes `a``b`.
            // Null becomes an empty name.
            _da = new MySqlDataAdapter("SELECT * FROM `" + (tablesname ?? string.Empty).Replace("`", "``") + "`", _conn);
            // The builder derives INSERT, UPDATE and DELETE commands from this SELECT, and
            // UpdateData relies on them through _da.
            _cb = new MySqlCommandBuilder(_da);
            _da.Fill(_data);
            return _data;
        }

        public void UpdateData(System.Data.DataTable dt)
        {
            // Writes the changed rows of dt back with the commands the builder generated; then the
            // table from the last GetTablesData is marked as unchanged.
            _da.Update(dt);
            _data.AcceptChanges();
        }



        public int ExecuteNonQuery(string queryString)
        {
            MySqlCommand cmd = new MySqlCommand(queryString, _conn);
            cmd.CommandType = CommandType.Text;
            try
            {
                return cmd.ExecuteNonQuery();
            }
            catch (MySqlException ex)
            {
                MessageBox.Show("执行NonQuery 失败, " + ex.Message);
                // A failure returns 0, which looks the same as a statement that touched no rows.
                return 0;
            }
        }

        public IDataReader ExecuteReader(string queryString)
        {
            MySqlCommand cmd = new MySqlCommand(queryString, _conn);
            cmd.CommandType = CommandType.Text;
            IDataReader reader = null;
            try
            {
                // Closing the returned reader also closes _conn. The other methods here don't
                // reopen it, so Connect must run again before them.
                reader = cmd.ExecuteReader(CommandBehavior.CloseConnection);
            }
            catch (MySqlException ex)
            {
                MessageBox.Show("执行NonQuery 失败, " + ex.Message);
            }
            // This is null when the query failed.
            return reader;
        }

    }
}
