Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the forms' controls by name and uses them as a user would.
''' </summary>
Friend Module Ui
    Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks a button, first showing the tab page that holds it.</summary>
    Sub Click(ByVal parent As Control, ByVal name As String)
        Dim button As Button = Find(Of Button)(parent, name)
        Dim page As TabPage = TryCast(button.Parent, TabPage)
        If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = page
        button.PerformClick()
    End Sub

    ''' <summary>Raises a control's event through its On... method, e.g. OnDoubleClick.</summary>
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub
End Module

''' <summary>
''' A test of one of the program's forms: the form is shown as a user sees it and closed after.
''' </summary>
Public MustInherit Class FormTest(Of T As {Form, New})
    Implements IDisposable

    Protected ReadOnly _form As New T

    Protected Sub New()
        _form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _form.Dispose()
    End Sub

    Protected Function Box(ByVal name As String) As TextBox
        Return Find(Of TextBox)(_form, name)
    End Function
End Class
