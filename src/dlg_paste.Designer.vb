<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Paste
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rb_now_position = New System.Windows.Forms.RadioButton
        Me.rb_in_select_div = New System.Windows.Forms.RadioButton
        Me.rb_same_selected_div = New System.Windows.Forms.RadioButton
        Me.rb_center = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(297, 158)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Confirm"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 44)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Name"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(171, 19)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(163, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Same Name as Selected"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(14, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(140, 19)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Auto Generate Name"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rb_now_position)
        Me.GroupBox2.Controls.Add(Me.rb_in_select_div)
        Me.GroupBox2.Controls.Add(Me.rb_same_selected_div)
        Me.GroupBox2.Controls.Add(Me.rb_center)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 79)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Position"
        '
        'rb_now_position
        '
        Me.rb_now_position.AutoSize = True
        Me.rb_now_position.Location = New System.Drawing.Point(171, 24)
        Me.rb_now_position.Name = "rb_now_position"
        Me.rb_now_position.Size = New System.Drawing.Size(154, 19)
        Me.rb_now_position.TabIndex = 3
        Me.rb_now_position.Text = "Current Mouse Position"
        Me.rb_now_position.UseVisualStyleBackColor = True
        '
        'rb_in_select_div
        '
        Me.rb_in_select_div.AutoSize = True
        Me.rb_in_select_div.Location = New System.Drawing.Point(14, 49)
        Me.rb_in_select_div.Name = "rb_in_select_div"
        Me.rb_in_select_div.Size = New System.Drawing.Size(140, 19)
        Me.rb_in_select_div.TabIndex = 2
        Me.rb_in_select_div.Text = "Put in Selected Layer"
        Me.rb_in_select_div.UseVisualStyleBackColor = True
        '
        'rb_same_selected_div
        '
        Me.rb_same_selected_div.AutoSize = True
        Me.rb_same_selected_div.Checked = True
        Me.rb_same_selected_div.Location = New System.Drawing.Point(171, 49)
        Me.rb_same_selected_div.Name = "rb_same_selected_div"
        Me.rb_same_selected_div.Size = New System.Drawing.Size(174, 19)
        Me.rb_same_selected_div.TabIndex = 1
        Me.rb_same_selected_div.TabStop = True
        Me.rb_same_selected_div.Text = "Same Position as Selected"
        Me.rb_same_selected_div.UseVisualStyleBackColor = True
        '
        'rb_center
        '
        Me.rb_center.AutoSize = True
        Me.rb_center.Location = New System.Drawing.Point(14, 24)
        Me.rb_center.Name = "rb_center"
        Me.rb_center.Size = New System.Drawing.Size(65, 19)
        Me.rb_center.TabIndex = 0
        Me.rb_center.Text = "Center "
        Me.rb_center.UseVisualStyleBackColor = True
        '
        'dlg_Paste
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(376, 191)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Paste"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Paste options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_in_select_div As System.Windows.Forms.RadioButton
    Friend WithEvents rb_same_selected_div As System.Windows.Forms.RadioButton
    Friend WithEvents rb_center As System.Windows.Forms.RadioButton
    Friend WithEvents rb_now_position As System.Windows.Forms.RadioButton
End Class
