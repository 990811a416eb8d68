<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_connet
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlg_connet))
        Me.oracle = New System.Windows.Forms.RadioButton
        Me.sql2005 = New System.Windows.Forms.RadioButton
        Me.chkCheckCaption = New System.Windows.Forms.CheckBox
        Me.mysql = New System.Windows.Forms.RadioButton
        Me.access = New System.Windows.Forms.RadioButton
        Me.database = New System.Windows.Forms.ComboBox
        Me.password = New System.Windows.Forms.TextBox
        Me.username = New System.Windows.Forms.TextBox
        Me.port = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ip = New System.Windows.Forms.TextBox
        Me.mssql = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.对比更新数据 = New System.Windows.Forms.Button
        Me.连接 = New System.Windows.Forms.Button
        Me.cb_database_veiw = New System.Windows.Forms.CheckBox
        Me.realtime_Save = New System.Windows.Forms.CheckBox
        Me.caspnet = New System.Windows.Forms.RadioButton
        Me.asp = New System.Windows.Forms.RadioButton
        Me.jsp = New System.Windows.Forms.RadioButton
        Me.php = New System.Windows.Forms.RadioButton
        Me.aspnet = New System.Windows.Forms.RadioButton
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.code = New System.Windows.Forms.RichTextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'oracle
        '
        Me.oracle.AutoSize = True
        Me.oracle.Location = New System.Drawing.Point(322, 15)
        Me.oracle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.oracle.Name = "oracle"
        Me.oracle.Size = New System.Drawing.Size(59, 19)
        Me.oracle.TabIndex = 40
        Me.oracle.Text = "oracle"
        '
        'sql2005
        '
        Me.sql2005.AutoSize = True
        Me.sql2005.Location = New System.Drawing.Point(166, 15)
        Me.sql2005.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.sql2005.Name = "sql2005"
        Me.sql2005.Size = New System.Drawing.Size(77, 19)
        Me.sql2005.TabIndex = 38
        Me.sql2005.Text = "SQL2005"
        '
        'chkCheckCaption
        '
        Me.chkCheckCaption.AutoSize = True
        Me.chkCheckCaption.Location = New System.Drawing.Point(316, 172)
        Me.chkCheckCaption.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.chkCheckCaption.Name = "chkCheckCaption"
        Me.chkCheckCaption.Size = New System.Drawing.Size(158, 19)
        Me.chkCheckCaption.TabIndex = 37
        Me.chkCheckCaption.Text = "Check Fields Instruction"
        '
        'mysql
        '
        Me.mysql.AutoSize = True
        Me.mysql.Checked = True
        Me.mysql.Location = New System.Drawing.Point(7, 15)
        Me.mysql.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.mysql.Name = "mysql"
        Me.mysql.Size = New System.Drawing.Size(65, 19)
        Me.mysql.TabIndex = 22
        Me.mysql.TabStop = True
        Me.mysql.Text = "MYSQL"
        '
        'access
        '
        Me.access.AutoSize = True
        Me.access.Location = New System.Drawing.Point(250, 15)
        Me.access.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.access.Name = "access"
        Me.access.Size = New System.Drawing.Size(65, 19)
        Me.access.TabIndex = 36
        Me.access.Text = "Access"
        '
        'database
        '
        Me.database.Location = New System.Drawing.Point(176, 170)
        Me.database.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.database.Name = "database"
        Me.database.Size = New System.Drawing.Size(125, 23)
        Me.database.TabIndex = 34
        '
        'password
        '
        Me.password.Location = New System.Drawing.Point(396, 140)
        Me.password.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.password.Name = "password"
        Me.password.Size = New System.Drawing.Size(81, 21)
        Me.password.TabIndex = 33
        '
        'username
        '
        Me.username.Location = New System.Drawing.Point(176, 140)
        Me.username.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.username.Name = "username"
        Me.username.Size = New System.Drawing.Size(125, 21)
        Me.username.TabIndex = 32
        Me.username.Text = "root"
        '
        'port
        '
        Me.port.Location = New System.Drawing.Point(396, 109)
        Me.port.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.port.Name = "port"
        Me.port.Size = New System.Drawing.Size(81, 21)
        Me.port.TabIndex = 31
        Me.port.Text = "3306"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(109, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 15)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Database:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(331, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 15)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Password:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(98, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 15)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "User Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(363, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 15)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Port:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(79, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 15)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Host Name(IP):"
        '
        'ip
        '
        Me.ip.Location = New System.Drawing.Point(176, 109)
        Me.ip.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ip.Name = "ip"
        Me.ip.Size = New System.Drawing.Size(125, 21)
        Me.ip.TabIndex = 24
        Me.ip.Text = "127.0.0.1"
        '
        'mssql
        '
        Me.mssql.AutoSize = True
        Me.mssql.Location = New System.Drawing.Point(81, 15)
        Me.mssql.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.mssql.Name = "mssql"
        Me.mssql.Size = New System.Drawing.Size(77, 19)
        Me.mssql.TabIndex = 23
        Me.mssql.Text = "SQL2000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(77, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 15)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Database Type:"
        '
        '对比更新数据
        '
        Me.对比更新数据.Image = CType(resources.GetObject("对比更新数据.Image"), System.Drawing.Image)
        Me.对比更新数据.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.对比更新数据.Location = New System.Drawing.Point(119, 206)
        Me.对比更新数据.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.对比更新数据.Name = "对比更新数据"
        Me.对比更新数据.Size = New System.Drawing.Size(156, 36)
        Me.对比更新数据.TabIndex = 43
        Me.对比更新数据.Text = "Contrast Update Data"
        Me.对比更新数据.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '连接
        '
        Me.连接.Image = CType(resources.GetObject("连接.Image"), System.Drawing.Image)
        Me.连接.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.连接.Location = New System.Drawing.Point(26, 206)
        Me.连接.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.连接.Name = "连接"
        Me.连接.Size = New System.Drawing.Size(78, 36)
        Me.连接.TabIndex = 42
        Me.连接.Text = "Connect"
        Me.连接.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cb_database_veiw
        '
        Me.cb_database_veiw.AutoSize = True
        Me.cb_database_veiw.Location = New System.Drawing.Point(486, 172)
        Me.cb_database_veiw.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cb_database_veiw.Name = "cb_database_veiw"
        Me.cb_database_veiw.Size = New System.Drawing.Size(81, 19)
        Me.cb_database_veiw.TabIndex = 39
        Me.cb_database_veiw.Text = "View Data"
        Me.cb_database_veiw.UseVisualStyleBackColor = True
        '
        'realtime_Save
        '
        Me.realtime_Save.AutoSize = True
        Me.realtime_Save.Checked = True
        Me.realtime_Save.CheckState = System.Windows.Forms.CheckState.Checked
        Me.realtime_Save.Location = New System.Drawing.Point(640, 176)
        Me.realtime_Save.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.realtime_Save.Name = "realtime_Save"
        Me.realtime_Save.Size = New System.Drawing.Size(74, 19)
        Me.realtime_Save.TabIndex = 41
        Me.realtime_Save.Text = "实时保存"
        Me.realtime_Save.UseVisualStyleBackColor = True
        Me.realtime_Save.Visible = False
        '
        'caspnet
        '
        Me.caspnet.AutoSize = True
        Me.caspnet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.caspnet.Location = New System.Drawing.Point(166, 16)
        Me.caspnet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.caspnet.Name = "caspnet"
        Me.caspnet.Size = New System.Drawing.Size(86, 19)
        Me.caspnet.TabIndex = 49
        Me.caspnet.Text = "c#+asp.net"
        '
        'asp
        '
        Me.asp.AutoSize = True
        Me.asp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.asp.Location = New System.Drawing.Point(81, 16)
        Me.asp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.asp.Name = "asp"
        Me.asp.Size = New System.Drawing.Size(46, 19)
        Me.asp.TabIndex = 46
        Me.asp.Text = "asp"
        '
        'jsp
        '
        Me.jsp.AutoSize = True
        Me.jsp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.jsp.Location = New System.Drawing.Point(273, 16)
        Me.jsp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.jsp.Name = "jsp"
        Me.jsp.Size = New System.Drawing.Size(42, 19)
        Me.jsp.TabIndex = 45
        Me.jsp.Text = "jsp"
        '
        'php
        '
        Me.php.AutoSize = True
        Me.php.Checked = True
        Me.php.ForeColor = System.Drawing.SystemColors.ControlText
        Me.php.Location = New System.Drawing.Point(7, 16)
        Me.php.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.php.Name = "php"
        Me.php.Size = New System.Drawing.Size(46, 19)
        Me.php.TabIndex = 44
        Me.php.TabStop = True
        Me.php.Text = "php"
        '
        'aspnet
        '
        Me.aspnet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.aspnet.Location = New System.Drawing.Point(640, 108)
        Me.aspnet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.aspnet.Name = "aspnet"
        Me.aspnet.Size = New System.Drawing.Size(129, 24)
        Me.aspnet.TabIndex = 48
        Me.aspnet.Text = "asp.net+vb.net"
        Me.aspnet.Visible = False
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "Access|*.mdb"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.php)
        Me.GroupBox1.Controls.Add(Me.asp)
        Me.GroupBox1.Controls.Add(Me.caspnet)
        Me.GroupBox1.Controls.Add(Me.jsp)
        Me.GroupBox1.Location = New System.Drawing.Point(176, 8)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(391, 46)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(23, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(145, 15)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Programming Language:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.sql2005)
        Me.GroupBox2.Controls.Add(Me.access)
        Me.GroupBox2.Controls.Add(Me.mysql)
        Me.GroupBox2.Controls.Add(Me.oracle)
        Me.GroupBox2.Controls.Add(Me.mssql)
        Me.GroupBox2.Location = New System.Drawing.Point(176, 54)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox2.Size = New System.Drawing.Size(391, 46)
        Me.GroupBox2.TabIndex = 52
        Me.GroupBox2.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(403, 206)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 36)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "Confirm"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(492, 206)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 36)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'code
        '
        Me.code.Location = New System.Drawing.Point(26, 256)
        Me.code.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.code.Name = "code"
        Me.code.ReadOnly = True
        Me.code.Size = New System.Drawing.Size(541, 175)
        Me.code.TabIndex = 55
        Me.code.Text = ""
        '
        'dlg_connet
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(594, 442)
        Me.Controls.Add(Me.code)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.aspnet)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.对比更新数据)
        Me.Controls.Add(Me.连接)
        Me.Controls.Add(Me.realtime_Save)
        Me.Controls.Add(Me.cb_database_veiw)
        Me.Controls.Add(Me.chkCheckCaption)
        Me.Controls.Add(Me.database)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.username)
        Me.Controls.Add(Me.port)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ip)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_connet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connect to Database"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents oracle As System.Windows.Forms.RadioButton
    Friend WithEvents sql2005 As System.Windows.Forms.RadioButton
    Friend WithEvents chkCheckCaption As System.Windows.Forms.CheckBox
    Friend WithEvents mysql As System.Windows.Forms.RadioButton
    Friend WithEvents access As System.Windows.Forms.RadioButton
    Friend WithEvents database As System.Windows.Forms.ComboBox
    Friend WithEvents password As System.Windows.Forms.TextBox
    Friend WithEvents username As System.Windows.Forms.TextBox
    Friend WithEvents port As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ip As System.Windows.Forms.TextBox
    Friend WithEvents mssql As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 对比更新数据 As System.Windows.Forms.Button
    Friend WithEvents 连接 As System.Windows.Forms.Button
    Friend WithEvents cb_database_veiw As System.Windows.Forms.CheckBox
    Friend WithEvents realtime_Save As System.Windows.Forms.CheckBox
    Friend WithEvents caspnet As System.Windows.Forms.RadioButton
    Friend WithEvents asp As System.Windows.Forms.RadioButton
    Friend WithEvents jsp As System.Windows.Forms.RadioButton
    Friend WithEvents php As System.Windows.Forms.RadioButton
    Friend WithEvents aspnet As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents code As System.Windows.Forms.RichTextBox
End Class
