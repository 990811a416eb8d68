<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_css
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
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.other = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.line_through = New System.Windows.Forms.CheckBox
        Me.underline = New System.Windows.Forms.CheckBox
        Me.italic = New System.Windows.Forms.CheckBox
        Me.bg_position = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.bg_repeat = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.bg_pic = New welvidor.uc_img_select
        Me.font_family = New System.Windows.Forms.ComboBox
        Me.Label128 = New System.Windows.Forms.Label
        Me.is_bold = New System.Windows.Forms.CheckBox
        Me.font_size = New System.Windows.Forms.NumericUpDown
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.bg_color = New welvidor.uc_select_color
        Me.Label2 = New System.Windows.Forms.Label
        Me.font_color = New welvidor.uc_select_color
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button49 = New System.Windows.Forms.Button
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(773, 253)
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
        'RichTextBox1
        '
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Green
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 17)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(331, 230)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.other)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.line_through)
        Me.GroupBox1.Controls.Add(Me.underline)
        Me.GroupBox1.Controls.Add(Me.italic)
        Me.GroupBox1.Controls.Add(Me.bg_position)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.bg_repeat)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.bg_pic)
        Me.GroupBox1.Controls.Add(Me.font_family)
        Me.GroupBox1.Controls.Add(Me.Label128)
        Me.GroupBox1.Controls.Add(Me.is_bold)
        Me.GroupBox1.Controls.Add(Me.font_size)
        Me.GroupBox1.Controls.Add(Me.Label127)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.bg_color)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.font_color)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(349, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(567, 238)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Common style editor"
        '
        'other
        '
        Me.other.Location = New System.Drawing.Point(137, 168)
        Me.other.Multiline = True
        Me.other.Name = "other"
        Me.other.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.other.Size = New System.Drawing.Size(413, 62)
        Me.other.TabIndex = 102
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 15)
        Me.Label6.TabIndex = 101
        Me.Label6.Text = "Custom:"
        '
        'line_through
        '
        Me.line_through.AutoSize = True
        Me.line_through.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.line_through.Location = New System.Drawing.Point(454, 49)
        Me.line_through.Name = "line_through"
        Me.line_through.Size = New System.Drawing.Size(96, 19)
        Me.line_through.TabIndex = 100
        Me.line_through.Text = "Line-through"
        Me.line_through.UseVisualStyleBackColor = True
        '
        'underline
        '
        Me.underline.AutoSize = True
        Me.underline.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.underline.Location = New System.Drawing.Point(454, 28)
        Me.underline.Name = "underline"
        Me.underline.Size = New System.Drawing.Size(80, 19)
        Me.underline.TabIndex = 99
        Me.underline.Text = "Underline"
        Me.underline.UseVisualStyleBackColor = True
        '
        'italic
        '
        Me.italic.AutoSize = True
        Me.italic.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.italic.Location = New System.Drawing.Point(395, 49)
        Me.italic.Name = "italic"
        Me.italic.Size = New System.Drawing.Size(51, 19)
        Me.italic.TabIndex = 98
        Me.italic.Text = "Italic"
        Me.italic.UseVisualStyleBackColor = True
        '
        'bg_position
        '
        Me.bg_position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bg_position.FormattingEnabled = True
        Me.bg_position.Items.AddRange(New Object() {"", "top", "center", "bottom", "left", "right", "top left", "top center", "top right", "center left", "center center", "center right", "bottom left", "bottom center", "bottom right"})
        Me.bg_position.Location = New System.Drawing.Point(138, 129)
        Me.bg_position.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bg_position.Name = "bg_position"
        Me.bg_position.Size = New System.Drawing.Size(102, 23)
        Me.bg_position.TabIndex = 96
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(12, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 15)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Background Position:"
        '
        'bg_repeat
        '
        Me.bg_repeat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.bg_repeat.FormattingEnabled = True
        Me.bg_repeat.Items.AddRange(New Object() {"", "no-repeat", "repeat", "repeat-x", "repeat-y"})
        Me.bg_repeat.Location = New System.Drawing.Point(379, 129)
        Me.bg_repeat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bg_repeat.Name = "bg_repeat"
        Me.bg_repeat.Size = New System.Drawing.Size(87, 23)
        Me.bg_repeat.TabIndex = 94
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(261, 134)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(119, 15)
        Me.Label47.TabIndex = 95
        Me.Label47.Text = "Background Repeat:"
        '
        'bg_pic
        '
        Me.bg_pic.AutoSize = True
        Me.bg_pic.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.bg_pic.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.bg_pic.Location = New System.Drawing.Point(137, 103)
        Me.bg_pic.Margin = New System.Windows.Forms.Padding(0)
        Me.bg_pic.Name = "bg_pic"
        Me.bg_pic.Size = New System.Drawing.Size(329, 22)
        Me.bg_pic.TabIndex = 93
        '
        'font_family
        '
        Me.font_family.FormattingEnabled = True
        Me.font_family.Items.AddRange(New Object() {"", "Arial", "仿宋", "隶书", "幼圆", "黑体", "Arial", "Arial, Geneva", "Arial, Arial, Times, serif", "'Courier New', Courier, monospace", "Arial, Helvetica", "Tahoma, Geneva", "'Trebuchet MS', Arial, Helvetica", "'Arial Black', Gadget"})
        Me.font_family.Location = New System.Drawing.Point(138, 48)
        Me.font_family.Name = "font_family"
        Me.font_family.Size = New System.Drawing.Size(245, 23)
        Me.font_family.TabIndex = 92
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(12, 50)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(63, 15)
        Me.Label128.TabIndex = 91
        Me.Label128.Text = "Font Style:"
        '
        'is_bold
        '
        Me.is_bold.AutoSize = True
        Me.is_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_bold.Location = New System.Drawing.Point(395, 26)
        Me.is_bold.Name = "is_bold"
        Me.is_bold.Size = New System.Drawing.Size(51, 19)
        Me.is_bold.TabIndex = 90
        Me.is_bold.Text = "Bold"
        Me.is_bold.UseVisualStyleBackColor = True
        '
        'font_size
        '
        Me.font_size.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.font_size.Location = New System.Drawing.Point(310, 24)
        Me.font_size.Name = "font_size"
        Me.font_size.Size = New System.Drawing.Size(41, 21)
        Me.font_size.TabIndex = 88
        Me.font_size.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(354, 28)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(19, 15)
        Me.Label127.TabIndex = 89
        Me.Label127.Text = "px"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 15)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Background Image:"
        '
        'bg_color
        '
        Me.bg_color.color = ""
        Me.bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.bg_color.Location = New System.Drawing.Point(138, 79)
        Me.bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.bg_color.Name = "bg_color"
        Me.bg_color.Size = New System.Drawing.Size(91, 21)
        Me.bg_color.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(249, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Font Size:"
        '
        'font_color
        '
        Me.font_color.color = ""
        Me.font_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.font_color.Location = New System.Drawing.Point(138, 24)
        Me.font_color.Margin = New System.Windows.Forms.Padding(0)
        Me.font_color.Name = "font_color"
        Me.font_color.Size = New System.Drawing.Size(91, 21)
        Me.font_color.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Background Color:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Font Color:"
        '
        'Button49
        '
        Me.Button49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button49.Location = New System.Drawing.Point(12, 256)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(57, 21)
        Me.Button49.TabIndex = 89
        Me.Button49.Text = "Clear"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'dlg_css
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(931, 291)
        Me.Controls.Add(Me.Button49)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_css"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Style Editor"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.font_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents font_color As welvidor.uc_select_color
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents bg_color As welvidor.uc_select_color
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents font_size As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Public WithEvents is_bold As System.Windows.Forms.CheckBox
    Public WithEvents font_family As System.Windows.Forms.ComboBox
    Public WithEvents Label128 As System.Windows.Forms.Label
    Public WithEvents bg_pic As welvidor.uc_img_select
    Public WithEvents bg_position As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents bg_repeat As System.Windows.Forms.ComboBox
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents line_through As System.Windows.Forms.CheckBox
    Public WithEvents underline As System.Windows.Forms.CheckBox
    Public WithEvents italic As System.Windows.Forms.CheckBox
    Friend WithEvents other As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox

End Class
