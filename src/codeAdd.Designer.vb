<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class codeAdd
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cataid = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.code = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.subject = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.sortid = New System.Windows.Forms.TextBox
        Me.bt_Save = New System.Windows.Forms.Button
        Me.bt_cancel = New System.Windows.Forms.Button
        Me.pan_buttom = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.pan_buttom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(77, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "类型:"
        '
        'cataid
        '
        Me.cataid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cataid.Location = New System.Drawing.Point(155, 16)
        Me.cataid.Name = "cataid"
        Me.cataid.Size = New System.Drawing.Size(159, 20)
        Me.cataid.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(77, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "代码:"
        '
        'code
        '
        Me.code.Location = New System.Drawing.Point(155, 39)
        Me.code.Name = "code"
        Me.code.Size = New System.Drawing.Size(159, 21)
        Me.code.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(77, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "名称:"
        '
        'subject
        '
        Me.subject.Location = New System.Drawing.Point(155, 62)
        Me.subject.Name = "subject"
        Me.subject.Size = New System.Drawing.Size(159, 21)
        Me.subject.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(77, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "排序:"
        '
        'sortid
        '
        Me.sortid.Location = New System.Drawing.Point(155, 85)
        Me.sortid.Name = "sortid"
        Me.sortid.Size = New System.Drawing.Size(159, 21)
        Me.sortid.TabIndex = 4
        Me.sortid.Text = "0"
        '
        'bt_Save
        '
        Me.bt_Save.Location = New System.Drawing.Point(116, 10)
        Me.bt_Save.Name = "bt_save"
        Me.bt_Save.Size = New System.Drawing.Size(70, 23)
        Me.bt_Save.TabIndex = 58
        Me.bt_Save.Text = "保存"
        '
        'bt_cancel
        '
        Me.bt_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancel.Location = New System.Drawing.Point(221, 10)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(72, 23)
        Me.bt_cancel.TabIndex = 59
        Me.bt_cancel.Text = "Cancel"
        '
        'pan_buttom
        '
        Me.pan_buttom.Controls.Add(Me.bt_cancel)
        Me.pan_buttom.Controls.Add(Me.bt_Save)
        Me.pan_buttom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan_buttom.Location = New System.Drawing.Point(0, 143)
        Me.pan_buttom.Name = "pan_buttom"
        Me.pan_buttom.Size = New System.Drawing.Size(408, 60)
        Me.pan_buttom.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(320, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(320, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(320, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(320, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "*"
        '
        'codeAdd
        '
        Me.AcceptButton = Me.bt_Save
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bt_cancel
        Me.ClientSize = New System.Drawing.Size(408, 203)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pan_buttom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cataid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.code)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.subject)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.sortid)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "codeAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "代码编辑"
        Me.pan_buttom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cataid As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents code As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents subject As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents sortid As System.Windows.Forms.TextBox
    Friend WithEvents bt_Save As System.Windows.Forms.Button
    Friend WithEvents bt_cancel As System.Windows.Forms.Button
    Friend WithEvents pan_buttom As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
