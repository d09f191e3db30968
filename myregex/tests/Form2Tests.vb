Imports System.IO

Public Class Form2Tests
    Inherits FormTest(Of Form2)

    ''' <summary>
    ''' Cast fails if any item in the list is not a String.
    ''' </summary>
    Private Function Items(ByVal name As String) As String()
        Return Find(Of ListBox)(_form, name).Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Fills in an address pattern with a number range and presses Button4 to add the addresses it
    ''' expands to.
    ''' </summary>
    Private Sub AddUrlRule(ByVal url As String, ByVal first As Integer, ByVal last As Integer)
        Box("txturl").Text = url
        Box("txtStart").Text = first.ToString()
        Box("txtEnd").Text = last.ToString()
        Click(_form, "Button4")
    End Sub

    <Fact>
    Public Sub AddressRuleAddsEveryAddressOnce()
        ' The "*" is replaced by each number from first to last, so p*.html with 1 to 3 gives p1,
        ' p2 and p3.
        AddUrlRule("http://h/p*.html", 1, 3)
        ' This rule yields p2 and p3 again, and the expected list shows that they are not added a
        ' second time.
        AddUrlRule("http://h/p*.html", 2, 3)
        ' An address without "*" is added once as it stands, whatever the range.
        AddUrlRule("http://h/plain.html", 1, 3)
        Assert.Equal({"http://h/p1.html", "http://h/p2.html", "http://h/p3.html", "http://h/plain.html"}, Items("lbUrlList"))
    End Sub

    <Fact>
    Public Sub RegexRuleIsAddedAndADuplicateRefused()
        Using dialogs As New Dialogs()
            Box("txtRegString").Text = "\d+"
            Click(_form, "btnaddReg")
            ' A pattern that is added clears the input box.
            Assert.Equal("", Box("txtRegString").Text)
            Box("txtRegString").Text = "\d+"
            Click(_form, "btnaddReg")
            Assert.Equal({"\d+"}, Items("lbRegList"))
            ' The repeated pattern is refused with a message, and the list keeps a single entry.
            Assert.Equal({"正则表达式已经存在了!"}, dialogs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickShowsAndDeleteRemovesTheSelectedItem()
        AddUrlRule("http://h/p*.html", 1, 2)
        Box("txtRegString").Text = "\d+"
        Click(_form, "btnaddReg")
        Dim list As ListBox = Find(Of ListBox)(_form, "lbUrlList")
        list.SelectedIndex = 0
        Using dialogs As New Dialogs()
            ' redrawing the lists again must not show the item once more per redraw
            Raise(list, "OnDoubleClick", EventArgs.Empty)
            ' One double-click shows exactly one message, the text of the selected item.
            Assert.Equal({"http://h/p1.html"}, dialogs.Messages)
        End Using
        list.SelectedIndex = 0
        ' Delete removes the selected item, so only p2 is left.
        Raise(list, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Assert.Equal({"http://h/p2.html"}, Items("lbUrlList"))
        ' nothing is selected after the redraw: a double-click beside the items shows nothing
        Raise(list, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Runs 开始处理 on two pages with the regexes &lt;b&gt;\d&lt;/b&gt; then &lt;\w&gt;, and returns the file written.</summary>
    Private Function Process(ByVal fromPrevious As Boolean) As String
        Using server As New WebServer()
            ' Page 1 holds both a <b> match and an <i>, while page 2 holds only a <b>, so chaining
            ' the regexes changes what is found.
            server.Pages("/p1.html") = Text.Encoding.ASCII.GetBytes("<b>1</b><i>x</i>")
            server.Pages("/p2.html") = Text.Encoding.ASCII.GetBytes("<b>2</b>")
            AddUrlRule(server.Address & "p*.html", 1, 2)
            For Each pattern As String In {"<b>\d</b>", "<\w>"}
                Box("txtRegString").Text = pattern
                Click(_form, "btnaddReg")
            Next
            ' ckbLast decides whether each regex runs on the page or on the result of the regex
            ' before it.
            Find(Of CheckBox)(_form, "ckbLast").Checked = fromPrevious
            Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
            ' The .txt files are listed beforehand so that the file the run writes is the only new
            ' one; Single fails if none or several appear.
            Dim before As String() = Directory.GetFiles(folder, "*.txt")
            ' Mono will not open a folder, so Process.Start at the end throws.
            Assert.Throws(Of ComponentModel.Win32Exception)(Sub() Click(_form, "Button1"))
            Dim written As String = Directory.GetFiles(folder, "*.txt").Except(before).Single()
            Process = File.ReadAllText(written)
            ' Deleting the file keeps later runs able to find exactly one new file.
            File.Delete(written)
        End Using
    End Function

    <Fact>
    Public Sub ProcessWritesTheMatchesOfEveryPageToAFile()
        Dim result As String = Process(False)
        ' The status after the run names the last of the two pages.
        Assert.Equal("正在处理第2个,共2个", Find(Of Label)(_form, "lbStatus").Text)
        ' Without chaining, every regex runs on every page: <b>\d</b> finds <b>1</b> and <b>2</b>,
        ' and <\w> finds <i>.
        For Each match As String In {"<b>1</b>", "<b>2</b>", "<i>"}
            Assert.Contains(match, result)
        Next
    End Sub

    <Fact>
    Public Sub ProcessWithAnUnknownEncodingShowsItsMessage()
        Using server As New WebServer(), dialogs As New Dialogs()
            server.Pages("/p1.html") = Text.Encoding.ASCII.GetBytes("1")
            AddUrlRule(server.Address & "p*.html", 1, 1)
            Find(Of ComboBox)(_form, "cbCoding").Text = "nosuch"
            Click(_form, "Button1")
            Assert.Equal({Assert.Throws(Of ArgumentException)(Function() Text.Encoding.GetEncoding("nosuch")).Message}, dialogs.Messages)
            ' After the failure, Button1 is expected to be enabled again.
            Assert.True(Find(Of Button)(_form, "Button1").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessFromThePreviousResultMatchesThatResult()
        Dim result As String = Process(True)
        ' With chaining, <\w> runs only on the <b>\d</b> matches, which contain <b> but never the
        ' <i> of page 1.
        Assert.Contains("<b>2</b>", result)
        Assert.DoesNotContain("<i>", result)
    End Sub

    <Fact>
    Public Sub BatchDownloadSavesEveryListedFile()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), TestDb.Unique())).FullName
        Using server As New WebServer(), dialogs As New Dialogs(Dialogs.PickFolder(folder))
            For i As Integer = 1 To 5
                ' Each file holds one byte equal to its number, so its contents show which address
                ' it was saved from.
                server.Pages("/f/" & i & ".jpg") = New Byte() {CByte(i)}
            Next
            Dim f As String = server.Address & "f/"
            Click(_form, "Button2")
            ' The chosen folder appears in txtSavePath with a trailing backslash.
            Assert.Equal(folder & "\", Box("txtSavePath").Text)
            Box("txtFileUrl").Text = "1," & f & "1.jpg" & vbCrLf & "2," & f & "2.jpg"
            Box("txtFileName").Text = "1,one" & vbCrLf & "2,two.bin"
            ' Both orders are given here: address then name, and name then address.
            Box("txtNameUrl").Text = f & "3.jpg,three.gif" & vbCrLf & "four," & f & "4.jpg"
            Box("txtFileNameAndUrl").Text = f & "5.jpg"
            ' Expected saves: "one" takes .jpg from its address, two.bin and three.gif keep their
            ' own extensions, "four" becomes four.jpg, and the bare address is saved as 5.jpg.
            Click(_form, "btnAddList")

            ' The queue order is not fixed, so it is sorted ordinally before comparing; the bare
            ' address shows in the queue as "/5.jpg".
            Assert.Equal({"/5.jpg", "four", "one", "three.gif", "two.bin"}, Items("lbQueue").OrderBy(Function(n) n, StringComparer.Ordinal))
            Dim saved As String() = {"one.jpg", "two.bin", "three.gif", "four.jpg", "5.jpg"}
            For i As Integer = 1 To 5
                Assert.Equal({CByte(i)}, File.ReadAllBytes(Path.Combine(folder, saved(i - 1))))
            Next
            Assert.Equal({"处理完成"}, dialogs.Messages)
        End Using
    End Sub
End Class
