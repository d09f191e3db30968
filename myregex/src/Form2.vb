''' <summary>
''' Collects regular expressions and page URLs, runs every expression over each downloaded page, and
''' writes the grouped results to a text file in the application folder. A second path parses file
''' names and URLs from three text boxes and downloads each file into a chosen folder. regArray and
''' urlarray are the shared state: btnaddReg and the URL-rule button fill them and redraw both list
''' boxes through _listHelper, and Button1 reads them. Button2 sets the save path with a trailing
''' backslash, because file names are appended to it directly.
''' </summary>
Public Class Form2
    Private _imagedownloader As belsaFen.ImageDownLoader
    Private _pageLoader As belsaFen.HttpDownLoader
    Private _changPinInfo As Hashtable
    ''' <summary>
    ''' Stays Nothing until the first expression is added or the first run, so both btnaddReg and
    ''' Button1 create it on demand.
    ''' </summary>
    Private regArray As ArrayList
    Private urlarray As New ArrayList
    ' One helper shows both lists, so lbUrlList, the last shown, keeps one set of double-click and
    ' Delete handlers however often the lists are redrawn.
    Private _listHelper As New ShowHelper
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Application.DoEvents runs inside the loop, so a second click could restart the run while
        ' it is in progress; disabling the button prevents that.
        Button1.Enabled = False

        Dim info As New ShowHelper
        Dim html As String
        Dim loader As New belsaFen.HttpDownLoader(cbCoding.Text.Trim)
        Dim htFinal As New Hashtable
        Dim fengefu As String = "$----------------------------------------------$"
        Dim count As Integer = urlarray.Count
        Dim index As Integer = 1
        If regArray Is Nothing Then
            regArray = New ArrayList
        End If
        For Each url As String In urlarray
            Dim loadhtml As String
            Try
                loadhtml = loader.HttpGet(url, "", "")
            Catch ex As Exception
                ' An unknown encoding name or an HTTP status other than 401 and 404 ends the run.
                MessageBox.Show(ex.Message)
                Button1.Enabled = True
                Return
            End Try

            ' The page is reloaded into html for each URL, so a chain of expressions restarts from
            ' the raw page for every URL.
            html = loadhtml

            For Each regstring As String In regArray

                Dim sb As New Text.StringBuilder
                ' With expressions A then B and ckbLast checked, B runs on A's output and both
                ' intermediate results are kept; unchecked, A and B each run on the raw page.
                If ckbLast.Checked Then
                    html = info.JieXie(html, regstring)
                    sb.Append(html)
                    sb.AppendLine(fengefu)
                Else
                    sb.Append(info.JieXie(loadhtml, regstring))
                    sb.AppendLine(fengefu)
                End If

                ' Keyed by expression text, which btnaddReg keeps unique; each URL appends one
                ' result plus a separator, so a key ends up holding one chunk per URL.
                If htFinal.ContainsKey(regstring) Then
                    htFinal(regstring) += sb.ToString
                Else
                    htFinal.Add(regstring, sb.ToString)
                End If


                lbStatus.Text = "正在处理第" & index.ToString & "个,共" & count.ToString & "个"

                Application.DoEvents()
            Next
            index += 1
        Next
        Dim dirname As String = System.AppDomain.CurrentDomain.BaseDirectory
        Dim path As String
        path = System.IO.Path.Combine(dirname, info.GetFileName("txt"))
        ' If a file with the generated name already exists, nothing is written, yet the folder
        ' still opens and completion is reported.
        If System.IO.File.Exists(path) = False Then

            Using sw As IO.StreamWriter = System.IO.File.CreateText(path)
                Dim sb As New Text.StringBuilder
                ' Hashtable enumeration does not follow insertion order, so blocks may not appear
                ' in list order; each block gets one more separator after its per-URL separators.
                For Each o As Object In htFinal.Values
                    sb.AppendLine(o.ToString)
                    sb.AppendLine(fengefu)
                Next
                sw.Write(sb.ToString)
                sw.Flush()
                sw.Close()
            End Using
        End If


        Process.Start(dirname)
        MessageBox.Show("处理完成")
        Button1.Enabled = True


    End Sub
    Private Sub btnAddList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddList.Click
        btnAddList.Enabled = False

        Try
            Dim files As New Hashtable
            Dim urllist() As String
            Dim fileurlstr As String = txtFileUrl.Text.Trim
            Dim filenamestr As String = txtFileName.Text.Trim
            If fileurlstr <> "" And filenamestr <> "" Then
                ' Split receives only the first character of vbCrLf (CR), so every line after the
                ' first keeps a leading LF; the id is therefore trimmed both as the key and at
                ' lookup.
                urllist = fileurlstr.Split(vbCrLf)
                For Each item As String In urllist
                    Dim parts() As String = item.Split(",")
                    Dim downdata As New DownFileData
                    downdata.FileId = parts(0)
                    downdata.FileUrl = parts(1)
                    ' A repeated id makes Add throw, and the outer Catch then stops everything
                    ' before any download starts.
                    files.Add(downdata.FileId.Trim, downdata)
                Next
                Dim namelist() As String = filenamestr.Split(vbCrLf)
                For Each it As String In namelist
                    Dim parts() As String = it.Split(",")
                    Dim id = parts(0)
                    ' An id that has no matching URL line yields Nothing, and the next line
                    ' throws.
                    Dim item As DownFileData = files(id.Trim)
                    item.FileName = parts(1)
                Next
            End If

            If txtNameUrl.Text.Trim <> "" Then
                ' Replacing CRLF with "|" before splitting on one character leaves lines with no
                ' stray LF.
                Dim namelist() As String = txtNameUrl.Text.Trim.Replace(vbCrLf, "|").Split("|")
                For Each item As String In namelist
                    Dim parts() As String = item.Split(",")
                    Dim downdata As New DownFileData
                    ' The field order is decided per line: whichever part starts with "http" is
                    ' taken as the URL.
                    If parts(0).StartsWith("http") Then
                        downdata.FileUrl = parts(0)
                        downdata.FileName = parts(1)
                    Else
                        downdata.FileName = parts(0)
                        downdata.FileUrl = parts(1)
                    End If

                    ' Keyed by URL, so a URL given twice here or in the next box throws.
                    files.Add(downdata.FileUrl, downdata)
                Next
            End If

            If txtFileNameAndUrl.Text.Trim <> "" Then
                Dim urls() As String = txtFileNameAndUrl.Text.Trim.Replace(vbCrLf, "|").Split("|")
                For Each item As String In urls
                    Dim downdata As New DownFileData
                    downdata.FileUrl = item
                    downdata.FileName = item.Substring(item.LastIndexOf("/")).Replace(" ", "")
                    files.Add(downdata.FileUrl, downdata)
                Next
            End If
            '====开始下载====

            Dim imagedownload As belsaFen.ImageDownLoader
            imagedownload = New belsaFen.ImageDownLoader

            For Each it As DownFileData In files.Values

                lbQueue.Items.Add(it.FileName)
                Application.DoEvents()

                Dim savefile As String = ""

                If it.FileName.Contains(".") Then
                    savefile = txtSavePath.Text.Trim & it.FileName
                Else
                    savefile = txtSavePath.Text.Trim & it.FileName & "." & GetFileExt(it.FileUrl)
                End If

                imagedownload.DownLoadImage(it.FileUrl, savefile)

                Application.DoEvents()
            Next


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        MessageBox.Show("处理完成")
        btnAddList.Enabled = True

    End Sub
    Private Function GetFileExt(ByVal filename As String) As String
        ' Only the part after the last "/" counts, so dots in the host are never taken; with no
        ' dot there, -1 + 1 = 0 returns that whole part.
        filename = filename.Substring(filename.LastIndexOf("/") + 1)
        Return filename.Substring(filename.LastIndexOf(".") + 1)
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fb As New FolderBrowserDialog
        fb.RootFolder = Environment.SpecialFolder.MyComputer
        If fb.ShowDialog = DialogResult.OK Then
            txtSavePath.Text = fb.SelectedPath
            ' btnAddList joins this path and the file name with no separator, so the path must end
            ' with a backslash.
            If Not txtSavePath.Text.EndsWith("\") Then
                txtSavePath.Text &= "\"
            End If
        End If
    End Sub

    Private Sub btnaddReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnaddReg.Click
        btnaddReg.Enabled = False

        Dim regstr As String = txtRegString.Text.Trim
        If regArray Is Nothing Then
            regArray = New ArrayList
        End If
        ' The comparison uses the exact trimmed text, so an empty box adds an empty expression
        ' once.
        If regArray.Contains(regstr) Then
            MessageBox.Show("正则表达式已经存在了!")
        Else
            regArray.Add(regstr)

            ReFreshListBox()
        End If
        txtRegString.Text = ""
        btnaddReg.Enabled = True
    End Sub
    Private Sub ReFreshListBox()
        _listHelper.ListBoxShowArray(lbRegList, regArray)
        _listHelper.ListBoxShowArray(lbUrlList, urlarray)
    End Sub

    Private Sub btnAddUrlRule(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Button4.Enabled = False
        Dim start As Integer = 0
        Dim last As Integer = 0
        ' A blank start or end counts as 0.
        If txtStart.Text.Trim <> "" Then
            start = CInt(txtStart.Text.Trim)
        End If
        If txtEnd.Text.Trim <> "" Then
            last = CInt(txtEnd.Text.Trim)
        End If

        Dim info As New ShowHelper
        info.GetUrlList(txturl.Text.Trim, "*", start, last, urlarray)

        _listHelper.ListBoxShowArray(lbUrlList, urlarray)

        ReFreshListBox()
        Button4.Enabled = True
    End Sub

    Private Sub lbUrlList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lbUrlList.KeyDown
    End Sub
End Class
