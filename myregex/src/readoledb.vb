' Runs an OLE DB query from the text of two boxes and shows every returned row as text in a result
' box. The click handler calls ReadMyData, which opens the connection, reads each row and joins
' its fields. Any error is shown in a message box as its stack trace.
Imports System.Data.OleDb
Imports System.Text

Public Class readoledb
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button is disabled during the query and re-enabled after the catch, so it comes back
        ' even when the query fails.
        Button1.Enabled = False
        Try

            txtResult.Text = ReadMyData(txtConString.Text.Trim(), txtQueryString.Text.Trim())
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace)
        End Try
        Button1.Enabled = True
    End Sub

    Public Function ReadMyData(ByVal connectionString As String, ByVal queryString As String) As String
        Dim _sb As New StringBuilder()
        ' Using closes the connection even if opening or reading throws.
        Using connection As OleDbConnection = New OleDbConnection(connectionString)
            Dim command As OleDbCommand = New OleDbCommand(queryString, connection)
            connection.Open()
            Dim reader As OleDbDataReader = command.ExecuteReader()

            While reader.Read()
                For m As Integer = 0 To reader.FieldCount - 1
                    ' A field whose text is empty, NULL included, is written as the placeholder
                    ' text, not as nothing; a number is compared by its text too.
                    If reader(m).ToString() = "" Then
                        _sb.Append("字段为空")
                    Else
                        _sb.Append(reader(m).ToString())
                    End If
                    ' Every field, the last one included, is followed by an underscore, so a row
                    ' of 1 and NULL becomes "1_" plus the placeholder text plus "_".
                    _sb.Append("_")
                Next
                ' Each row takes its own line.
                _sb.Append(Environment.NewLine)

            End While
            reader.Close()
        End Using
        Return _sb.ToString()
    End Function
End Class
