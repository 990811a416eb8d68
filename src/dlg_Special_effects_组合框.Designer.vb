<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg_Special_effects_组合框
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.is_menu_height = New System.Windows.Forms.TextBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.is_menu_width = New System.Windows.Forms.NumericUpDown
        Me.Label99 = New System.Windows.Forms.Label
        Me.is_menu_bg = New welvidor.uc_img_select
        Me.is_menu_bg_color = New welvidor.uc_select_color
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.is_menu_text_align = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.is_menu_font_size = New System.Windows.Forms.NumericUpDown
        Me.Label45 = New System.Windows.Forms.Label
        Me.is_menu_color = New welvidor.uc_select_color
        Me.Label100 = New System.Windows.Forms.Label
        Me.is_menu_font_bold = New System.Windows.Forms.CheckBox
        Me.is_menu_space_bg_height = New System.Windows.Forms.NumericUpDown
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.is_menu_space_bg = New welvidor.uc_img_select
        Me.Label101 = New System.Windows.Forms.Label
        Me.is_menu_border_width = New System.Windows.Forms.NumericUpDown
        Me.is_menu_border_color = New welvidor.uc_select_color
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.is_menu_content = New System.Windows.Forms.TextBox
        Me.bt_menu_content_item = New System.Windows.Forms.Button
        Me.item_bg_img = New welvidor.uc_img_select
        Me.item_bg_color = New welvidor.uc_select_color
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.line_height = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.item_select_bg_img = New welvidor.uc_img_select
        Me.Label1 = New System.Windows.Forms.Label
        Me.item_select_bg_color = New welvidor.uc_select_color
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.is_menu_space_bg_color = New welvidor.uc_select_color
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.is_menu_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_space_bg_height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_border_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.line_height, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(742, 404)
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
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(568, 26)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(19, 15)
        Me.Label74.TabIndex = 110
        Me.Label74.Text = "px"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(717, 26)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 15)
        Me.Label35.TabIndex = 109
        Me.Label35.Text = "px"
        '
        'is_menu_height
        '
        Me.is_menu_height.Location = New System.Drawing.Point(674, 23)
        Me.is_menu_height.Name = "is_menu_height"
        Me.is_menu_height.Size = New System.Drawing.Size(43, 21)
        Me.is_menu_height.TabIndex = 107
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(596, 26)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(79, 15)
        Me.Label118.TabIndex = 106
        Me.Label118.Text = "Menu Height:"
        '
        'is_menu_width
        '
        Me.is_menu_width.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.is_menu_width.Location = New System.Drawing.Point(520, 23)
        Me.is_menu_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_menu_width.Name = "is_menu_width"
        Me.is_menu_width.Size = New System.Drawing.Size(47, 21)
        Me.is_menu_width.TabIndex = 105
        Me.is_menu_width.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(446, 26)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(74, 15)
        Me.Label99.TabIndex = 104
        Me.Label99.Text = "Menu Width:"
        '
        'is_menu_bg
        '
        Me.is_menu_bg.AutoSize = True
        Me.is_menu_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_bg.Location = New System.Drawing.Point(336, 22)
        Me.is_menu_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_bg.Name = "is_menu_bg"
        Me.is_menu_bg.Size = New System.Drawing.Size(102, 22)
        Me.is_menu_bg.TabIndex = 111
        '
        'is_menu_bg_color
        '
        Me.is_menu_bg_color.color = ""
        Me.is_menu_bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_bg_color.Location = New System.Drawing.Point(125, 23)
        Me.is_menu_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_bg_color.Name = "is_menu_bg_color"
        Me.is_menu_bg_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_bg_color.TabIndex = 112
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(17, 26)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(109, 15)
        Me.Label44.TabIndex = 103
        Me.Label44.Text = "Background Color:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(222, 26)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(117, 15)
        Me.Label33.TabIndex = 108
        Me.Label33.Text = "Background Picture:"
        '
        'is_menu_text_align
        '
        Me.is_menu_text_align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_menu_text_align.FormattingEnabled = True
        Me.is_menu_text_align.Items.AddRange(New Object() {"默认", "居左", "居中", "居右"})
        Me.is_menu_text_align.Location = New System.Drawing.Point(647, 48)
        Me.is_menu_text_align.Name = "is_menu_text_align"
        Me.is_menu_text_align.Size = New System.Drawing.Size(73, 23)
        Me.is_menu_text_align.TabIndex = 63
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(558, 52)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(91, 15)
        Me.Label38.TabIndex = 62
        Me.Label38.Text = "Font Alignment:"
        '
        'is_menu_font_size
        '
        Me.is_menu_font_size.Location = New System.Drawing.Point(791, 22)
        Me.is_menu_font_size.Name = "is_menu_font_size"
        Me.is_menu_font_size.Size = New System.Drawing.Size(47, 21)
        Me.is_menu_font_size.TabIndex = 55
        Me.is_menu_font_size.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(729, 25)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(60, 15)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = "Font Size:"
        '
        'is_menu_color
        '
        Me.is_menu_color.color = ""
        Me.is_menu_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_color.Location = New System.Drawing.Point(624, 22)
        Me.is_menu_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_color.Name = "is_menu_color"
        Me.is_menu_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_color.TabIndex = 56
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(558, 25)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(67, 15)
        Me.Label100.TabIndex = 61
        Me.Label100.Text = "Font Color:"
        '
        'is_menu_font_bold
        '
        Me.is_menu_font_bold.AutoSize = True
        Me.is_menu_font_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_menu_font_bold.Location = New System.Drawing.Point(790, 50)
        Me.is_menu_font_bold.Name = "is_menu_font_bold"
        Me.is_menu_font_bold.Size = New System.Drawing.Size(51, 19)
        Me.is_menu_font_bold.TabIndex = 56
        Me.is_menu_font_bold.Text = "Bold"
        Me.is_menu_font_bold.UseVisualStyleBackColor = True
        '
        'is_menu_space_bg_height
        '
        Me.is_menu_space_bg_height.Location = New System.Drawing.Point(537, 16)
        Me.is_menu_space_bg_height.Name = "is_menu_space_bg_height"
        Me.is_menu_space_bg_height.Size = New System.Drawing.Size(47, 21)
        Me.is_menu_space_bg_height.TabIndex = 87
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(584, 19)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(19, 15)
        Me.Label102.TabIndex = 88
        Me.Label102.Text = "px"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(444, 19)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(94, 15)
        Me.Label106.TabIndex = 86
        Me.Label106.Text = "Spacing Height:"
        '
        'is_menu_space_bg
        '
        Me.is_menu_space_bg.AutoSize = True
        Me.is_menu_space_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_space_bg.Location = New System.Drawing.Point(124, 15)
        Me.is_menu_space_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_space_bg.Name = "is_menu_space_bg"
        Me.is_menu_space_bg.Size = New System.Drawing.Size(91, 22)
        Me.is_menu_space_bg.TabIndex = 89
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(78, 19)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(48, 15)
        Me.Label101.TabIndex = 84
        Me.Label101.Text = "Picture:"
        '
        'is_menu_border_width
        '
        Me.is_menu_border_width.Location = New System.Drawing.Point(338, 51)
        Me.is_menu_border_width.Name = "is_menu_border_width"
        Me.is_menu_border_width.Size = New System.Drawing.Size(47, 21)
        Me.is_menu_border_width.TabIndex = 44
        '
        'is_menu_border_color
        '
        Me.is_menu_border_color.color = ""
        Me.is_menu_border_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_border_color.Location = New System.Drawing.Point(125, 51)
        Me.is_menu_border_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_border_color.Name = "is_menu_border_color"
        Me.is_menu_border_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_border_color.TabIndex = 45
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(385, 54)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(19, 15)
        Me.Label103.TabIndex = 44
        Me.Label103.Text = "px"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(258, 54)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(81, 15)
        Me.Label104.TabIndex = 43
        Me.Label104.Text = "Border Width:"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(46, 54)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(80, 15)
        Me.Label105.TabIndex = 39
        Me.Label105.Text = "Border Color:"
        '
        'is_menu_content
        '
        Me.is_menu_content.Location = New System.Drawing.Point(13, 43)
        Me.is_menu_content.Multiline = True
        Me.is_menu_content.Name = "is_menu_content"
        Me.is_menu_content.ReadOnly = True
        Me.is_menu_content.Size = New System.Drawing.Size(825, 48)
        Me.is_menu_content.TabIndex = 117
        '
        'bt_menu_content_item
        '
        Me.bt_menu_content_item.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_item.Location = New System.Drawing.Point(13, 20)
        Me.bt_menu_content_item.Name = "bt_menu_content_item"
        Me.bt_menu_content_item.Size = New System.Drawing.Size(77, 20)
        Me.bt_menu_content_item.TabIndex = 116
        Me.bt_menu_content_item.Text = "Menu Option Settings"
        Me.bt_menu_content_item.UseVisualStyleBackColor = True
        '
        'item_bg_img
        '
        Me.item_bg_img.AutoSize = True
        Me.item_bg_img.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.item_bg_img.Location = New System.Drawing.Point(438, 21)
        Me.item_bg_img.Margin = New System.Windows.Forms.Padding(0)
        Me.item_bg_img.Name = "item_bg_img"
        Me.item_bg_img.Size = New System.Drawing.Size(102, 22)
        Me.item_bg_img.TabIndex = 111
        '
        'item_bg_color
        '
        Me.item_bg_color.color = ""
        Me.item_bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.item_bg_color.Location = New System.Drawing.Point(170, 22)
        Me.item_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.item_bg_color.Name = "item_bg_color"
        Me.item_bg_color.Size = New System.Drawing.Size(91, 21)
        Me.item_bg_color.TabIndex = 112
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(18, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 15)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Default Background Color:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(284, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(156, 15)
        Me.Label6.TabIndex = 108
        Me.Label6.Text = "Default Background Image:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.line_height)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.is_menu_text_align)
        Me.GroupBox1.Controls.Add(Me.item_select_bg_img)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.is_menu_font_bold)
        Me.GroupBox1.Controls.Add(Me.item_select_bg_color)
        Me.GroupBox1.Controls.Add(Me.is_menu_font_size)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.is_menu_color)
        Me.GroupBox1.Controls.Add(Me.item_bg_img)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.item_bg_color)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label100)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 158)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(867, 108)
        Me.GroupBox1.TabIndex = 125
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Menu Option Background"
        '
        'line_height
        '
        Me.line_height.Location = New System.Drawing.Point(170, 75)
        Me.line_height.Name = "line_height"
        Me.line_height.Size = New System.Drawing.Size(47, 21)
        Me.line_height.TabIndex = 118
        Me.line_height.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(217, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 15)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "px"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(51, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 15)
        Me.Label4.TabIndex = 117
        Me.Label4.Text = "Menu Option Height:"
        '
        'item_select_bg_img
        '
        Me.item_select_bg_img.AutoSize = True
        Me.item_select_bg_img.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.item_select_bg_img.Location = New System.Drawing.Point(438, 48)
        Me.item_select_bg_img.Margin = New System.Windows.Forms.Padding(0)
        Me.item_select_bg_img.Name = "item_select_bg_img"
        Me.item_select_bg_img.Size = New System.Drawing.Size(102, 22)
        Me.item_select_bg_img.TabIndex = 115
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(275, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 15)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Selected Background Image:"
        '
        'item_select_bg_color
        '
        Me.item_select_bg_color.color = ""
        Me.item_select_bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.item_select_bg_color.Location = New System.Drawing.Point(170, 49)
        Me.item_select_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.item_select_bg_color.Name = "item_select_bg_color"
        Me.item_select_bg_color.Size = New System.Drawing.Size(91, 21)
        Me.item_select_bg_color.TabIndex = 116
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(9, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 15)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Selected Background Color:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.is_menu_content)
        Me.GroupBox2.Controls.Add(Me.bt_menu_content_item)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 282)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(867, 100)
        Me.GroupBox2.TabIndex = 126
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Menu Option Collection"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.is_menu_space_bg_color)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.is_menu_space_bg_height)
        Me.GroupBox3.Controls.Add(Me.is_menu_space_bg)
        Me.GroupBox3.Controls.Add(Me.Label102)
        Me.GroupBox3.Controls.Add(Me.Label101)
        Me.GroupBox3.Controls.Add(Me.Label106)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 107)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(867, 42)
        Me.GroupBox3.TabIndex = 127
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Menu Spacing"
        '
        'is_menu_space_bg_color
        '
        Me.is_menu_space_bg_color.color = ""
        Me.is_menu_space_bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_space_bg_color.Location = New System.Drawing.Point(337, 16)
        Me.is_menu_space_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_space_bg_color.Name = "is_menu_space_bg_color"
        Me.is_menu_space_bg_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_space_bg_color.TabIndex = 114
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(229, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 15)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "Background Color:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label74)
        Me.GroupBox4.Controls.Add(Me.is_menu_border_width)
        Me.GroupBox4.Controls.Add(Me.is_menu_border_color)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label103)
        Me.GroupBox4.Controls.Add(Me.Label104)
        Me.GroupBox4.Controls.Add(Me.is_menu_height)
        Me.GroupBox4.Controls.Add(Me.Label105)
        Me.GroupBox4.Controls.Add(Me.is_menu_width)
        Me.GroupBox4.Controls.Add(Me.Label118)
        Me.GroupBox4.Controls.Add(Me.is_menu_bg_color)
        Me.GroupBox4.Controls.Add(Me.is_menu_bg)
        Me.GroupBox4.Controls.Add(Me.Label99)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Location = New System.Drawing.Point(17, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(868, 84)
        Me.GroupBox4.TabIndex = 128
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Overall Settings"
        '
        'dlg_Special_effects_组合框
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(902, 443)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg_Special_effects_组合框"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Special Effect—ComboBox"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.is_menu_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_font_size, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_space_bg_height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_border_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.line_height, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents is_menu_height As System.Windows.Forms.TextBox
    Public WithEvents Label118 As System.Windows.Forms.Label
    Public WithEvents is_menu_width As System.Windows.Forms.NumericUpDown
    Public WithEvents Label99 As System.Windows.Forms.Label
    Public WithEvents is_menu_bg As welvidor.uc_img_select
    Public WithEvents is_menu_bg_color As welvidor.uc_select_color
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents is_menu_text_align As System.Windows.Forms.ComboBox
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents is_menu_font_size As System.Windows.Forms.NumericUpDown
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents is_menu_color As welvidor.uc_select_color
    Public WithEvents Label100 As System.Windows.Forms.Label
    Public WithEvents is_menu_font_bold As System.Windows.Forms.CheckBox
    Public WithEvents is_menu_space_bg_height As System.Windows.Forms.NumericUpDown
    Public WithEvents Label102 As System.Windows.Forms.Label
    Public WithEvents Label106 As System.Windows.Forms.Label
    Public WithEvents is_menu_space_bg As welvidor.uc_img_select
    Public WithEvents Label101 As System.Windows.Forms.Label
    Public WithEvents is_menu_border_width As System.Windows.Forms.NumericUpDown
    Public WithEvents is_menu_border_color As welvidor.uc_select_color
    Public WithEvents Label103 As System.Windows.Forms.Label
    Public WithEvents Label104 As System.Windows.Forms.Label
    Public WithEvents Label105 As System.Windows.Forms.Label
    Public WithEvents is_menu_content As System.Windows.Forms.TextBox
    Public WithEvents bt_menu_content_item As System.Windows.Forms.Button
    Public WithEvents item_bg_img As welvidor.uc_img_select
    Public WithEvents item_bg_color As welvidor.uc_select_color
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents item_select_bg_img As welvidor.uc_img_select
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents item_select_bg_color As welvidor.uc_select_color
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents line_height As System.Windows.Forms.NumericUpDown
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents is_menu_space_bg_color As welvidor.uc_select_color
    Public WithEvents Label7 As System.Windows.Forms.Label

End Class
