<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_tab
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
        OK_Button = New System.Windows.Forms.Button
        TabControl1 = New System.Windows.Forms.TabControl
        Button1 = New System.Windows.Forms.Button
        Button2 = New System.Windows.Forms.Button
        Label1 = New System.Windows.Forms.Label
        Button3 = New System.Windows.Forms.Button
        Button4 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'OK_Button
        '
        OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        OK_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        OK_Button.Location = New System.Drawing.Point(925, 474)
        OK_Button.Name = "OK_Button"
        OK_Button.Size = New System.Drawing.Size(92, 37)
        OK_Button.TabIndex = 0
        OK_Button.Text = "Close"
        '
        'TabControl1
        '
        TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TabControl1.Location = New System.Drawing.Point(12, 12)
        TabControl1.Name = "TabControl1"
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New System.Drawing.Size(1005, 454)
        TabControl1.TabIndex = 1
        '
        'Button1
        '
        Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Button1.Location = New System.Drawing.Point(12, 474)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(53, 37)
        Button1.TabIndex = 0
        Button1.Text = "Add"
        Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Button2.Location = New System.Drawing.Point(130, 474)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(53, 37)
        Button2.TabIndex = 2
        Button2.Text = "Del"
        Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label1.AutoSize = True
        Label1.ForeColor = System.Drawing.Color.Red
        Label1.Location = New System.Drawing.Point(212, 485)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(21, 14)
        Label1.TabIndex = 4
        Label1.Text = "Tip"
        '
        'Button3
        '
        Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button3.Location = New System.Drawing.Point(837, 474)
        Button3.Name = "Button3"
        Button3.Size = New System.Drawing.Size(82, 37)
        Button3.TabIndex = 5
        Button3.Text = "Save"
        Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Button4.Location = New System.Drawing.Point(71, 474)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(53, 37)
        Button4.TabIndex = 7
        Button4.Text = "Insert"
        Button4.UseVisualStyleBackColor = True
        '
        'dlg_tab
        '
        Me.AcceptButton = Button3
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = OK_Button
        Me.ClientSize = New System.Drawing.Size(1029, 530)
        Me.Controls.Add(Button4)
        Me.Controls.Add(OK_Button)
        Me.Controls.Add(TabControl1)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Button1)
        Me.Controls.Add(Button3)
        Me.Controls.Add(Button2)
        Me.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.KeyPreview = True
        Me.Name = "dlg_tab"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sliding Door Effect"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button

End Class
