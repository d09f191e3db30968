Imports System.IO

''' <summary>Runs against the test database of TestDb, whose table items holds the rows 1 a, 2 b, 3 c.</summary>
Public Class mySqlFormTests
    Inherits FormTest(Of mySqlForm)

    ''' <summary>
    ''' The password is a parameter so that a failing login can be tried with the same steps as a
    ''' good one.
    ''' </summary>
    Private Sub Connect(ByVal password As String)
        Box("server").Text = TestDb.Server
        Box("userid").Text = TestDb.User
        Box("password").Text = password
        Click(_form, "connectBtn")
    End Sub

    <Fact>
    Public Sub ConnectBrowseAndUpdateATable()
        Using dialogs As New Dialogs()
            ' a wrong password shows its messages; before a table is shown Update saves nothing
            Connect("wrong" & TestDb.Password)
            ' Only the last message is checked, since the wrong login may show more than one.
            Assert.StartsWith("Error connecting to the server: ", dialogs.Messages.Last())
            Click(_form, "updateBtn")
            ' The messages are cleared so that the final assertion counts only those shown after
            ' the good login.
            dialogs.Messages.Clear()
            Connect(TestDb.Password)
            Dim databases As ComboBox = Find(Of ComboBox)(_form, "databaseList")
            Assert.Contains(TestDb.Database, databases.Items.Cast(Of String)())
            databases.SelectedItem = TestDb.Database
            ' Choosing the database and then the items table is what loads the rows into the grid.
            Find(Of ComboBox)(_form, "tables").SelectedItem = "items"

            Dim grid As DataGrid = Find(Of DataGrid)(_form, "dataGrid")
            ' InnoDB returns the rows in key order: 1 a, 2 b, 3 c
            Assert.Equal({3, "c"}, {grid(2, 0), grid(2, 1)})
            Click(_form, "updateBtn") ' no row edited yet
            Dim name As String = TestDb.Unique()
            grid.CurrentRowIndex = 1
            ' Sets the name column of the second row, id 2, to a unique value that no earlier run
            ' could have written.
            grid(1, 1) = name
            grid.CurrentRowIndex = 0 ' leaving the row ends its edit
            Click(_form, "updateBtn")
            ' The update must reach the database: the row with id 2 now holds the new name.
            Assert.Equal(name, TestDb.Scalar("SELECT name FROM items WHERE id = 2"))
            ' Of all these steps, only the good connection shows a message.
            Assert.Equal({"连接完成!"}, dialogs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub OneStatementRuns()
        Using dialogs As New Dialogs()
            ' with no connection yet the statement's error is shown
            Click(_form, "btnExMysql")
            ' Before connecting, running the statement shows exactly one message, its error.
            Assert.Single(dialogs.Messages)
            Connect(TestDb.Password)
            Dim name As String = TestDb.Unique()
            Box("txtSql").Text = "INSERT INTO " & TestDb.Database & ".items (name) VALUES ('" & name & "')"
            Click(_form, "btnExMysql")
            ' COUNT(*) comes back as a BIGINT, so the expected value is a Long.
            Assert.Equal(1L, TestDb.Scalar("SELECT COUNT(*) FROM items WHERE name = '" & name & "'"))
        End Using
    End Sub

    <Fact>
    Public Sub StatementsGeneratedForAFoldersFilesRun()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), TestDb.Unique())).FullName
        File.WriteAllText(Path.Combine(folder, "a.txt"), "")
        File.WriteAllText(Path.Combine(folder, "b.txt"), "")
        Using dialogs As New Dialogs(Dialogs.PickFolder(folder))
            ' txtConString starts out holding the format string that LinkMysql supplies.
            Assert.Equal(New belsaFen.LinkMysql().GetConStrFormat(), Box("txtConString").Text)
            Box("txtConString").Text = TestDb.ConnectionString(TestDb.Password)
            Click(_form, "Button2")
            Click(_form, "Button1")
            Assert.Equal({"a.txt", "b.txt"}, Find(Of ListBox)(_form, "lbfiles").Items.Cast(Of String)().Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))

            Box("tsqltemplate").Text = "INSERT INTO items (name) VALUES ('@filename')"
            Click(_form, "btnGenExecute")
            ' @filename is replaced by each file's full path, one statement per file.
            Assert.Contains("INSERT INTO items (name) VALUES ('" & Path.Combine(folder, "a.txt") & "')", Box("tsqlResult").Lines)
            Click(_form, "btnEMysql")
            ' Both generated inserts must have run: two rows whose names lie under the temporary
            ' folder.
            Assert.Equal(2L, TestDb.Scalar("SELECT COUNT(*) FROM items WHERE name LIKE '" & folder & "/%'"))
            Assert.Equal({"连接完成!"}, dialogs.Messages)
        End Using
    End Sub
End Class
