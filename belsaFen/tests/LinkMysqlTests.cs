/*
 * Runs LinkMysql end to end: databases and tables listed into a ComboBox, a table read into a
 * DataTable, an edited row saved, inserted rows counted and read back, and the messages shown on
 * failure. Written values come from TestDb.Unique, so rows left by earlier runs don't change what
 * the asserts find.
 */
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace belsaFen.Tests
{
    /// <summary>Runs against the test database of TestDb, whose table items holds the rows 1 a, 2 b, 3 c.</summary>
    public class LinkMysqlTests
    {
        private static LinkMysql Connected()
        {
            var link = new LinkMysql();
            link.Connect(TestDb.ConnectionString(TestDb.Password));
            return link;
        }

        [Fact]
        public void ListsTheDatabasesTablesAndRows()
        {
            LinkMysql link = Connected();
            var list = new ComboBox();
            link.GetDatabases(list);
            Assert.Contains(TestDb.Database, list.Items.Cast<string>());
            link.GetTables(TestDb.Database, list);
            // The same ComboBox still held the database names, yet only items is expected, so the
            // test needs GetTables to replace the list rather than add to it.
            Assert.Equal(new[] { "items" }, list.Items.Cast<string>());
            Assert.Equal("c", link.GetTablesData("items").Select("id = 3")[0]["name"]);
        }

        [Fact]
        public void UpdateDataSavesAnEditedRow()
        {
            LinkMysql link = Connected();
            DataTable rows = link.GetTablesData("items");
            string name = TestDb.Unique();
            rows.Select("id = 1")[0]["name"] = name;
            link.UpdateData(rows);
            Assert.Equal(name, TestDb.Scalar("SELECT name FROM items WHERE id = 1"));
        }

        [Fact]
        public void ExecuteNonQueryCountsTheRowsAndExecuteReaderReadsThem()
        {
            LinkMysql link = Connected();
            string name = TestDb.Unique();
            // A two-row VALUES list gives an affected-row count of 2, and the reader must then
            // find exactly those two rows because the name is new to this run.
            Assert.Equal(2, link.ExecuteNonQuery("INSERT INTO items (name) VALUES ('" + name + "'), ('" + name + "')"));
            using (IDataReader reader = link.ExecuteReader("SELECT name FROM items WHERE name = '" + name + "'"))
            {
                Assert.True(reader.Read() && reader.Read());
                Assert.Equal(name, reader.GetString(0));
                Assert.False(reader.Read());
            }
        }

        [Fact]
        public void AWrongPasswordOrBadSqlShowsAMessage()
        {
            using (var dialogs = new Dialogs())
            {
                // Dialogs closes each message box and keeps its text; the three expected are the
                // failed connect, then one each from ExecuteNonQuery and ExecuteReader, which
                // share one prefix.
                new LinkMysql().Connect(TestDb.ConnectionString("wrong" + TestDb.Password));
                LinkMysql link = Connected();
                Assert.Equal(0, link.ExecuteNonQuery("SELEC 1"));
                Assert.Null(link.ExecuteReader("SELEC 1"));

                Assert.Equal(3, dialogs.Messages.Count);
                Assert.StartsWith("连接数据库失败: ", dialogs.Messages[0]);
                Assert.All(dialogs.Messages.Skip(1), m => Assert.StartsWith("执行NonQuery 失败, ", m));
            }
        }
    }
}
