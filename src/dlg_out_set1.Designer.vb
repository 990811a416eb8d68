<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_out_set1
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.out_pic = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_site_path = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_code_path = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.out_css = New System.Windows.Forms.CheckBox()
        Me.out_html = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.out_code = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.out_html1 = New System.Windows.Forms.CheckBox()
        Me.out_css1 = New System.Windows.Forms.CheckBox()
        Me.txt_copy_path = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.out_pic1 = New System.Windows.Forms.CheckBox()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(437, 204)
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
        'out_pic
        '
        Me.out_pic.AutoSize = True
        Me.out_pic.Checked = True
        Me.out_pic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_pic.Location = New System.Drawing.Point(179, 49)
        Me.out_pic.Name = "out_pic"
        Me.out_pic.Size = New System.Drawing.Size(105, 19)
        Me.out_pic.TabIndex = 1
        Me.out_pic.Text = "Export Images"
        Me.ToolTip1.SetToolTip(Me.out_pic, "Export Images")
        Me.out_pic.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Static Files Export Path:"
        '
        'txt_site_path
        '
        Me.txt_site_path.Location = New System.Drawing.Point(178, 21)
        Me.txt_site_path.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_site_path.Name = "txt_site_path"
        Me.txt_site_path.Size = New System.Drawing.Size(299, 21)
        Me.txt_site_path.TabIndex = 44
        '
        'Button8
        '
        Me.Button8.AutoSize = True
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(479, 21)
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
        Me.Label2.Location = New System.Drawing.Point(18, 159)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 15)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Program Files Export Path:"
        '
        'txt_code_path
        '
        Me.txt_code_path.Location = New System.Drawing.Point(178, 156)
        Me.txt_code_path.Name = "txt_code_path"
        Me.txt_code_path.Size = New System.Drawing.Size(299, 21)
        Me.txt_code_path.TabIndex = 47
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(479, 155)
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
        Me.out_css.Location = New System.Drawing.Point(289, 49)
        Me.out_css.Name = "out_css"
        Me.out_css.Size = New System.Drawing.Size(88, 19)
        Me.out_css.TabIndex = 49
        Me.out_css.Text = "Export CSS"
        Me.ToolTip1.SetToolTip(Me.out_css, "Export CSS")
        Me.out_css.UseVisualStyleBackColor = True
        '
        'out_html
        '
        Me.out_html.AutoSize = True
        Me.out_html.Checked = True
        Me.out_html.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_html.Location = New System.Drawing.Point(381, 49)
        Me.out_html.Name = "out_html"
        Me.out_html.Size = New System.Drawing.Size(118, 19)
        Me.out_html.TabIndex = 50
        Me.out_html.Text = "Export HTML File"
        Me.ToolTip1.SetToolTip(Me.out_html, "Export HTML File")
        Me.out_html.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(531, 155)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(47, 25)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "Clear"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(531, 21)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(47, 25)
        Me.Button3.TabIndex = 55
        Me.Button3.Text = "Clear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'out_code
        '
        Me.out_code.AutoSize = True
        Me.out_code.Checked = True
        Me.out_code.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_code.Location = New System.Drawing.Point(179, 183)
        Me.out_code.Name = "out_code"
        Me.out_code.Size = New System.Drawing.Size(141, 19)
        Me.out_code.TabIndex = 57
        Me.out_code.Text = "Export Program Files"
        Me.out_code.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.out_html1)
        Me.GroupBox1.Controls.Add(Me.out_css1)
        Me.GroupBox1.Controls.Add(Me.txt_copy_path)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.out_pic1)
        Me.GroupBox1.Location = New System.Drawing.Point(178, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 68)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Copy It to:"
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(353, 19)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(47, 25)
        Me.Button4.TabIndex = 62
        Me.Button4.Text = "Clear"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'out_html1
        '
        Me.out_html1.AutoSize = True
        Me.out_html1.Checked = True
        Me.out_html1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_html1.Location = New System.Drawing.Point(243, 47)
        Me.out_html1.Name = "out_html1"
        Me.out_html1.Size = New System.Drawing.Size(112, 19)
        Me.out_html1.TabIndex = 61
        Me.out_html1.Text = "Copy HTML File"
        Me.out_html1.UseVisualStyleBackColor = True
        '
        'out_css1
        '
        Me.out_css1.AutoSize = True
        Me.out_css1.Checked = True
        Me.out_css1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_css1.Location = New System.Drawing.Point(154, 47)
        Me.out_css1.Name = "out_css1"
        Me.out_css1.Size = New System.Drawing.Size(82, 19)
        Me.out_css1.TabIndex = 60
        Me.out_css1.Text = "Copy CSS"
        Me.out_css1.UseVisualStyleBackColor = True
        '
        'txt_copy_path
        '
        Me.txt_copy_path.Location = New System.Drawing.Point(47, 21)
        Me.txt_copy_path.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txt_copy_path.Name = "txt_copy_path"
        Me.txt_copy_path.Size = New System.Drawing.Size(252, 21)
        Me.txt_copy_path.TabIndex = 58
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(301, 19)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(51, 25)
        Me.Button5.TabIndex = 59
        Me.Button5.Text = "Select"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 15)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Path:"
        '
        'out_pic1
        '
        Me.out_pic1.AutoSize = True
        Me.out_pic1.Checked = True
        Me.out_pic1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.out_pic1.Location = New System.Drawing.Point(47, 47)
        Me.out_pic1.Name = "out_pic1"
        Me.out_pic1.Size = New System.Drawing.Size(99, 19)
        Me.out_pic1.TabIndex = 56
        Me.out_pic1.Text = "Copy Images"
        Me.out_pic1.UseVisualStyleBackColor = True
        '
        'dlg_out_set1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(599, 246)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.out_code)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.out_html)
        Me.Controls.Add(Me.out_css)
        Me.Controls.Add(Me.txt_code_path)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_site_path)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.out_pic)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_out_set1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Out Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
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
    Friend WithEvents txt_code_path As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents out_css As System.Windows.Forms.CheckBox
    Friend WithEvents out_html As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents out_code As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents out_html1 As System.Windows.Forms.CheckBox
    Friend WithEvents out_css1 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_copy_path As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents out_pic1 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
