Public Class htmlView
    ''' <summary>
    ''' The text shown in the box; after the dialog closes it holds what the user edited.
    ''' </summary>
    Public Property html() As String
        Get
            Return txtHtml.Text
        End Get
        Set(ByVal value As String)
            txtHtml.Text = value
        End Set
    End Property
End Class
