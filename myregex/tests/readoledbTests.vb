Public Class readoledbTests
    <Fact>
    Public Sub AnErrorShowsItsStackTraceAndTheButtonComesBack()
        ' Mono has no OleDb: opening the connection throws, as a missing database would elsewhere.
        Using form As New readoledb, dialogs As New Dialogs()
            form.Show()
            Find(Of TextBox)(form, "txtConString").Text = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=none.mdb"
            Find(Of TextBox)(form, "txtQueryString").Text = "select * from items"
            Click(form, "Button1")
            Assert.Contains("readoledb.ReadMyData", dialogs.Messages.Single())
            Assert.True(Find(Of Button)(form, "Button1").Enabled)
        End Using
    End Sub
End Class
