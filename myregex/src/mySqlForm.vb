Imports System.Text
Imports belsaFen
Imports MySql.Data.MySqlClient

Public Class mySqlForm
    Private conn As MySqlConnection
    Private data As DataTable
    Private da As MySqlDataAdapter
    Private cb As MySqlCommandBuilder
    Private _link As LinkMysql

    Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub connectBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles connectBtn.Click
        If conn IsNot Nothing Then
            conn.Close()
        End If

        ' pooling=false makes Close end the server session instead of returning it to a pool.
        Dim myConStr As String = _
            String.Format( _
            "server={0};user id={1}; password={2}; database=mysql; pooling=false", _
            server.Text, userid.Text, password.Text)
        ' An existing _link is reused; Connect closes its earlier connection and opens one with
        ' the current server, user and password fields.
        If _link Is Nothing Then
            _link = New LinkMysql
        End If
        _link.Connect(myConStr)
        MessageBox.Show("连接完成!")
        ' After a failed Connect (a wrong password) GetDatabases throws InvalidOperationException.
        Try
            _link.GetDatabases(databaseList)
        Catch ex As Exception
            MessageBox.Show("Error connecting to the server: " & ex.Message)
        End Try

    End Sub

    Private Sub databaseList_SelectedIndexChanged( _
        ByVal sender As Object, ByVal e As EventArgs) Handles databaseList.SelectedIndexChanged
        _link.GetTables(databaseList.Text, tables)
    End Sub

    Private Sub tables_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tables.SelectedIndexChanged
        data = _link.GetTablesData(tables.SelectedItem.ToString())
        dataGrid.DataSource = data
    End Sub

    Private Sub updateBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles updateBtn.Click
        ' Before a table is shown data is Nothing, and GetChanges returns Nothing when no rows
        ' were edited: then there is nothing to save.
        Dim changes As DataTable = If(data Is Nothing, Nothing, data.GetChanges())
        If changes IsNot Nothing Then
            _link.UpdateData(changes)
        End If
    End Sub

    Private Sub btnExMysql_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExMysql.Click
        btnExMysql.Enabled = False
        ' A failing statement shows its message from the link; any other error, such as no
        ' connection yet, is shown here, and the button is always re-enabled.
        Try
            _link.ExecuteNonQuery(txtSql.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        btnExMysql.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Button1.Enabled = False

        Dim sh As New ShowHelper
        Dim fc As New FolderBrowserDialog
        fc.RootFolder = Environment.SpecialFolder.MyComputer
        If (fc.ShowDialog = DialogResult.OK) Then
            Dim folder As String = fc.SelectedPath
            txtFolder.Text = folder
            sh.ShowFolderFile(folder, lbfiles)
        End If
        Button1.Enabled = True
    End Sub

    Private _sqlArray As ArrayList
    Private Sub btnExecute_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEMysql.Click
        Try
            For Each sql As String In _sqlArray
                _link.ExecuteNonQuery(sql)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.StackTrace)
        End Try

    End Sub

    Private Sub btnGenSql_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGenExecute.Click
        '执行时的语句模板
        Dim mySb As New StringBuilder
        Dim mySqlTemplate As String = tsqltemplate.Text.Trim()
        ' The list is emptied on each click, so 执行sql语句 runs just the statements shown.
        If _sqlArray Is Nothing Then
            _sqlArray = New ArrayList
        End If
        _sqlArray.Clear()
        Dim filename As Object
        Dim sqlCmd As String
        For Each filename In lbfiles.Items
            ' Every "@filename" is replaced, case-sensitively, by the list item text. For example,
            ' "LOAD DATA INFILE '@filename'" with item a.txt gives "LOAD DATA INFILE 'a.txt'".
            sqlCmd = mySqlTemplate.Replace("@filename", filename.ToString())
            mySb.AppendLine(sqlCmd)
            _sqlArray.Add(sqlCmd)
        Next

        ' The output is one statement per line, written into the 生成的语句 box.
        tsqlResult.Text = mySb.ToString()

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If _link Is Nothing Then
            _link = New LinkMysql
        End If
        _link.Connect(txtConString.Text.Trim())
        MessageBox.Show("连接完成!")
    End Sub

    Private Sub mySqlForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _link Is Nothing Then
            _link = New LinkMysql
            ' This pre-fills the connection string format that Button2 connects with.
            txtConString.Text = _link.GetConStrFormat()
        End If
    End Sub
End Class
