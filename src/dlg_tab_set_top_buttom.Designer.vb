<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_tab_set_top_buttom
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.is_html_tab_caption_not_selected_bg_color = New welvidor.uc_select_color()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_not_selected_bg_img = New welvidor.uc_img_select()
        Me.is_html_tab_caption_not_selected_font_size = New System.Windows.Forms.NumericUpDown()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_not_selected_font_color = New welvidor.uc_select_color()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_not_selected_font_bold = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.is_html_tab_caption_selected_bg_color = New welvidor.uc_select_color()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_selected_bg_img = New welvidor.uc_img_select()
        Me.is_html_tab_caption_selected_font_size = New System.Windows.Forms.NumericUpDown()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_selected_font_bold = New System.Windows.Forms.CheckBox()
        Me.is_html_tab_caption_selected_font_color = New welvidor.uc_select_color()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.is_html_tab_caption_not_selected_font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        CType(Me.is_html_tab_caption_selected_font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(676, 405)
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_bg_color)
        Me.GroupBox3.Controls.Add(Me.Label130)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_bg_img)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_font_size)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_font_color)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.Label75)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_font_bold)
        Me.GroupBox3.Location = New System.Drawing.Point(76, 76)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(257, 85)
        Me.GroupBox3.TabIndex = 80
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "未选中样式"
        '
        'is_html_tab_caption_not_selected_bg_color
        '
        Me.is_html_tab_caption_not_selected_bg_color.AutoSize = True
        Me.is_html_tab_caption_not_selected_bg_color.color = ""
        Me.is_html_tab_caption_not_selected_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_not_selected_bg_color.Location = New System.Drawing.Point(50, 58)
        Me.is_html_tab_caption_not_selected_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_not_selected_bg_color.Name = "is_html_tab_caption_not_selected_bg_color"
        Me.is_html_tab_caption_not_selected_bg_color.Size = New System.Drawing.Size(105, 21)
        Me.is_html_tab_caption_not_selected_bg_color.TabIndex = 74
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label130.Location = New System.Drawing.Point(4, 62)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(47, 12)
        Me.Label130.TabIndex = 73
        Me.Label130.Text = "背景色:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(226, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(17, 12)
        Me.Label33.TabIndex = 72
        Me.Label33.Text = "px"
        '
        'is_html_tab_caption_not_selected_bg_img
        '
        Me.is_html_tab_caption_not_selected_bg_img.AutoSize = True
        Me.is_html_tab_caption_not_selected_bg_img.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_caption_not_selected_bg_img.Location = New System.Drawing.Point(49, 35)
        Me.is_html_tab_caption_not_selected_bg_img.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_not_selected_bg_img.Name = "is_html_tab_caption_not_selected_bg_img"
        Me.is_html_tab_caption_not_selected_bg_img.Size = New System.Drawing.Size(131, 22)
        Me.is_html_tab_caption_not_selected_bg_img.TabIndex = 71
        '
        'is_html_tab_caption_not_selected_font_size
        '
        Me.is_html_tab_caption_not_selected_font_size.Location = New System.Drawing.Point(190, 16)
        Me.is_html_tab_caption_not_selected_font_size.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_not_selected_font_size.Name = "is_html_tab_caption_not_selected_font_size"
        Me.is_html_tab_caption_not_selected_font_size.Size = New System.Drawing.Size(34, 21)
        Me.is_html_tab_caption_not_selected_font_size.TabIndex = 62
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(157, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 12)
        Me.Label35.TabIndex = 58
        Me.Label35.Text = "宽度:"
        '
        'is_html_tab_caption_not_selected_font_color
        '
        Me.is_html_tab_caption_not_selected_font_color.AutoSize = True
        Me.is_html_tab_caption_not_selected_font_color.color = ""
        Me.is_html_tab_caption_not_selected_font_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_not_selected_font_color.Location = New System.Drawing.Point(50, 14)
        Me.is_html_tab_caption_not_selected_font_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_not_selected_font_color.Name = "is_html_tab_caption_not_selected_font_color"
        Me.is_html_tab_caption_not_selected_font_color.Size = New System.Drawing.Size(105, 21)
        Me.is_html_tab_caption_not_selected_font_color.TabIndex = 64
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(4, 40)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(47, 12)
        Me.Label74.TabIndex = 70
        Me.Label74.Text = "背景图:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(16, 20)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(35, 12)
        Me.Label75.TabIndex = 59
        Me.Label75.Text = "颜色:"
        '
        'is_html_tab_caption_not_selected_font_bold
        '
        Me.is_html_tab_caption_not_selected_font_bold.AutoSize = True
        Me.is_html_tab_caption_not_selected_font_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_html_tab_caption_not_selected_font_bold.Location = New System.Drawing.Point(191, 38)
        Me.is_html_tab_caption_not_selected_font_bold.Name = "is_html_tab_caption_not_selected_font_bold"
        Me.is_html_tab_caption_not_selected_font_bold.Size = New System.Drawing.Size(48, 16)
        Me.is_html_tab_caption_not_selected_font_bold.TabIndex = 63
        Me.is_html_tab_caption_not_selected_font_bold.Text = "粗体"
        Me.is_html_tab_caption_not_selected_font_bold.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_bg_color)
        Me.GroupBox15.Controls.Add(Me.Label132)
        Me.GroupBox15.Controls.Add(Me.Label80)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_bg_img)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_font_size)
        Me.GroupBox15.Controls.Add(Me.Label81)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_font_bold)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_font_color)
        Me.GroupBox15.Controls.Add(Me.Label79)
        Me.GroupBox15.Controls.Add(Me.Label76)
        Me.GroupBox15.Location = New System.Drawing.Point(76, 167)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(265, 85)
        Me.GroupBox15.TabIndex = 79
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "选中项样式"
        '
        'is_html_tab_caption_selected_bg_color
        '
        Me.is_html_tab_caption_selected_bg_color.AutoSize = True
        Me.is_html_tab_caption_selected_bg_color.color = ""
        Me.is_html_tab_caption_selected_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_selected_bg_color.Location = New System.Drawing.Point(49, 60)
        Me.is_html_tab_caption_selected_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_selected_bg_color.Name = "is_html_tab_caption_selected_bg_color"
        Me.is_html_tab_caption_selected_bg_color.Size = New System.Drawing.Size(105, 21)
        Me.is_html_tab_caption_selected_bg_color.TabIndex = 76
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label132.Location = New System.Drawing.Point(5, 64)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(47, 12)
        Me.Label132.TabIndex = 75
        Me.Label132.Text = "背景色:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(230, 20)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(17, 12)
        Me.Label80.TabIndex = 72
        Me.Label80.Text = "px"
        '
        'is_html_tab_caption_selected_bg_img
        '
        Me.is_html_tab_caption_selected_bg_img.AutoSize = True
        Me.is_html_tab_caption_selected_bg_img.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_caption_selected_bg_img.Location = New System.Drawing.Point(48, 37)
        Me.is_html_tab_caption_selected_bg_img.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_selected_bg_img.Name = "is_html_tab_caption_selected_bg_img"
        Me.is_html_tab_caption_selected_bg_img.Size = New System.Drawing.Size(128, 22)
        Me.is_html_tab_caption_selected_bg_img.TabIndex = 71
        '
        'is_html_tab_caption_selected_font_size
        '
        Me.is_html_tab_caption_selected_font_size.Location = New System.Drawing.Point(193, 16)
        Me.is_html_tab_caption_selected_font_size.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_selected_font_size.Name = "is_html_tab_caption_selected_font_size"
        Me.is_html_tab_caption_selected_font_size.Size = New System.Drawing.Size(37, 21)
        Me.is_html_tab_caption_selected_font_size.TabIndex = 62
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(159, 20)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(35, 12)
        Me.Label81.TabIndex = 58
        Me.Label81.Text = "宽度:"
        '
        'is_html_tab_caption_selected_font_bold
        '
        Me.is_html_tab_caption_selected_font_bold.AutoSize = True
        Me.is_html_tab_caption_selected_font_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_html_tab_caption_selected_font_bold.Location = New System.Drawing.Point(194, 40)
        Me.is_html_tab_caption_selected_font_bold.Name = "is_html_tab_caption_selected_font_bold"
        Me.is_html_tab_caption_selected_font_bold.Size = New System.Drawing.Size(48, 16)
        Me.is_html_tab_caption_selected_font_bold.TabIndex = 63
        Me.is_html_tab_caption_selected_font_bold.Text = "粗体"
        Me.is_html_tab_caption_selected_font_bold.UseVisualStyleBackColor = True
        '
        'is_html_tab_caption_selected_font_color
        '
        Me.is_html_tab_caption_selected_font_color.AutoSize = True
        Me.is_html_tab_caption_selected_font_color.color = ""
        Me.is_html_tab_caption_selected_font_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_selected_font_color.Location = New System.Drawing.Point(49, 16)
        Me.is_html_tab_caption_selected_font_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_selected_font_color.Name = "is_html_tab_caption_selected_font_color"
        Me.is_html_tab_caption_selected_font_color.Size = New System.Drawing.Size(104, 21)
        Me.is_html_tab_caption_selected_font_color.TabIndex = 64
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label79.Location = New System.Drawing.Point(5, 42)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(47, 12)
        Me.Label79.TabIndex = 70
        Me.Label79.Text = "背景图:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(17, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(35, 12)
        Me.Label76.TabIndex = 59
        Me.Label76.Text = "颜色:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(357, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(461, 369)
        Me.TabControl1.TabIndex = 81
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(453, 343)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "标题栏"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(453, 343)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "标题项"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dlg_tab_set_top_buttom
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(834, 443)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_tab_set_top_buttom"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "dlg_tab_set_top_buttom"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.is_html_tab_caption_not_selected_font_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.is_html_tab_caption_selected_font_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents is_html_tab_caption_not_selected_bg_color As welvidor.uc_select_color
    Public WithEvents Label130 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_not_selected_bg_img As welvidor.uc_img_select
    Public WithEvents is_html_tab_caption_not_selected_font_size As System.Windows.Forms.NumericUpDown
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_not_selected_font_color As welvidor.uc_select_color
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label75 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_not_selected_font_bold As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Public WithEvents is_html_tab_caption_selected_bg_color As welvidor.uc_select_color
    Public WithEvents Label132 As System.Windows.Forms.Label
    Public WithEvents Label80 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_selected_bg_img As welvidor.uc_img_select
    Public WithEvents is_html_tab_caption_selected_font_size As System.Windows.Forms.NumericUpDown
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_selected_font_bold As System.Windows.Forms.CheckBox
    Public WithEvents is_html_tab_caption_selected_font_color As welvidor.uc_select_color
    Public WithEvents Label79 As System.Windows.Forms.Label
    Public WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
End Class
