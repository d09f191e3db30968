using System;
using System.Data;
using System.Windows.Forms;
using Xunit;

namespace belsaFen.Tests
{
    public class LinkOleDbTests
    {
        // Mono has no OleDb, so only the answers that are LinkOleDb's own can run here.
        [Fact]
        public void GetDatabasesAndUpdateDataAreNotSupported()
        {
            var link = new LinkOleDb();
            Assert.Throws<NotImplementedException>(() => link.GetDatabases(new ComboBox()));
            Assert.Throws<NotImplementedException>(() => link.UpdateData(new DataTable()));
        }
    }
}
