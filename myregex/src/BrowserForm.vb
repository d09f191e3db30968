Public Class BrowserForm
    ''' <summary>
    ''' The source of the page that the browser shows.
    ''' </summary>
    Public ReadOnly Property webSource() As String
        Get
            Return WebBrowser1.DocumentText
        End Get
    End Property

    Private Sub btnGo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGo.Click
        WebBrowser1.Navigate(txtAddress.Text.Trim())
    End Sub
End Class
