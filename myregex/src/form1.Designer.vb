<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.button2 = New System.Windows.Forms.Button
        Me.label3 = New System.Windows.Forms.Label
        Me.label4 = New System.Windows.Forms.Label
        Me.label2 = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.txturl = New System.Windows.Forms.TextBox
        Me.txtRes = New System.Windows.Forms.TextBox
        Me.txtreg = New System.Windows.Forms.TextBox
        Me.txtWeb = New System.Windows.Forms.TextBox
        Me.btndownload = New System.Windows.Forms.Button
        Me.btnView = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnForm2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.cbCoding = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'button2
        '
        Me.button2.Location = New System.Drawing.Point(839, 168)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(140, 38)
        Me.button2.TabIndex = 14
        Me.button2.Text = "开始匹配"
        Me.button2.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(35, 312)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(53, 12)
        Me.label3.TabIndex = 11
        Me.label3.Text = "匹配结果"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(11, 234)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(89, 12)
        Me.label4.TabIndex = 10
        Me.label4.Text = "正则表达式内容"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(35, 85)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(65, 12)
        Me.label2.TabIndex = 13
        Me.label2.Text = "下载的内容"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(30, 25)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(77, 12)
        Me.label1.TabIndex = 12
        Me.label1.Text = "要下载的网址"
        '
        'txturl
        '
        Me.txturl.Location = New System.Drawing.Point(117, 25)
        Me.txturl.Name = "txturl"
        Me.txturl.Size = New System.Drawing.Size(436, 21)
        Me.txturl.TabIndex = 9
        Me.txturl.Text = "http://www.baidu.com"
        '
        'txtRes
        '
        Me.txtRes.AllowDrop = True
        Me.txtRes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRes.Location = New System.Drawing.Point(117, 312)
        Me.txtRes.Multiline = True
        Me.txtRes.Name = "txtRes"
        Me.txtRes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRes.Size = New System.Drawing.Size(693, 222)
        Me.txtRes.TabIndex = 6
        '
        'txtreg
        '
        Me.txtreg.Location = New System.Drawing.Point(117, 231)
        Me.txtreg.Multiline = True
        Me.txtreg.Name = "txtreg"
        Me.txtreg.Size = New System.Drawing.Size(693, 51)
        Me.txtreg.TabIndex = 7
        '
        'txtWeb
        '
        Me.txtWeb.Location = New System.Drawing.Point(117, 82)
        Me.txtWeb.Multiline = True
        Me.txtWeb.Name = "txtWeb"
        Me.txtWeb.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtWeb.Size = New System.Drawing.Size(693, 121)
        Me.txtWeb.TabIndex = 8
        '
        'btndownload
        '
        Me.btndownload.Location = New System.Drawing.Point(712, 17)
        Me.btndownload.Name = "btndownload"
        Me.btndownload.Size = New System.Drawing.Size(98, 34)
        Me.btndownload.TabIndex = 5
        Me.btndownload.Text = "下载一下"
        Me.btndownload.UseVisualStyleBackColor = True
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(839, 85)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(134, 48)
        Me.btnView.TabIndex = 15
        Me.btnView.Text = "放大查看网页源文件"
        Me.btnView.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(839, 312)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 38)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "放大看匹配结果"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnForm2
        '
        Me.btnForm2.Location = New System.Drawing.Point(839, 381)
        Me.btnForm2.Name = "btnForm2"
        Me.btnForm2.Size = New System.Drawing.Size(140, 44)
        Me.btnForm2.TabIndex = 16
        Me.btnForm2.Text = "显示form2"
        Me.btnForm2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(816, 17)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(157, 34)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "下载不下来用浏览器看一下"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cbCoding
        '
        Me.cbCoding.FormattingEnabled = True
        Me.cbCoding.Items.AddRange(New Object() {"Gb2312", "UTF-8"})
        Me.cbCoding.Location = New System.Drawing.Point(585, 25)
        Me.cbCoding.Name = "cbCoding"
        Me.cbCoding.Size = New System.Drawing.Size(121, 20)
        Me.cbCoding.TabIndex = 18
        Me.cbCoding.Text = "Gb2312"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(985, 609)
        Me.Controls.Add(Me.cbCoding)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnForm2)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.txturl)
        Me.Controls.Add(Me.txtRes)
        Me.Controls.Add(Me.txtreg)
        Me.Controls.Add(Me.txtWeb)
        Me.Controls.Add(Me.btndownload)
        Me.Name = "Form1"
        Me.Text = "网页下载器"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents button2 As System.Windows.Forms.Button
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents txturl As System.Windows.Forms.TextBox
    Private WithEvents txtRes As System.Windows.Forms.TextBox
    Private WithEvents txtreg As System.Windows.Forms.TextBox
    Private WithEvents txtWeb As System.Windows.Forms.TextBox
    Private WithEvents btndownload As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Private WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnForm2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cbCoding As System.Windows.Forms.ComboBox

End Class
