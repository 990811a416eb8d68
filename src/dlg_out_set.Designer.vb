<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_out_set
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
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.out_pic = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_site_path = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_copy_path = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.out_css = New System.Windows.Forms.CheckBox
        Me.out_file = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.out_js1 = New System.Windows.Forms.CheckBox
        Me.out_cs1 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.out_file1 = New System.Windows.Forms.CheckBox
        Me.out_css1 = New System.Windows.Forms.CheckBox
        Me.out_pic1 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.is_copy = New System.Windows.Forms.CheckBox
        Me.out_cs = New System.Windows.Forms.CheckBox
        Me.out_js = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(465, 176)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.AutoSize = True
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Confirm"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.AutoSize = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'out_pic
        '
        Me.out_pic.AutoSize = True
        Me.out_pic.Checked = True
        Me.out_pic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_pic.Location = New System.Drawing.Point(103, 52)
        Me.out_pic.Name = "out_pic"
        Me.out_pic.Size = New System.Drawing.Size(68, 19)
        Me.out_pic.TabIndex = 1
        Me.out_pic.Text = "Images"
        Me.ToolTip1.SetToolTip(Me.out_pic, "Export Images")
        Me.out_pic.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Export Path:"
        '
        'txt_site_path
        '
        Me.txt_site_path.Location = New System.Drawing.Point(103, 21)
        Me.txt_site_path.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_site_path.Name = "txt_site_path"
        Me.txt_site_path.Size = New System.Drawing.Size(373, 21)
        Me.txt_site_path.TabIndex = 44
        '
        'Button8
        '
        Me.Button8.AutoSize = True
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(478, 19)
        Me.Button8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(51, 25)
        Me.Button8.TabIndex = 45
        Me.Button8.Text = "Select"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Please select the web site directory:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 15)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Copy to:"
        '
        'txt_copy_path
        '
        Me.txt_copy_path.Location = New System.Drawing.Point(76, 20)
        Me.txt_copy_path.Name = "txt_copy_path"
        Me.txt_copy_path.Size = New System.Drawing.Size(238, 21)
        Me.txt_copy_path.TabIndex = 47
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(316, 18)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 25)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "Select"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'out_css
        '
        Me.out_css.AutoSize = True
        Me.out_css.Checked = True
        Me.out_css.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_css.Location = New System.Drawing.Point(172, 52)
        Me.out_css.Name = "out_css"
        Me.out_css.Size = New System.Drawing.Size(51, 19)
        Me.out_css.TabIndex = 49
        Me.out_css.Text = "CSS"
        Me.ToolTip1.SetToolTip(Me.out_css, "Export CSS")
        Me.out_css.UseVisualStyleBackColor = True
        '
        'out_file
        '
        Me.out_file.AutoSize = True
        Me.out_file.Checked = True
        Me.out_file.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_file.Location = New System.Drawing.Point(223, 52)
        Me.out_file.Name = "out_file"
        Me.out_file.Size = New System.Drawing.Size(82, 19)
        Me.out_file.TabIndex = 50
        Me.out_file.Text = "Html Files"
        Me.ToolTip1.SetToolTip(Me.out_file, "Export Html Files")
        Me.out_file.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.out_js1)
        Me.GroupBox1.Controls.Add(Me.out_cs1)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.out_file1)
        Me.GroupBox1.Controls.Add(Me.out_css1)
        Me.GroupBox1.Controls.Add(Me.out_pic1)
        Me.GroupBox1.Controls.Add(Me.txt_copy_path)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Location = New System.Drawing.Point(103, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(523, 79)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Copy:"
        Me.GroupBox1.Visible = False
        '
        'out_js1
        '
        Me.out_js1.AutoSize = True
        Me.out_js1.Location = New System.Drawing.Point(394, 47)
        Me.out_js1.Name = "out_js1"
        Me.out_js1.Size = New System.Drawing.Size(111, 19)
        Me.out_js1.TabIndex = 59
        Me.out_js1.Text = "Javascript Files"
        Me.ToolTip1.SetToolTip(Me.out_js1, "Export JavaScript")
        Me.out_js1.UseVisualStyleBackColor = True
        '
        'out_cs1
        '
        Me.out_cs1.AutoSize = True
        Me.out_cs1.Location = New System.Drawing.Point(307, 47)
        Me.out_cs1.Name = "out_cs1"
        Me.out_cs1.Size = New System.Drawing.Size(73, 19)
        Me.out_cs1.TabIndex = 58
        Me.out_cs1.Text = "CS Files"
        Me.ToolTip1.SetToolTip(Me.out_cs1, "Export  CS Files")
        Me.out_cs1.UseVisualStyleBackColor = True
        Me.out_cs1.Visible = False
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(367, 18)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(47, 25)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "Clear"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'out_file1
        '
        Me.out_file1.AutoSize = True
        Me.out_file1.Location = New System.Drawing.Point(208, 47)
        Me.out_file1.Name = "out_file1"
        Me.out_file1.Size = New System.Drawing.Size(82, 19)
        Me.out_file1.TabIndex = 53
        Me.out_file1.Text = "Html Files"
        Me.ToolTip1.SetToolTip(Me.out_file1, "Export Html Files")
        Me.out_file1.UseVisualStyleBackColor = True
        '
        'out_css1
        '
        Me.out_css1.AutoSize = True
        Me.out_css1.Location = New System.Drawing.Point(151, 47)
        Me.out_css1.Name = "out_css1"
        Me.out_css1.Size = New System.Drawing.Size(51, 19)
        Me.out_css1.TabIndex = 52
        Me.out_css1.Text = "CSS"
        Me.ToolTip1.SetToolTip(Me.out_css1, "Export CSS")
        Me.out_css1.UseVisualStyleBackColor = True
        '
        'out_pic1
        '
        Me.out_pic1.AutoSize = True
        Me.out_pic1.Location = New System.Drawing.Point(76, 47)
        Me.out_pic1.Name = "out_pic1"
        Me.out_pic1.Size = New System.Drawing.Size(68, 19)
        Me.out_pic1.TabIndex = 51
        Me.out_pic1.Text = "Images"
        Me.ToolTip1.SetToolTip(Me.out_pic1, "Export Images")
        Me.out_pic1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(529, 19)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 25)
        Me.Button3.TabIndex = 55
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'is_copy
        '
        Me.is_copy.AutoSize = True
        Me.is_copy.Location = New System.Drawing.Point(526, 52)
        Me.is_copy.Name = "is_copy"
        Me.is_copy.Size = New System.Drawing.Size(67, 19)
        Me.is_copy.TabIndex = 56
        Me.is_copy.Text = "Copy to"
        Me.ToolTip1.SetToolTip(Me.is_copy, "Copy It to Other Directory")
        Me.is_copy.UseVisualStyleBackColor = True
        '
        'out_cs
        '
        Me.out_cs.AutoSize = True
        Me.out_cs.Checked = True
        Me.out_cs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_cs.Location = New System.Drawing.Point(316, 52)
        Me.out_cs.Name = "out_cs"
        Me.out_cs.Size = New System.Drawing.Size(73, 19)
        Me.out_cs.TabIndex = 57
        Me.out_cs.Text = "CS Files"
        Me.ToolTip1.SetToolTip(Me.out_cs, "Export CS Files")
        Me.out_cs.UseVisualStyleBackColor = True
        Me.out_cs.Visible = False
        '
        'out_js
        '
        Me.out_js.AutoSize = True
        Me.out_js.Checked = True
        Me.out_js.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_js.Location = New System.Drawing.Point(397, 52)
        Me.out_js.Name = "out_js"
        Me.out_js.Size = New System.Drawing.Size(111, 19)
        Me.out_js.TabIndex = 58
        Me.out_js.Text = "Javascript Files"
        Me.ToolTip1.SetToolTip(Me.out_js, "Export JavaScript")
        Me.out_js.UseVisualStyleBackColor = True
        '
        'dlg_out_set
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(638, 215)
        Me.Controls.Add(Me.out_js)
        Me.Controls.Add(Me.out_cs)
        Me.Controls.Add(Me.is_copy)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.out_file)
        Me.Controls.Add(Me.out_css)
        Me.Controls.Add(Me.txt_site_path)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.out_pic)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_out_set"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Settings"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents out_pic As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_site_path As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_copy_path As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents out_css As System.Windows.Forms.CheckBox
    Friend WithEvents out_file As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents out_file1 As System.Windows.Forms.CheckBox
    Friend WithEvents out_css1 As System.Windows.Forms.CheckBox
    Friend WithEvents out_pic1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents is_copy As System.Windows.Forms.CheckBox
    Friend WithEvents out_cs As System.Windows.Forms.CheckBox
    Friend WithEvents out_cs1 As System.Windows.Forms.CheckBox
    Public WithEvents out_js1 As System.Windows.Forms.CheckBox
    Public WithEvents out_js As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
