Imports System.Text.RegularExpressions

Public Class Form1Tests
    Inherits FormTest(Of Form1)

    <Fact>
    Public Sub DownloadPutsEachPageIntoTxtWeb()
        Using server As New WebServer(), dialogs As New Dialogs()
            ' The page is stored as gb2312 bytes, so its title comes back intact only when the
            ' form decodes with the encoding chosen in cbCoding.
            server.Pages("/a.html") = Text.Encoding.GetEncoding("gb2312").GetBytes("<title>网页a</title>")
            ' an unknown encoding shows its message, twice, and leaves no response open
            Dim coding As ComboBox = Find(Of ComboBox)(_form, "cbCoding")
            ' "nosuch" is no known encoding name, so the download is expected to show the very
            ' message that Encoding.GetEncoding throws for it.
            coding.Text = "nosuch"
            Box("txturl").Text = server.Address & "a.html"
            Click(_form, "btndownload")
            ' A second click after the failure checks that the failed attempt does not block the
            ' next one; it shows the same message again.
            Click(_form, "btndownload")
            ' GetEncoding matches names without regard to case, so "Gb2312" selects the gb2312
            ' encoding.
            coding.Text = "Gb2312"
            ' three pages from one server: each response must be closed, or the third one waits
            For Each name As String In {"a", "b", "c"}
                server.Pages("/" & name & ".html") = Text.Encoding.GetEncoding("gb2312").GetBytes("<title>网页" & name & "</title>")
                Box("txturl").Text = server.Address & name & ".html"
                Click(_form, "btndownload")
                ' Each pass asserts that txtWeb holds exactly the decoded page, so text left over
                ' from the previous page would fail here.
                Assert.Equal("<title>网页" & name & "</title>", Box("txtWeb").Text)
            Next
            Dim unknown As String = Assert.Throws(Of ArgumentException)(Function() Text.Encoding.GetEncoding("nosuch")).Message
            ' The expected messages, in click order, are the two encoding errors and then one
            ' "下载完毕" for each of the three successful downloads.
            Assert.Equal({unknown, unknown, "下载完毕", "下载完毕", "下载完毕"}, dialogs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadOfAMissingPageEmptiesTxtWeb()
        Using server As New WebServer(), dialogs As New Dialogs()
            ' The old text is set first so that the assertion below shows the failed download
            ' replaced it rather than leaving it.
            Box("txtWeb").Text = "old"
            Find(Of ComboBox)(_form, "cbCoding").Text = "UTF-8"
            Box("txturl").Text = server.Address & "missing.html"
            Click(_form, "btndownload")
            ' A missing page is expected to leave txtWeb empty, not to keep the earlier text.
            Assert.Equal("", Box("txtWeb").Text)
        End Using
    End Sub

    <Fact>
    Public Sub MatchWritesEachDistinctMatchOnceInFirstSeenOrder()
        ' There are four matches of [a-z]\d here, and b2 occurs twice.
        Box("txtWeb").Text = "b2 a1 b2 c3"
        Box("txtreg").Text = "[a-z]\d"
        Using dialogs As New Dialogs()
            Click(_form, "button2")
            ' The count in the message covers every match, duplicates included, so it is 4 and not
            ' 3.
            Assert.Equal({"共捕获条数为:4"}, dialogs.Messages)
        End Using
        ' Only the three distinct matches are listed, in the order first seen, each followed by a
        ' line break, so Lines ends with an empty string.
        Assert.Equal({"b2", "a1", "c3", ""}, Box("txtRes").Lines)
    End Sub

    <Fact>
    Public Sub AnInvalidPatternShowsItsMessage()
        ' "(a" leaves a group unclosed, so constructing the Regex throws ArgumentException, and
        ' that exception's message is the one expected in the dialog.
        Box("txtreg").Text = "(a"
        Using dialogs As New Dialogs()
            Click(_form, "button2")
            Assert.Equal({Assert.Throws(Of ArgumentException)(Function() New Regex("(a")).Message}, dialogs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ViewShowsThePageSourceAndTakesBackTheEdit()
        Box("txtWeb").Text = "<p>old</p>"
        Dim shown As String = Nothing
        ' The callback works on the htmlView while it is open: it records the text it was given,
        ' replaces it and presses OK.
        Using New Dialogs(Sub(view)
                              shown = Find(Of TextBox)(view, "txtHtml").Text
                              Find(Of TextBox)(view, "txtHtml").Text = "<p>new</p>"
                              Click(view, "btnOK")
                          End Sub)
            Click(_form, "btnView")
        End Using
        Assert.Equal("<p>old</p>", shown)
        ' After OK, the edited text goes back into txtWeb.
        Assert.Equal("<p>new</p>", Box("txtWeb").Text)
    End Sub

    <Fact>
    Public Sub ResultViewShowsTheMatches()
        Box("txtRes").Text = "a1"
        Dim shown As String = Nothing
        Using New Dialogs(Sub(view)
                              ' Button1 is expected to hand txtRes to the view; closing without OK
                              ' only reads it.
                              shown = CType(view, htmlView).html
                              view.Close()
                          End Sub)
            Click(_form, "Button1")
        End Using
        Assert.Equal("a1", shown)
    End Sub

    <Fact>
    Public Sub BrowserHandsBackWhatItShows()
        ' Mono has no browser engine here, so the page stays blank and its source empty.
        Box("txtWeb").Text = "old"
        Dim source As String = Nothing
        Using server As New WebServer(), dialog As New Dialogs(Sub(browser)
                                                                   Find(Of TextBox)(browser, "txtAddress").Text = server.Address
                                                                   Click(browser, "btnGo")
                                                                   ' The source is read right after navigating, and the
                                                                   ' final assertion only requires that txtWeb equals
                                                                   ' whatever the browser reported.
                                                                   source = CType(browser, BrowserForm).webSource
                                                                   Click(browser, "btnOK")
                                                               End Sub)
            Click(_form, "Button3")
        End Using
        Assert.Equal(source, Box("txtWeb").Text)
    End Sub

    <Fact>
    Public Sub ShowForm2OpensForm2()
        Click(_form, "btnForm2")
        ' Single fails unless exactly one Form2 is open; disposing it keeps later tests from
        ' seeing it.
        Application.OpenForms.OfType(Of Form2)().Single().Dispose()
    End Sub

    <Fact>
    Public Sub ClickingTheAddressOrCtrlAInThePageSelectsAll()
        ' A left click on txturl is expected to select its whole text.
        Raise(Box("txturl"), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal(Box("txturl").Text.Length, Box("txturl").SelectionLength)

        Dim web As TextBox = Box("txtWeb")
        web.Text = "<p>page</p>"
        web.SelectionLength = 0
        ' Ctrl+Shift+A must select nothing, so only the exact Ctrl+A combination selects all of
        ' txtWeb.
        Raise(web, "OnKeyUp", New KeyEventArgs(Keys.Control Or Keys.Shift Or Keys.A))
        Assert.Equal(0, web.SelectionLength)
        Raise(web, "OnKeyUp", New KeyEventArgs(Keys.Control Or Keys.A))
        Assert.Equal(web.Text.Length, web.SelectionLength)
    End Sub
End Class
