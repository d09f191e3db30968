' Helpers for a WinForms front end that show ArrayList contents in list and text boxes, run a
' regular expression over text, build numbered URL lists from a placeholder pattern, and list a
' folder's files. The ArrayList shown in a ListBox is kept in its Tag. The key and double-click
' handlers read that Tag back through the one ListBox field, so the Delete key edits the array and
' then redraws the list from it. For that reason, ListBoxShowArray must be called before either
' handler can fire.
Imports System.IO

Public Class ShowHelper
    ''' <summary>
    ''' Only the ListBox given to the latest ListBoxShowArray call is wired to the double-click and
    ''' key handlers, because each assignment replaces the one before.
    ''' </summary>
    Private WithEvents _lbi As ListBox '对listbox的一个左键双击事件
    Sub ListBoxShowArray(ByVal _lb As ListBox, ByVal _array As ArrayList)
        _lbi = _lb
        ' The Tag keeps the array so the one-argument overload and the Delete key can rebuild the
        ' list from it later.
        _lbi.Tag = _array
        _lbi.Items.Clear()
        If _array Is Nothing Then
            _lbi.Items.Add("数组未初始化!")
        Else
            Dim str As Object
            For Each str In _array
                _lbi.Items.Add(str.ToString())
            Next
        End If

    End Sub
    ''' <summary>
    ''' Redraws from the array stored in Tag by the first overload, so it needs that call to have
    ''' run on the same ListBox.
    ''' </summary>
    Sub ListBoxShowArray(ByVal _lb As ListBox)
        _lbi = _lb
        _lbi.Items.Clear()
        Dim _array As ArrayList = CType(_lb.Tag, ArrayList)
        Dim str As Object
        For Each str In _array
            _lbi.Items.Add(str.ToString())
        Next
    End Sub
    Sub ShowSelectedItem() Handles _lbi.DoubleClick
        ' A double-click beside the items, with nothing selected, shows nothing.
        If _lbi.SelectedItem IsNot Nothing Then
            MessageBox.Show(_lbi.SelectedItem.ToString())
        End If
    End Sub
    ''' <summary>
    ''' Any key redraws the list, but only Delete changes the stored array first.
    ''' </summary>
    Sub KeyDowns(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _lbi.KeyDown
        Dim _lb As ListBox = CType(sender, ListBox)
        If _lb Is Nothing Then
            MessageBox.Show("事件的发出者不是listbox!")
            Return
        Else
            If _lb.SelectedItem <> "" Then
                If e.KeyCode = Keys.Delete Then
                    Dim list_remove As ArrayList = CType(_lb.Tag, ArrayList)
                    ' ArrayList.Remove drops only the first element equal to the selected text, so
                    ' with duplicates one copy stays in the list.
                    list_remove.Remove(_lb.SelectedItem.ToString)
                End If
            End If
            Me.ListBoxShowArray(_lb)
        End If
    End Sub
    Sub TextBoxShowArray(ByVal _tb As TextBox, ByVal _array As ArrayList)
        _tb.Text = ""
        If _array Is Nothing Then
            _tb.Text = "数组未初始化"
        Else
            Dim str As Object
            Dim outstr As String = ""

            For Each str In _array
                ' Each element is followed by a line break, so a non-empty result always ends with
                ' one.
                outstr += str.ToString() + Environment.NewLine
            Next
            _tb.Text = outstr
        End If

    End Sub

    Function RegMatString(ByVal webString As String, ByVal _reg As String) As String

        Dim _regex As New System.Text.RegularExpressions.Regex(_reg)
        Dim _matches As System.Text.RegularExpressions.MatchCollection = _regex.Matches(webString)
        Dim _result As String = ""
        Dim _match As System.Text.RegularExpressions.Match
        For Each _match In _matches
            ' Each match is followed by CRLF, and no matches give an empty string; an invalid
            ' pattern throws to the caller.
            _result += _match.Value + vbCrLf
        Next
        Return _result
    End Function
    Function GetFileName(ByVal ext As String) As String
        Dim _filename As String = ""
        ' The name is 18 digits, from year through ten-thousandths of a second, plus "." and ext;
        ' two calls within the same tick give the same name.
        _filename = Now().ToString("yyyyMMddHHmmssffff")
        _filename += "." + ext
        Return _filename
    End Function

    Function JieXie(ByVal webString As String, ByVal _regStr As String) As String
        Dim _result As String = ""

        Try
            Dim _regclass As New System.Text.RegularExpressions.Regex(_regStr)
            Dim _mc As System.Text.RegularExpressions.MatchCollection = _regclass.Matches(webString)
            Dim _match As System.Text.RegularExpressions.Match
            For Each _match In _mc
                _result += _match.Value + vbCrLf
            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return _result
    End Function
    ''' <summary>
    ''' 返回所有的可能的地址，比如说http:/*/.com  返回填上百分号 所有数字的网址
    ''' </summary>
    ''' <param name="patterns">原始网址，带百分号</param>
    ''' <param name="placeholder">百分号，相当于占位符 TextBox.Text = http://%/.com </param>
    ''' <param name="_start">起始数</param>
    ''' <param name="_end">终止数</param>
    ''' <param name="t_urlarray">存放数组，TextBox.Tag = ArrayList 处理多个网址</param>
    ''' <returns>是否存在</returns>
    Function GetUrlList(ByVal patterns As String, ByVal placeholder As String, ByVal _start As Short, ByVal _end As Short, ByRef t_urlarray As ArrayList) As Boolean
        If t_urlarray Is Nothing Then
            ' Because the parameter is ByRef, a list created here also reaches the caller.
            t_urlarray = New ArrayList
        End If


        Dim templateUrl As String = ""
        ' Without a placeholder, the pattern itself is added once and the function returns False;
        ' with one it returns True.
        If patterns.IndexOf(placeholder) = -1 Then
            t_urlarray.Add(patterns)
            Return False
        Else
            ' Each occurrence of the placeholder is replaced. For example, "p%.htm" with 1 to 3
            ' adds p1.htm, p2.htm and p3.htm, skipping any already present; if _start is greater
            ' than _end, nothing is added and True is still returned.
            For i As Int16 = _start To _end
                templateUrl = patterns.Replace(placeholder, i.ToString())
                If Not t_urlarray.Contains(templateUrl) Then
                    t_urlarray.Add(templateUrl)
                End If

            Next
            Return True
        End If
    End Function
    Sub ShowFolderFile(ByVal path As String, ByVal _listbox As ListBox)
        _listbox.Items.Clear()
        '多选
        _listbox.SelectionMode = SelectionMode.MultiExtended
        _listbox.ScrollAlwaysVisible = True

        ' Only files directly in the folder are listed, as full paths, and a missing folder
        ' throws.
        Dim allfile As String() = Directory.GetFiles(path)
        Dim _file As String
        For Each _file In allfile
            _listbox.Items.Add(_file)
        Next
    End Sub
End Class
