<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_memberAdd
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_realname = New System.Windows.Forms.Label
        Me.realname = New System.Windows.Forms.TextBox
        Me.lbl_mobile = New System.Windows.Forms.Label
        Me.phone = New System.Windows.Forms.TextBox
        Me.lbl_email = New System.Windows.Forms.Label
        Me.email = New System.Windows.Forms.TextBox
        Me.lbl_address = New System.Windows.Forms.Label
        Me.address = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'lbl_realname
        '
        Me.lbl_realname.AutoSize = True
        Me.lbl_realname.Location = New System.Drawing.Point(14, 125)
        Me.lbl_realname.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_realname.Name = "lbl_realname"
        Me.lbl_realname.Size = New System.Drawing.Size(35, 12)
        Me.lbl_realname.TabIndex = 2
        Me.lbl_realname.Text = "Name:"
        '
        'realname
        '
        Me.realname.Location = New System.Drawing.Point(49, 121)
        Me.realname.Margin = New System.Windows.Forms.Padding(2)
        Me.realname.Name = "realname"
        Me.realname.Size = New System.Drawing.Size(92, 21)
        Me.realname.TabIndex = 1
        '
        'lbl_mobile
        '
        Me.lbl_mobile.AutoSize = True
        Me.lbl_mobile.Location = New System.Drawing.Point(184, 126)
        Me.lbl_mobile.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_mobile.Name = "lbl_mobile"
        Me.lbl_mobile.Size = New System.Drawing.Size(29, 12)
        Me.lbl_mobile.TabIndex = 2
        Me.lbl_mobile.Text = "Tel:"
        '
        'phone
        '
        Me.phone.Location = New System.Drawing.Point(212, 122)
        Me.phone.Margin = New System.Windows.Forms.Padding(2)
        Me.phone.Name = "phone"
        Me.phone.Size = New System.Drawing.Size(88, 21)
        Me.phone.TabIndex = 2
        '
        'lbl_email
        '
        Me.lbl_email.AutoSize = True
        Me.lbl_email.Location = New System.Drawing.Point(14, 149)
        Me.lbl_email.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.Size = New System.Drawing.Size(35, 12)
        Me.lbl_email.TabIndex = 2
        Me.lbl_email.Text = "Mail:"
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(49, 145)
        Me.email.Margin = New System.Windows.Forms.Padding(2)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(92, 21)
        Me.email.TabIndex = 4
        '
        'lbl_address
        '
        Me.lbl_address.AutoSize = True
        Me.lbl_address.Location = New System.Drawing.Point(159, 151)
        Me.lbl_address.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_address.Name = "lbl_address"
        Me.lbl_address.Size = New System.Drawing.Size(53, 12)
        Me.lbl_address.TabIndex = 2
        Me.lbl_address.Text = "Address:"
        '
        'address
        '
        Me.address.Location = New System.Drawing.Point(212, 147)
        Me.address.Margin = New System.Windows.Forms.Padding(2)
        Me.address.Name = "address"
        Me.address.Size = New System.Drawing.Size(158, 21)
        Me.address.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(49, 170)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(251, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Generate orders"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButton3.Location = New System.Drawing.Point(49, 42)
        Me.RadioButton3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(59, 16)
        Me.RadioButton3.TabIndex = 20
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "普通3:"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButton2.Location = New System.Drawing.Point(49, 23)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton2.TabIndex = 19
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "普通2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButton1.Location = New System.Drawing.Point(49, 4)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton1.TabIndex = 18
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "普通1:不支持"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(143, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(143, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(47, 196)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(323, 12)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Rest assured:Payment is done securely through Paypal."
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButton4.Location = New System.Drawing.Point(49, 61)
        Me.RadioButton4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(53, 16)
        Me.RadioButton4.TabIndex = 28
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "普通4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButton5.Location = New System.Drawing.Point(49, 80)
        Me.RadioButton5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(251, 16)
        Me.RadioButton5.TabIndex = 27
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "高级:199元/3年 (相当于每月5.5元,超值!)"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioButton6.Location = New System.Drawing.Point(49, 99)
        Me.RadioButton6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(239, 16)
        Me.RadioButton6.TabIndex = 26
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "VIP:1299元      (终身使用，终身升级)"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'uc_memberAdd
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton5)
        Me.Controls.Add(Me.RadioButton6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lbl_realname)
        Me.Controls.Add(Me.realname)
        Me.Controls.Add(Me.phone)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.lbl_address)
        Me.Controls.Add(Me.address)
        Me.Controls.Add(Me.lbl_mobile)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "uc_memberAdd"
        Me.Size = New System.Drawing.Size(385, 212)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_realname As System.Windows.Forms.Label
    Friend WithEvents realname As System.Windows.Forms.TextBox
    Friend WithEvents lbl_mobile As System.Windows.Forms.Label
    Friend WithEvents phone As System.Windows.Forms.TextBox
    Friend WithEvents lbl_email As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents lbl_address As System.Windows.Forms.Label
    Friend WithEvents address As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

End Class
