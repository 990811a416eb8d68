<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class code_cataAdd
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
        Me.subject = New System.Windows.Forms.TextBox
        Me.bt_Save = New System.Windows.Forms.Button
        Me.bt_cancel = New System.Windows.Forms.Button
        Me.pan_buttom = New System.Windows.Forms.Panel
        Me.pan_buttom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(91, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Category Name:"
        '
        'subject
        '
        Me.subject.Location = New System.Drawing.Point(181, 33)
        Me.subject.Name = "subject"
        Me.subject.Size = New System.Drawing.Size(160, 21)
        Me.subject.TabIndex = 1
        '
        'bt_Save
        '
        Me.bt_Save.Location = New System.Drawing.Point(128, 10)
        Me.bt_Save.Name = "bt_save"
        Me.bt_Save.Size = New System.Drawing.Size(70, 23)
        Me.bt_Save.TabIndex = 58
        Me.bt_Save.Text = "Save"
        '
        'bt_cancel
        '
        Me.bt_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_cancel.Location = New System.Drawing.Point(234, 10)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(71, 23)
        Me.bt_cancel.TabIndex = 59
        Me.bt_cancel.Text = "Cancel"
        '
        'pan_buttom
        '
        Me.pan_buttom.Controls.Add(Me.bt_cancel)
        Me.pan_buttom.Controls.Add(Me.bt_Save)
        Me.pan_buttom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pan_buttom.Location = New System.Drawing.Point(0, 93)
        Me.pan_buttom.Name = "pan_buttom"
        Me.pan_buttom.Size = New System.Drawing.Size(433, 60)
        Me.pan_buttom.TabIndex = 60
        '
        'code_cataAdd
        '
        Me.AcceptButton = Me.bt_Save
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bt_cancel
        Me.ClientSize = New System.Drawing.Size(433, 153)
        Me.Controls.Add(Me.pan_buttom)
        Me.Controls.Add(Me.subject)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "code_cataAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Code category Edit"
        Me.pan_buttom.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents subject As System.Windows.Forms.TextBox
    Friend WithEvents bt_Save As System.Windows.Forms.Button
    Friend WithEvents bt_cancel As System.Windows.Forms.Button
    Friend WithEvents pan_buttom As System.Windows.Forms.Panel
End Class
