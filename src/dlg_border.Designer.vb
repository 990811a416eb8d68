<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_border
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.border_top_style = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.border_top_width = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.border_top_color = New welvidor.uc_select_color
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.border_bottom_style = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.border_bottom_width = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.border_bottom_color = New welvidor.uc_select_color
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.border_right_style = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.border_right_width = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.border_right_color = New welvidor.uc_select_color
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.border_left_style = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.border_left_width = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.border_left_color = New welvidor.uc_select_color
        Me.Label9 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.border_top_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.border_bottom_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.border_right_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.border_left_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(206, 275)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Confirm"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'border_top_style
        '
        Me.border_top_style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.border_top_style.FormattingEnabled = True
        Me.border_top_style.Items.AddRange(New Object() {"", "solid", "dotted", "dashed", "double", "groove", "ridge", "inset", "outset"})
        Me.border_top_style.Location = New System.Drawing.Point(424, 20)
        Me.border_top_style.Name = "border_top_style"
        Me.border_top_style.Size = New System.Drawing.Size(58, 23)
        Me.border_top_style.TabIndex = 55
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(360, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(58, 15)
        Me.Label40.TabIndex = 54
        Me.Label40.Text = "边框样式:"
        '
        'border_top_width
        '
        Me.border_top_width.Location = New System.Drawing.Point(272, 20)
        Me.border_top_width.Name = "border_top_width"
        Me.border_top_width.Size = New System.Drawing.Size(47, 21)
        Me.border_top_width.TabIndex = 52
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(319, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 15)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "px"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(207, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 15)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "边框粗细:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(27, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 15)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "边框颜色:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.border_top_style)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.border_top_width)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.border_top_color)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(527, 55)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "上边框"
        '
        'border_top_color
        '
        Me.border_top_color.color = ""
        Me.border_top_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.border_top_color.Location = New System.Drawing.Point(90, 21)
        Me.border_top_color.Margin = New System.Windows.Forms.Padding(0)
        Me.border_top_color.Name = "border_top_color"
        Me.border_top_color.Size = New System.Drawing.Size(107, 24)
        Me.border_top_color.TabIndex = 53
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.border_bottom_style)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.border_bottom_width)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.border_bottom_color)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(527, 55)
        Me.GroupBox2.TabIndex = 57
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "下边框"
        '
        'border_bottom_style
        '
        Me.border_bottom_style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.border_bottom_style.FormattingEnabled = True
        Me.border_bottom_style.Items.AddRange(New Object() {"", "solid", "dotted", "dashed", "double", "groove", "ridge", "inset", "outset"})
        Me.border_bottom_style.Location = New System.Drawing.Point(424, 20)
        Me.border_bottom_style.Name = "border_bottom_style"
        Me.border_bottom_style.Size = New System.Drawing.Size(58, 23)
        Me.border_bottom_style.TabIndex = 55
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(360, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 15)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "边框样式:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(207, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 15)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "边框粗细:"
        '
        'border_bottom_width
        '
        Me.border_bottom_width.Location = New System.Drawing.Point(272, 20)
        Me.border_bottom_width.Name = "border_bottom_width"
        Me.border_bottom_width.Size = New System.Drawing.Size(47, 21)
        Me.border_bottom_width.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(319, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 15)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "px"
        '
        'border_bottom_color
        '
        Me.border_bottom_color.color = ""
        Me.border_bottom_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.border_bottom_color.Location = New System.Drawing.Point(90, 21)
        Me.border_bottom_color.Margin = New System.Windows.Forms.Padding(0)
        Me.border_bottom_color.Name = "border_bottom_color"
        Me.border_bottom_color.Size = New System.Drawing.Size(107, 24)
        Me.border_bottom_color.TabIndex = 53
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(27, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "边框颜色:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.border_right_style)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.border_right_width)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.border_right_color)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 195)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(527, 55)
        Me.GroupBox3.TabIndex = 59
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "右边框"
        '
        'border_right_style
        '
        Me.border_right_style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.border_right_style.FormattingEnabled = True
        Me.border_right_style.Items.AddRange(New Object() {"", "solid", "dotted", "dashed", "double", "groove", "ridge", "inset", "outset"})
        Me.border_right_style.Location = New System.Drawing.Point(424, 20)
        Me.border_right_style.Name = "border_right_style"
        Me.border_right_style.Size = New System.Drawing.Size(58, 23)
        Me.border_right_style.TabIndex = 55
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(360, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 15)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "边框样式:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(207, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "边框粗细:"
        '
        'border_right_width
        '
        Me.border_right_width.Location = New System.Drawing.Point(272, 20)
        Me.border_right_width.Name = "border_right_width"
        Me.border_right_width.Size = New System.Drawing.Size(47, 21)
        Me.border_right_width.TabIndex = 52
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(319, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 15)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "px"
        '
        'border_right_color
        '
        Me.border_right_color.color = ""
        Me.border_right_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.border_right_color.Location = New System.Drawing.Point(90, 21)
        Me.border_right_color.Margin = New System.Windows.Forms.Padding(0)
        Me.border_right_color.Name = "border_right_color"
        Me.border_right_color.Size = New System.Drawing.Size(107, 24)
        Me.border_right_color.TabIndex = 53
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(27, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 15)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "边框颜色:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.border_left_style)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.border_left_width)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.border_left_color)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 134)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(527, 55)
        Me.GroupBox4.TabIndex = 58
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "左边框"
        '
        'border_left_style
        '
        Me.border_left_style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.border_left_style.FormattingEnabled = True
        Me.border_left_style.Items.AddRange(New Object() {"", "solid", "dotted", "dashed", "double", "groove", "ridge", "inset", "outset"})
        Me.border_left_style.Location = New System.Drawing.Point(424, 20)
        Me.border_left_style.Name = "border_left_style"
        Me.border_left_style.Size = New System.Drawing.Size(58, 23)
        Me.border_left_style.TabIndex = 55
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(360, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 15)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "边框样式:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(207, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 15)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "边框粗细:"
        '
        'border_left_width
        '
        Me.border_left_width.Location = New System.Drawing.Point(272, 20)
        Me.border_left_width.Name = "border_left_width"
        Me.border_left_width.Size = New System.Drawing.Size(47, 21)
        Me.border_left_width.TabIndex = 52
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(319, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 15)
        Me.Label12.TabIndex = 51
        Me.Label12.Text = "px"
        '
        'border_left_color
        '
        Me.border_left_color.color = ""
        Me.border_left_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.border_left_color.Location = New System.Drawing.Point(90, 21)
        Me.border_left_color.Margin = New System.Windows.Forms.Padding(0)
        Me.border_left_color.Name = "border_left_color"
        Me.border_left_color.Size = New System.Drawing.Size(107, 24)
        Me.border_left_color.TabIndex = 53
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(27, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 15)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "边框颜色:"
        '
        'dlg_border
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(558, 313)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_border"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "边框设置"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.border_top_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.border_bottom_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.border_right_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.border_left_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents border_top_style As System.Windows.Forms.ComboBox
    Public WithEvents border_top_width As System.Windows.Forms.NumericUpDown
    Public WithEvents border_top_color As welvidor.uc_select_color
    Public WithEvents border_bottom_style As System.Windows.Forms.ComboBox
    Public WithEvents border_bottom_width As System.Windows.Forms.NumericUpDown
    Public WithEvents border_bottom_color As welvidor.uc_select_color
    Public WithEvents border_right_style As System.Windows.Forms.ComboBox
    Public WithEvents border_right_width As System.Windows.Forms.NumericUpDown
    Public WithEvents border_right_color As welvidor.uc_select_color
    Public WithEvents border_left_style As System.Windows.Forms.ComboBox
    Public WithEvents border_left_width As System.Windows.Forms.NumericUpDown
    Public WithEvents border_left_color As welvidor.uc_select_color

End Class
