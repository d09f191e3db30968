/*
 * Works with an Access file through the Jet OleDb provider over one connection held in
 * _connection. _comm keeps only the command built most recently. Connect closes any earlier
 * connection. Failures that Connect, ExecuteNonQuery and ExecuteReader catch are shown as a stack
 * trace in a message box and swallowed. Table names come from the Access system table msysobjects.
 * GetDatabases and UpdateData throw NotImplementedException, and ExecuteReader reopens a closed
 * connection before it runs.
 */
using System;
using System.Data;
using System.Windows.Forms;
using System.Diagnostics;
using System.Data.OleDb;


namespace belsaFen
{
    /// <summary>
    /// 链接oledb 的类, 仅限于应用access ，别的数据库不行
    /// </summary>
    public class LinkOleDb : ILinkDbBase 
    {

        private OleDbConnection _connection;
        /// <summary>
        /// Each query method overwrites this with its own command.
        /// </summary>
        private OleDbCommand _comm;
        /// <summary>
        /// 如果只是检查是否有数据库链接，调用此方法
        /// </summary>
        public LinkOleDb()
        {
            // Null means Connect has not run yet, so Connect has nothing to close.
            _connection = null;
        }
        public void Connect(string connStr)
        {
            // 如果已经有个连接，先关闭
            if (_connection != null)
            {
                _connection.Close();
            }
            // 然后执行连接操作，用这个连接字符串创建新的connection
            {
                try
                {
                    _connection = new OleDbConnection(connStr);
                    _connection.Open();
                }
                catch (OleDbException eoledb)
                {
                    // Only the stack trace is shown, not the error message.
                    MessageBox.Show(eoledb.StackTrace);
                }
            }
        }

        public string GetConStrFormat()
        {
            // The single placeholder {0} is the path of the Access file used as Data Source.
            return @"Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0}"+@";Persist Security Info=False";
        }


        public void GetDatabases(ComboBox databaseList)
        {
            /* access 应该是没有这个概念的 ，不需要获取数据库列表 */
            throw new NotImplementedException("oledb不支持当前这个方法");
        }

        public void GetTables(string databaseName, ComboBox tables)
        {
            /* access数据库  取表格列表 */
            string sql = "select   id,  name   from msysobjects   where     flags=0     and     type=1";

            /* 提交数据 */
            OleDbDataReader reader;
            _comm = new OleDbCommand(sql, _connection);
            _comm.CommandType = CommandType.Text;
            // This runs outside any try, so errors go to the caller. The list is not cleared
            // first, so repeated calls append the names again.
            reader = _comm.ExecuteReader();
            // 这里面不写databaseName 是部分软件的要求
            while (reader.Read())
            {
                // databaseName is not used; all names come from the connected file.
                tables.Items.Add(reader.GetString(1));
            }
            // The reader is closed and the connection stays open for the next command.
            reader.Close();
        }

        public DataTable GetTablesData(string tablesname)
        {
            DataTable resultDt = new DataTable();
            // Closing brackets are doubled so the name stays one bracketed identifier: a]b becomes
            // [a]]b]. Null becomes an empty name.
            _comm = new OleDbCommand("select * from [" + (tablesname ?? string.Empty).Replace("]", "]]") + "]", _connection);
            OleDbDataAdapter oda = new OleDbDataAdapter();
            oda.SelectCommand = _comm;
            // The adapter opens a closed connection for the fill and closes it again, so this also
            // works after a reader from ExecuteReader has closed it.
            oda.Fill(resultDt);
            return resultDt;
        }

        public void UpdateData(System.Data.DataTable dt)
        {
            throw new NotImplementedException();
        }

        public int ExecuteNonQuery(string queryString)
        {
            _comm = new OleDbCommand(queryString, _connection);
            int result = 0;
            try
            {
                // Unlike ExecuteReader, this does not reopen a closed connection. Only
                // OleDbException is caught, and then 0 is returned.
                result = _comm.ExecuteNonQuery();
            }
            catch (OleDbException ex)
            {
                MessageBox.Show(ex.StackTrace);
            }
            return result;
        }

        public IDataReader ExecuteReader(string queryString)
        {
            _comm = new OleDbCommand(queryString, _connection);
            IDataReader reader = null;
            try
            {
                // Reopens the connection that a reader returned earlier closed through
                // CloseConnection.
                if (_connection.State != ConnectionState.Open)
                    _connection.Open();
                reader = _comm.ExecuteReader(CommandBehavior.CloseConnection);
            }
            catch (OleDbException e)
            {
                MessageBox.Show(e.StackTrace);
            }
            // This is null when the query failed.
            return reader;
        }
    }
}
