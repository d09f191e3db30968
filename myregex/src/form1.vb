' Downloads a page's text into txtWeb, runs the pattern typed in txtreg over it, and writes each
' distinct match once to txtRes. HttpGet does the download using the encoding named in cbCoding.
' txtWeb is the shared buffer: it is filled by a download or by BrowserForm's webSource, can be
' edited through the htmlView dialog, and is what the regex button reads. Other buttons show the
' results in htmlView or open a Form2 window.
Imports System.Text.RegularExpressions

Public Class Form1

    Private Sub btndownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btndownload.Click
        ' The download is synchronous, so the button is disabled to block repeat clicks and
        ' re-enabled after the Try whether the download succeeded or failed.
        btndownload.Enabled = False
        Try
            txtWeb.Text = HttpGet(txturl.Text.Trim())
            MessageBox.Show("下载完毕")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        btndownload.Enabled = True
    End Sub

    Private Sub txturl_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles txturl.MouseClick
        txturl.SelectAll()
    End Sub
    Private Function HttpGet(ByVal uri As String, Optional ByVal username As String = "", Optional ByVal password As String = "") As String
        Dim ret As String = Nothing
        Using client As New System.Net.WebClient()

            ' Credentials are attached only when both values are non-empty; the caller here passes
            ' just the URI.
            If (Not String.IsNullOrEmpty(username)) AndAlso (Not String.IsNullOrEmpty(password)) Then
                client.Credentials = New System.Net.NetworkCredential(username, password)
            End If

            Try
                ' The encoding name is taken from the combo box text as typed; GetEncoding throws
                ' for an unknown name before the page is opened, and the button's handler shows
                ' that message.
                Dim coding As System.Text.Encoding = System.Text.Encoding.GetEncoding(cbCoding.Text.Trim)
                Using downStream As New System.IO.StreamReader(client.OpenRead(uri), coding)

                    Return downStream.ReadToEnd()
                End Using
            Catch webex As Net.WebException
                ' A WebException without an HTTP response returns Nothing, which the caller
                ' assigns to txtWeb as empty text.
                If TypeOf webex.Response Is System.Net.HttpWebResponse Then
                    Dim code As System.Net.HttpStatusCode = DirectCast(webex.Response, Net.HttpWebResponse).StatusCode
                    ' Unauthorized and NotFound yield an empty string, so the caller still shows
                    ' its completion message; any other status goes to the caller's message box.
                    Select Case code
                        Case System.Net.HttpStatusCode.Unauthorized
                            ret = ""
                        Case System.Net.HttpStatusCode.NotFound
                            ret = ""
                        Case Else
                            Throw webex
                    End Select
                End If
                Return ret
            End Try
        End Using
    End Function

    Private Sub txtWeb_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtWeb.TextChanged

    End Sub

    Private Sub btnView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnView.Click
        Dim hv As New htmlView()
        hv.html = txtWeb.Text
        ' Edited HTML is copied back only on OK; cancelling leaves txtWeb unchanged.
        If hv.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtWeb.Text = hv.html
        End If
        hv.Dispose()
    End Sub

    Private Sub button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles button2.Click

        Try
            ' An invalid pattern throws here and is reported by the Catch below.
            Dim r As New Regex(txtreg.Text)
            Dim mc As MatchCollection = r.Matches(txtWeb.Text)
            Dim distinctValues As New ArrayList
            ' The count includes duplicates, e.g. matches "a","b","a" report 3 while txtRes gets
            ' two lines, a then b, in first-seen order.
            MessageBox.Show("共捕获条数为:" & mc.Count)
            For Each m As Match In mc
                Dim value As String = m.Value
                ' Contains scans the list linearly with case-sensitive string equality.
                If Not distinctValues.Contains(value) Then
                    distinctValues.Add(value)
                End If
            Next
            Dim string_bd As New System.Text.StringBuilder
            For Each item As String In distinctValues
                string_bd.AppendLine(item)
            Next

            txtRes.Text = string_bd.ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub txtWeb_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWeb.KeyUp
        ' Modifiers must equal Control exactly, so Ctrl+Shift+A does not select all.
        If e.Modifiers = Windows.Forms.Keys.Control And e.KeyCode = Windows.Forms.Keys.A Then
            Dim tb As TextBox = sender
            tb.SelectAll()
        End If
    End Sub

    Private Sub btnResShow(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim hv As New htmlView()
        hv.html = txtRes.Text
        ' The dialog result is ignored, so txtRes is never updated from it.
        hv.ShowDialog()
        hv.Dispose()
    End Sub


    Private Sub btnForm2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnForm2.Click
        Dim f2 As New Form2()
        ' Form2 opens modeless and is not disposed here.
        f2.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Dim browser As New BrowserForm
        ' The browser's page source replaces txtWeb only on OK.
        If browser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtWeb.Text = browser.webSource
        End If
        browser.Dispose()
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
End Class
