<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbRegList = New System.Windows.Forms.ListBox()
        Me.lbUrlList = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbCoding = New System.Windows.Forms.ComboBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnaddReg = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEnd = New System.Windows.Forms.TextBox()
        Me.txtStart = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtRegString = New System.Windows.Forms.TextBox()
        Me.txturl = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtFileNameAndUrl = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.txtSavePath = New System.Windows.Forms.TextBox()
        Me.btnAddList = New System.Windows.Forms.Button()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.txtNameUrl = New System.Windows.Forms.TextBox()
        Me.txtFileUrl = New System.Windows.Forms.TextBox()
        Me.lbQueue = New System.Windows.Forms.ListBox()
        Me.ckbLast = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(834, 352)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lbRegList)
        Me.TabPage1.Controls.Add(Me.lbUrlList)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.cbCoding)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.btnaddReg)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtEnd)
        Me.TabPage1.Controls.Add(Me.txtStart)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.label1)
        Me.TabPage1.Controls.Add(Me.txtRegString)
        Me.TabPage1.Controls.Add(Me.txturl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(826, 326)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "配置"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lbRegList
        '
        Me.lbRegList.FormattingEnabled = True
        Me.lbRegList.ItemHeight = 12
        Me.lbRegList.Location = New System.Drawing.Point(12, 235)
        Me.lbRegList.Name = "lbRegList"
        Me.lbRegList.Size = New System.Drawing.Size(374, 88)
        Me.lbRegList.TabIndex = 22
        '
        'lbUrlList
        '
        Me.lbUrlList.FormattingEnabled = True
        Me.lbUrlList.ItemHeight = 12
        Me.lbUrlList.Location = New System.Drawing.Point(12, 83)
        Me.lbUrlList.Name = "lbUrlList"
        Me.lbUrlList.Size = New System.Drawing.Size(808, 124)
        Me.lbUrlList.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(437, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "页面编码"
        '
        'cbCoding
        '
        Me.cbCoding.FormattingEnabled = True
        Me.cbCoding.Items.AddRange(New Object() {"Gb2312", "UTF-8"})
        Me.cbCoding.Location = New System.Drawing.Point(537, 38)
        Me.cbCoding.Name = "cbCoding"
        Me.cbCoding.Size = New System.Drawing.Size(121, 20)
        Me.cbCoding.TabIndex = 19
        Me.cbCoding.Text = "Gb2312"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(696, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 62)
        Me.Button4.TabIndex = 18
        Me.Button4.Text = "添加地址规则"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnaddReg
        '
        Me.btnaddReg.Location = New System.Drawing.Point(597, 260)
        Me.btnaddReg.Name = "btnaddReg"
        Me.btnaddReg.Size = New System.Drawing.Size(200, 58)
        Me.btnaddReg.TabIndex = 18
        Me.btnaddReg.Text = "添加正则规则"
        Me.btnaddReg.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(435, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "通配符为*"
        '
        'txtEnd
        '
        Me.txtEnd.Location = New System.Drawing.Point(597, 11)
        Me.txtEnd.Name = "txtEnd"
        Me.txtEnd.Size = New System.Drawing.Size(51, 21)
        Me.txtEnd.TabIndex = 16
        Me.txtEnd.Text = "0"
        '
        'txtStart
        '
        Me.txtStart.Location = New System.Drawing.Point(500, 11)
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Size = New System.Drawing.Size(60, 21)
        Me.txtStart.TabIndex = 15
        Me.txtStart.Text = "0"
        '
        'Label9
        '
        Me.Label9.AllowDrop = True
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label9.Location = New System.Drawing.Point(10, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "网址列表"
        '
        'Label4
        '
        Me.Label4.AllowDrop = True
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label4.Location = New System.Drawing.Point(6, 219)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "正则表达式列表"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(390, 217)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "文件地址正则"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(10, 15)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(23, 12)
        Me.label1.TabIndex = 14
        Me.label1.Text = "url"
        '
        'txtRegString
        '
        Me.txtRegString.Location = New System.Drawing.Point(392, 234)
        Me.txtRegString.Multiline = True
        Me.txtRegString.Name = "txtRegString"
        Me.txtRegString.Size = New System.Drawing.Size(199, 87)
        Me.txtRegString.TabIndex = 13
        '
        'txturl
        '
        Me.txturl.Location = New System.Drawing.Point(55, 12)
        Me.txturl.Name = "txturl"
        Me.txturl.Size = New System.Drawing.Size(376, 21)
        Me.txturl.TabIndex = 13
        Me.txturl.Text = "http://www.baidu.com"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtFileNameAndUrl)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.txtSavePath)
        Me.TabPage2.Controls.Add(Me.btnAddList)
        Me.TabPage2.Controls.Add(Me.txtFileName)
        Me.TabPage2.Controls.Add(Me.txtNameUrl)
        Me.TabPage2.Controls.Add(Me.txtFileUrl)
        Me.TabPage2.Controls.Add(Me.lbQueue)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(826, 324)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "文件位置及路径设置"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtFileNameAndUrl
        '
        Me.txtFileNameAndUrl.Location = New System.Drawing.Point(491, 214)
        Me.txtFileNameAndUrl.Multiline = True
        Me.txtFileNameAndUrl.Name = "txtFileNameAndUrl"
        Me.txtFileNameAndUrl.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFileNameAndUrl.Size = New System.Drawing.Size(240, 65)
        Me.txtFileNameAndUrl.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(223, 196)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "编号及文件名"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(489, 196)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 12)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "文件名及地址"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(489, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "文件名及编号"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(221, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 12)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "编号及文件地址"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(489, 295)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "下载保存位置"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(737, 292)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 21)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = ".."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'txtSavePath
        '
        Me.txtSavePath.Location = New System.Drawing.Point(572, 292)
        Me.txtSavePath.Name = "txtSavePath"
        Me.txtSavePath.Size = New System.Drawing.Size(159, 21)
        Me.txtSavePath.TabIndex = 3
        Me.txtSavePath.Text = "E:\downpic\"
        '
        'btnAddList
        '
        Me.btnAddList.Location = New System.Drawing.Point(737, 214)
        Me.btnAddList.Name = "btnAddList"
        Me.btnAddList.Size = New System.Drawing.Size(75, 72)
        Me.btnAddList.TabIndex = 2
        Me.btnAddList.Text = "添加到列表并下载"
        Me.btnAddList.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(221, 214)
        Me.txtFileName.Multiline = True
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFileName.Size = New System.Drawing.Size(252, 93)
        Me.txtFileName.TabIndex = 1
        '
        'txtNameUrl
        '
        Me.txtNameUrl.Location = New System.Drawing.Point(491, 33)
        Me.txtNameUrl.Multiline = True
        Me.txtNameUrl.Name = "txtNameUrl"
        Me.txtNameUrl.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtNameUrl.Size = New System.Drawing.Size(240, 130)
        Me.txtNameUrl.TabIndex = 1
        '
        'txtFileUrl
        '
        Me.txtFileUrl.Location = New System.Drawing.Point(221, 33)
        Me.txtFileUrl.Multiline = True
        Me.txtFileUrl.Name = "txtFileUrl"
        Me.txtFileUrl.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFileUrl.Size = New System.Drawing.Size(252, 130)
        Me.txtFileUrl.TabIndex = 1
        '
        'lbQueue
        '
        Me.lbQueue.FormattingEnabled = True
        Me.lbQueue.ItemHeight = 12
        Me.lbQueue.Location = New System.Drawing.Point(3, 3)
        Me.lbQueue.Name = "lbQueue"
        Me.lbQueue.ScrollAlwaysVisible = True
        Me.lbQueue.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lbQueue.Size = New System.Drawing.Size(194, 304)
        Me.lbQueue.TabIndex = 0
        '
        'ckbLast
        '
        Me.ckbLast.AutoSize = True
        Me.ckbLast.Location = New System.Drawing.Point(24, 382)
        Me.ckbLast.Name = "ckbLast"
        Me.ckbLast.Size = New System.Drawing.Size(132, 16)
        Me.ckbLast.TabIndex = 23
        Me.ckbLast.Text = "从前一个结果中匹配"
        Me.ckbLast.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(174, 370)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(527, 42)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "开始处理"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(16, 418)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(830, 196)
        Me.ListBox1.TabIndex = 2
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = True
        Me.lbStatus.Location = New System.Drawing.Point(12, 620)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(47, 12)
        Me.lbStatus.TabIndex = 24
        Me.lbStatus.Text = "Label12"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 641)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.ckbLast)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form2"
        Me.Text = "Form2"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents txturl As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEnd As System.Windows.Forms.TextBox
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents txtRegString As System.Windows.Forms.TextBox
    Friend WithEvents lbQueue As System.Windows.Forms.ListBox
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtFileUrl As System.Windows.Forms.TextBox
    Friend WithEvents btnAddList As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txtSavePath As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNameUrl As System.Windows.Forms.TextBox
    Friend WithEvents btnaddReg As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbCoding As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbUrlList As System.Windows.Forms.ListBox
    Friend WithEvents lbRegList As System.Windows.Forms.ListBox
    Friend WithEvents ckbLast As System.Windows.Forms.CheckBox
    Friend WithEvents txtFileNameAndUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lbStatus As System.Windows.Forms.Label
End Class
