/*
 * Common contract for the database backends: connect with a string built from GetConStrFormat,
 * list databases and tables into combo boxes, load and save tables, and run raw SQL.
 */
using System.Data;
using System.Windows.Forms;

namespace belsaFen
{
    public interface ILinkDbBase
    {
        void Connect(string connStr);
        string GetConStrFormat();
        void GetDatabases(ComboBox databaseList);
        void GetTables(string databaseName, ComboBox tables);
        System.Data.DataTable GetTablesData(string tablesname);
        void UpdateData(System.Data.DataTable dt);

        int ExecuteNonQuery(string queryString);
        IDataReader ExecuteReader(string queryString);
    }
}
