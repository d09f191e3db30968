<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class readoledb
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtConString = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtQueryString = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(145, 428)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(223, 72)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "开始读取"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtConString
        '
        Me.txtConString.Location = New System.Drawing.Point(76, 65)
        Me.txtConString.Multiline = True
        Me.txtConString.Name = "txtConString"
        Me.txtConString.Size = New System.Drawing.Size(338, 60)
        Me.txtConString.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(76, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "连接字符串"
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(78, 269)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(336, 113)
        Me.txtResult.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "读取结果"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(76, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "数据库命令字符串"
        '
        'txtQueryString
        '
        Me.txtQueryString.Location = New System.Drawing.Point(76, 177)
        Me.txtQueryString.Multiline = True
        Me.txtQueryString.Name = "txtQueryString"
        Me.txtQueryString.Size = New System.Drawing.Size(338, 60)
        Me.txtQueryString.TabIndex = 5
        '
        'readoledb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 548)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQueryString)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtConString)
        Me.Controls.Add(Me.Button1)
        Me.Name = "readoledb"
        Me.Text = "读ACCess数据库"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtConString As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQueryString As System.Windows.Forms.TextBox
End Class
