Partial Class mySqlForm
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSql As System.Windows.Forms.TextBox
    Friend WithEvents btnExMysql As System.Windows.Forms.Button
    Friend WithEvents databaseList As System.Windows.Forms.ComboBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents updateBtn As System.Windows.Forms.Button
    Friend WithEvents dataGrid As System.Windows.Forms.DataGrid
    Friend WithEvents tables As System.Windows.Forms.ComboBox
    Friend WithEvents label4 As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbfiles As System.Windows.Forms.ListBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tsqltemplate As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tsqlResult As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnGenExecute As System.Windows.Forms.Button
    Friend WithEvents btnEMysql As System.Windows.Forms.Button
    Friend WithEvents txtConString As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents connectBtn As System.Windows.Forms.Button
    Friend WithEvents password As System.Windows.Forms.TextBox
    Friend WithEvents label3 As System.Windows.Forms.Label
    Friend WithEvents userid As System.Windows.Forms.TextBox
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents server As System.Windows.Forms.TextBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    '对于链接字符串的格式，可以参看 http://www.connectionstrings.com
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.connectBtn = New System.Windows.Forms.Button()
        Me.password = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.userid = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.server = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.databaseList = New System.Windows.Forms.ComboBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.updateBtn = New System.Windows.Forms.Button()
        Me.dataGrid = New System.Windows.Forms.DataGrid()
        Me.tables = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnEMysql = New System.Windows.Forms.Button()
        Me.btnGenExecute = New System.Windows.Forms.Button()
        Me.tsqlResult = New System.Windows.Forms.TextBox()
        Me.txtConString = New System.Windows.Forms.TextBox()
        Me.tsqltemplate = New System.Windows.Forms.TextBox()
        Me.lbfiles = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSql = New System.Windows.Forms.TextBox()
        Me.btnExMysql = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'connectBtn
        '
        Me.connectBtn.Location = New System.Drawing.Point(480, 9)
        Me.connectBtn.Name = "connectBtn"
        Me.connectBtn.Size = New System.Drawing.Size(90, 24)
        Me.connectBtn.TabIndex = 19
        Me.connectBtn.Text = "Connect"
        '
        'password
        '
        Me.password.Location = New System.Drawing.Point(317, 34)
        Me.password.Name = "password"
        Me.password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.password.Size = New System.Drawing.Size(139, 21)
        Me.password.TabIndex = 18
        Me.password.Text = "123456"
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(230, 43)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(68, 17)
        Me.label3.TabIndex = 17
        Me.label3.Text = "Password:"
        '
        'userid
        '
        Me.userid.Location = New System.Drawing.Point(67, 34)
        Me.userid.Name = "userid"
        Me.userid.Size = New System.Drawing.Size(144, 21)
        Me.userid.TabIndex = 16
        Me.userid.Text = "root"
        '
        'label2
        '
        Me.label2.Location = New System.Drawing.Point(10, 43)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(57, 17)
        Me.label2.TabIndex = 15
        Me.label2.Text = "User Id:"
        '
        'server
        '
        Me.server.Location = New System.Drawing.Point(67, 9)
        Me.server.Name = "server"
        Me.server.Size = New System.Drawing.Size(384, 21)
        Me.server.TabIndex = 14
        Me.server.Text = "localhost"
        '
        'label1
        '
        Me.label1.Location = New System.Drawing.Point(10, 17)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(57, 17)
        Me.label1.TabIndex = 12
        Me.label1.Text = "Server:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(10, 63)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(856, 583)
        Me.TabControl1.TabIndex = 28
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.databaseList)
        Me.TabPage1.Controls.Add(Me.label5)
        Me.TabPage1.Controls.Add(Me.updateBtn)
        Me.TabPage1.Controls.Add(Me.dataGrid)
        Me.TabPage1.Controls.Add(Me.tables)
        Me.TabPage1.Controls.Add(Me.label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(848, 557)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "显示数据"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'databaseList
        '
        Me.databaseList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.databaseList.Location = New System.Drawing.Point(126, 13)
        Me.databaseList.Name = "databaseList"
        Me.databaseList.Size = New System.Drawing.Size(355, 20)
        Me.databaseList.TabIndex = 30
        '
        'label5
        '
        Me.label5.Location = New System.Drawing.Point(40, 22)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(76, 17)
        Me.label5.TabIndex = 29
        Me.label5.Text = "Databases"
        '
        'updateBtn
        '
        Me.updateBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.updateBtn.Location = New System.Drawing.Point(689, 48)
        Me.updateBtn.Name = "updateBtn"
        Me.updateBtn.Size = New System.Drawing.Size(96, 25)
        Me.updateBtn.TabIndex = 28
        Me.updateBtn.Text = "Update"
        '
        'dataGrid
        '
        Me.dataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dataGrid.DataMember = ""
        Me.dataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dataGrid.Location = New System.Drawing.Point(-19, 84)
        Me.dataGrid.Name = "dataGrid"
        Me.dataGrid.Size = New System.Drawing.Size(887, 449)
        Me.dataGrid.TabIndex = 27
        '
        'tables
        '
        Me.tables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tables.Location = New System.Drawing.Point(126, 39)
        Me.tables.Name = "tables"
        Me.tables.Size = New System.Drawing.Size(355, 20)
        Me.tables.TabIndex = 26
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(40, 48)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(76, 17)
        Me.label4.TabIndex = 25
        Me.label4.Text = "Tables"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.btnEMysql)
        Me.TabPage2.Controls.Add(Me.btnGenExecute)
        Me.TabPage2.Controls.Add(Me.tsqlResult)
        Me.TabPage2.Controls.Add(Me.txtConString)
        Me.TabPage2.Controls.Add(Me.tsqltemplate)
        Me.TabPage2.Controls.Add(Me.lbfiles)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.txtFolder)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(848, 557)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "执行命令"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(687, 203)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(115, 33)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "连接数据库"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnEMysql
        '
        Me.btnEMysql.Location = New System.Drawing.Point(687, 386)
        Me.btnEMysql.Name = "btnEMysql"
        Me.btnEMysql.Size = New System.Drawing.Size(115, 41)
        Me.btnEMysql.TabIndex = 6
        Me.btnEMysql.Text = "执行sql语句"
        Me.btnEMysql.UseVisualStyleBackColor = True
        '
        'btnGenExecute
        '
        Me.btnGenExecute.Location = New System.Drawing.Point(687, 293)
        Me.btnGenExecute.Name = "btnGenExecute"
        Me.btnGenExecute.Size = New System.Drawing.Size(115, 41)
        Me.btnGenExecute.TabIndex = 6
        Me.btnGenExecute.Text = "生成sql语句"
        Me.btnGenExecute.UseVisualStyleBackColor = True
        '
        'tsqlResult
        '
        Me.tsqlResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsqlResult.Location = New System.Drawing.Point(121, 386)
        Me.tsqlResult.Multiline = True
        Me.tsqlResult.Name = "tsqlResult"
        Me.tsqlResult.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tsqlResult.Size = New System.Drawing.Size(545, 149)
        Me.tsqlResult.TabIndex = 4
        '
        'txtConString
        '
        Me.txtConString.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConString.Location = New System.Drawing.Point(121, 200)
        Me.txtConString.Multiline = True
        Me.txtConString.Name = "txtConString"
        Me.txtConString.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtConString.Size = New System.Drawing.Size(545, 87)
        Me.txtConString.TabIndex = 4
        '
        'tsqltemplate
        '
        Me.tsqltemplate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsqltemplate.Location = New System.Drawing.Point(121, 293)
        Me.tsqltemplate.Multiline = True
        Me.tsqltemplate.Name = "tsqltemplate"
        Me.tsqltemplate.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tsqltemplate.Size = New System.Drawing.Size(545, 87)
        Me.tsqltemplate.TabIndex = 4
        '
        'lbfiles
        '
        Me.lbfiles.FormattingEnabled = True
        Me.lbfiles.ItemHeight = 12
        Me.lbfiles.Location = New System.Drawing.Point(121, 53)
        Me.lbfiles.Name = "lbfiles"
        Me.lbfiles.Size = New System.Drawing.Size(545, 100)
        Me.lbfiles.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 386)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "生成的语句"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(27, 203)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "mysql连接字符串"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 293)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "sql模板"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "文件列表数"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "指定文件夹"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(687, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = ".."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(121, 26)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(545, 21)
        Me.txtFolder.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.txtSql)
        Me.TabPage3.Controls.Add(Me.btnExMysql)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(848, 557)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "执行单条命令"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(20, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 17)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "执行一条sql语句"
        '
        'txtSql
        '
        Me.txtSql.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSql.Location = New System.Drawing.Point(108, 21)
        Me.txtSql.Multiline = True
        Me.txtSql.Name = "txtSql"
        Me.txtSql.Size = New System.Drawing.Size(355, 100)
        Me.txtSql.TabIndex = 29
        '
        'btnExMysql
        '
        Me.btnExMysql.Location = New System.Drawing.Point(487, 21)
        Me.btnExMysql.Name = "btnExMysql"
        Me.btnExMysql.Size = New System.Drawing.Size(75, 23)
        Me.btnExMysql.TabIndex = 28
        Me.btnExMysql.Text = "执行sql语句"
        Me.btnExMysql.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(29, 175)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "数据库类型"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"access", "mssql", "mysql"})
        Me.ComboBox1.Location = New System.Drawing.Point(121, 166)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox1.TabIndex = 9
        Me.ComboBox1.Text = "access"
        '
        'mySqlForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(878, 658)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.connectBtn)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.userid)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.server)
        Me.Controls.Add(Me.label1)
        Me.Name = "mySqlForm"
        Me.Text = "Form1"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
