<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_ctrl_menu
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.bt_menu_content_html = New System.Windows.Forms.Button()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.font_margin_left = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.is_menu_text_align = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.is_menu_font_size = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.is_menu_color = New welvidor.uc_select_color()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.is_menu_font_bold = New System.Windows.Forms.CheckBox()
        Me.is_menu_Direction = New System.Windows.Forms.ComboBox()
        Me.is_menu_height = New System.Windows.Forms.TextBox()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.is_menu_html_content1 = New System.Windows.Forms.RadioButton()
        Me.is_menu_html_content = New System.Windows.Forms.RadioButton()
        Me.bt_menu_content_data = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.is_menu_space_bg_height = New System.Windows.Forms.NumericUpDown()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.is_menu_space_bg = New welvidor.uc_img_select()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.is_menu_border_width = New System.Windows.Forms.NumericUpDown()
        Me.is_menu_border_color = New welvidor.uc_select_color()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.is_menu_width = New System.Windows.Forms.NumericUpDown()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.is_menu_content = New System.Windows.Forms.TextBox()
        Me.bt_menu_content_item = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.is_menu = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.padding_bottom = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.padding_right = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.padding_top = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.margin_top = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.padding_left = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.margin_left = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.is_menu_bg_color = New welvidor.uc_select_color()
        Me.is_menu_bg = New welvidor.uc_img_select()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.is_menu_over_bg = New welvidor.uc_img_select()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.is_menu_over_color = New welvidor.uc_select_color()
        Me.Panel13.SuspendLayout()
        CType(Me.font_margin_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.is_menu_space_bg_height, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.is_menu_border_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_menu_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.padding_bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.padding_right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.padding_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.margin_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.padding_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.margin_left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_menu_content_html
        '
        Me.bt_menu_content_html.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_html.Location = New System.Drawing.Point(523, 29)
        Me.bt_menu_content_html.Name = "bt_menu_content_html"
        Me.bt_menu_content_html.Size = New System.Drawing.Size(65, 23)
        Me.bt_menu_content_html.TabIndex = 122
        Me.bt_menu_content_html.Text = "HTML"
        Me.bt_menu_content_html.UseVisualStyleBackColor = True
        Me.bt_menu_content_html.Visible = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(307, 11)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(19, 14)
        Me.Label74.TabIndex = 121
        Me.Label74.Text = "px"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(439, 11)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 14)
        Me.Label35.TabIndex = 120
        Me.Label35.Text = "px"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel13.Controls.Add(Me.Label16)
        Me.Panel13.Controls.Add(Me.font_margin_left)
        Me.Panel13.Controls.Add(Me.Label17)
        Me.Panel13.Controls.Add(Me.Label4)
        Me.Panel13.Controls.Add(Me.is_menu_text_align)
        Me.Panel13.Controls.Add(Me.Label38)
        Me.Panel13.Controls.Add(Me.is_menu_font_size)
        Me.Panel13.Controls.Add(Me.Label45)
        Me.Panel13.Controls.Add(Me.is_menu_color)
        Me.Panel13.Controls.Add(Me.Label100)
        Me.Panel13.Controls.Add(Me.is_menu_font_bold)
        Me.Panel13.Location = New System.Drawing.Point(4, 244)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(598, 53)
        Me.Panel13.TabIndex = 119
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(324, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(19, 14)
        Me.Label16.TabIndex = 133
        Me.Label16.Text = "px"
        '
        'font_margin_left
        '
        Me.font_margin_left.Location = New System.Drawing.Point(276, 28)
        Me.font_margin_left.Name = "font_margin_left"
        Me.font_margin_left.Size = New System.Drawing.Size(47, 20)
        Me.font_margin_left.TabIndex = 132
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(202, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 14)
        Me.Label17.TabIndex = 131
        Me.Label17.Text = "Marging Left:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(324, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 14)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "px"
        '
        'is_menu_text_align
        '
        Me.is_menu_text_align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_menu_text_align.FormattingEnabled = True
        Me.is_menu_text_align.Items.AddRange(New Object() {"", "Left", "Center", "Right"})
        Me.is_menu_text_align.Location = New System.Drawing.Point(77, 27)
        Me.is_menu_text_align.Name = "is_menu_text_align"
        Me.is_menu_text_align.Size = New System.Drawing.Size(91, 22)
        Me.is_menu_text_align.TabIndex = 63
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(35, 31)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 14)
        Me.Label38.TabIndex = 62
        Me.Label38.Text = "Align:"
        '
        'is_menu_font_size
        '
        Me.is_menu_font_size.Location = New System.Drawing.Point(276, 4)
        Me.is_menu_font_size.Name = "is_menu_font_size"
        Me.is_menu_font_size.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_font_size.TabIndex = 55
        Me.is_menu_font_size.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(219, 7)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(55, 14)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = "Font Size:"
        '
        'is_menu_color
        '
        Me.is_menu_color.color = ""
        Me.is_menu_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_color.Location = New System.Drawing.Point(77, 4)
        Me.is_menu_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_color.Name = "is_menu_color"
        Me.is_menu_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_color.TabIndex = 56
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(8, 7)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(59, 14)
        Me.Label100.TabIndex = 61
        Me.Label100.Text = "Font Color:"
        '
        'is_menu_font_bold
        '
        Me.is_menu_font_bold.AutoSize = True
        Me.is_menu_font_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_menu_font_bold.Location = New System.Drawing.Point(396, 5)
        Me.is_menu_font_bold.Name = "is_menu_font_bold"
        Me.is_menu_font_bold.Size = New System.Drawing.Size(47, 18)
        Me.is_menu_font_bold.TabIndex = 56
        Me.is_menu_font_bold.Text = "Bold"
        Me.is_menu_font_bold.UseVisualStyleBackColor = True
        '
        'is_menu_Direction
        '
        Me.is_menu_Direction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_menu_Direction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.is_menu_Direction.FormattingEnabled = True
        Me.is_menu_Direction.Items.AddRange(New Object() {"Horizontal Direction", "Vertical Direction"})
        Me.is_menu_Direction.Location = New System.Drawing.Point(56, 7)
        Me.is_menu_Direction.Name = "is_menu_Direction"
        Me.is_menu_Direction.Size = New System.Drawing.Size(146, 22)
        Me.is_menu_Direction.TabIndex = 117
        '
        'is_menu_height
        '
        Me.is_menu_height.Location = New System.Drawing.Point(396, 7)
        Me.is_menu_height.Name = "is_menu_height"
        Me.is_menu_height.Size = New System.Drawing.Size(43, 20)
        Me.is_menu_height.TabIndex = 115
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(351, 11)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(40, 14)
        Me.Label118.TabIndex = 114
        Me.Label118.Text = "Height:"
        '
        'is_menu_html_content1
        '
        Me.is_menu_html_content1.AutoSize = True
        Me.is_menu_html_content1.Location = New System.Drawing.Point(136, 9)
        Me.is_menu_html_content1.Name = "is_menu_html_content1"
        Me.is_menu_html_content1.Size = New System.Drawing.Size(92, 18)
        Me.is_menu_html_content1.TabIndex = 113
        Me.is_menu_html_content1.TabStop = True
        Me.is_menu_html_content1.Text = "HTML Content"
        Me.is_menu_html_content1.UseVisualStyleBackColor = True
        '
        'is_menu_html_content
        '
        Me.is_menu_html_content.AutoSize = True
        Me.is_menu_html_content.Location = New System.Drawing.Point(5, 9)
        Me.is_menu_html_content.Name = "is_menu_html_content"
        Me.is_menu_html_content.Size = New System.Drawing.Size(113, 18)
        Me.is_menu_html_content.TabIndex = 112
        Me.is_menu_html_content.TabStop = True
        Me.is_menu_html_content.Text = "Menu Item Content"
        Me.is_menu_html_content.UseVisualStyleBackColor = True
        '
        'bt_menu_content_data
        '
        Me.bt_menu_content_data.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_data.Location = New System.Drawing.Point(455, 54)
        Me.bt_menu_content_data.Name = "bt_menu_content_data"
        Me.bt_menu_content_data.Size = New System.Drawing.Size(133, 23)
        Me.bt_menu_content_data.TabIndex = 111
        Me.bt_menu_content_data.Text = "From Database"
        Me.bt_menu_content_data.UseVisualStyleBackColor = True
        Me.bt_menu_content_data.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.is_menu_space_bg_height)
        Me.Panel3.Controls.Add(Me.Label102)
        Me.Panel3.Controls.Add(Me.Label106)
        Me.Panel3.Controls.Add(Me.is_menu_space_bg)
        Me.Panel3.Controls.Add(Me.Label101)
        Me.Panel3.Location = New System.Drawing.Point(4, 335)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(598, 30)
        Me.Panel3.TabIndex = 110
        '
        'is_menu_space_bg_height
        '
        Me.is_menu_space_bg_height.Location = New System.Drawing.Point(277, 5)
        Me.is_menu_space_bg_height.Name = "is_menu_space_bg_height"
        Me.is_menu_space_bg_height.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_space_bg_height.TabIndex = 87
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(324, 8)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(19, 14)
        Me.Label102.TabIndex = 88
        Me.Label102.Text = "px"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(202, 8)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(74, 14)
        Me.Label106.TabIndex = 86
        Me.Label106.Text = "Space Height:"
        '
        'is_menu_space_bg
        '
        Me.is_menu_space_bg.AutoSize = True
        Me.is_menu_space_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_space_bg.Location = New System.Drawing.Point(75, 4)
        Me.is_menu_space_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_space_bg.Name = "is_menu_space_bg"
        Me.is_menu_space_bg.Size = New System.Drawing.Size(91, 22)
        Me.is_menu_space_bg.TabIndex = 89
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(1, 8)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(72, 14)
        Me.Label101.TabIndex = 84
        Me.Label101.Text = "Space Image:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.is_menu_border_width)
        Me.Panel2.Controls.Add(Me.is_menu_border_color)
        Me.Panel2.Controls.Add(Me.Label103)
        Me.Panel2.Controls.Add(Me.Label104)
        Me.Panel2.Controls.Add(Me.Label105)
        Me.Panel2.Location = New System.Drawing.Point(4, 301)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(598, 30)
        Me.Panel2.TabIndex = 109
        '
        'is_menu_border_width
        '
        Me.is_menu_border_width.Location = New System.Drawing.Point(277, 5)
        Me.is_menu_border_width.Name = "is_menu_border_width"
        Me.is_menu_border_width.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_border_width.TabIndex = 44
        '
        'is_menu_border_color
        '
        Me.is_menu_border_color.color = ""
        Me.is_menu_border_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_border_color.Location = New System.Drawing.Point(76, 5)
        Me.is_menu_border_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_border_color.Name = "is_menu_border_color"
        Me.is_menu_border_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_border_color.TabIndex = 45
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(324, 8)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(19, 14)
        Me.Label103.TabIndex = 44
        Me.Label103.Text = "px"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(202, 8)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(73, 14)
        Me.Label104.TabIndex = 43
        Me.Label104.Text = "Border Width:"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(6, 8)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(71, 14)
        Me.Label105.TabIndex = 39
        Me.Label105.Text = "Border Color:"
        '
        'is_menu_width
        '
        Me.is_menu_width.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.is_menu_width.Location = New System.Drawing.Point(259, 7)
        Me.is_menu_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_menu_width.Name = "is_menu_width"
        Me.is_menu_width.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_width.TabIndex = 108
        Me.is_menu_width.Value = New Decimal(New Integer() {130, 0, 0, 0})
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(221, 11)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(37, 14)
        Me.Label99.TabIndex = 107
        Me.Label99.Text = "Width:"
        '
        'is_menu_content
        '
        Me.is_menu_content.Location = New System.Drawing.Point(4, 30)
        Me.is_menu_content.Multiline = True
        Me.is_menu_content.Name = "is_menu_content"
        Me.is_menu_content.Size = New System.Drawing.Size(386, 48)
        Me.is_menu_content.TabIndex = 105
        '
        'bt_menu_content_item
        '
        Me.bt_menu_content_item.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_item.Location = New System.Drawing.Point(392, 30)
        Me.bt_menu_content_item.Name = "bt_menu_content_item"
        Me.bt_menu_content_item.Size = New System.Drawing.Size(62, 48)
        Me.bt_menu_content_item.TabIndex = 104
        Me.bt_menu_content_item.Text = "Menu Item Settings"
        Me.bt_menu_content_item.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(3, 11)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 14)
        Me.Label34.TabIndex = 118
        Me.Label34.Text = "Direction:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(3, 36)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(96, 14)
        Me.Label44.TabIndex = 106
        Me.Label44.Text = "Background Color:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(221, 36)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 14)
        Me.Label33.TabIndex = 116
        Me.Label33.Text = "Background Image:"
        '
        'is_menu
        '
        Me.is_menu.AutoSize = True
        Me.is_menu.ForeColor = System.Drawing.Color.Red
        Me.is_menu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_menu.Location = New System.Drawing.Point(4, 7)
        Me.is_menu.Name = "is_menu"
        Me.is_menu.Size = New System.Drawing.Size(144, 18)
        Me.is_menu.TabIndex = 103
        Me.is_menu.Text = "Set as Drop-down Menu"
        Me.is_menu.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.padding_bottom)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.padding_right)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.padding_top)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.margin_top)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.padding_left)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.margin_left)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.is_menu_Direction)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label74)
        Me.Panel1.Controls.Add(Me.is_menu_height)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.is_menu_width)
        Me.Panel1.Controls.Add(Me.Label118)
        Me.Panel1.Controls.Add(Me.is_menu_bg_color)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Controls.Add(Me.is_menu_bg)
        Me.Panel1.Controls.Add(Me.Label99)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Location = New System.Drawing.Point(4, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(599, 110)
        Me.Panel1.TabIndex = 125
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(519, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(19, 14)
        Me.Label12.TabIndex = 142
        Me.Label12.Text = "px"
        '
        'padding_bottom
        '
        Me.padding_bottom.Location = New System.Drawing.Point(471, 83)
        Me.padding_bottom.Name = "padding_bottom"
        Me.padding_bottom.Size = New System.Drawing.Size(47, 20)
        Me.padding_bottom.TabIndex = 141
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(379, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 14)
        Me.Label13.TabIndex = 140
        Me.Label13.Text = "Padding Bottom:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(519, 63)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 14)
        Me.Label14.TabIndex = 139
        Me.Label14.Text = "px"
        '
        'padding_right
        '
        Me.padding_right.Location = New System.Drawing.Point(471, 60)
        Me.padding_right.Name = "padding_right"
        Me.padding_right.Size = New System.Drawing.Size(47, 20)
        Me.padding_right.TabIndex = 138
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(379, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 14)
        Me.Label15.TabIndex = 137
        Me.Label15.Text = "Padding Right:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(325, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 14)
        Me.Label10.TabIndex = 136
        Me.Label10.Text = "px"
        '
        'padding_top
        '
        Me.padding_top.Location = New System.Drawing.Point(277, 83)
        Me.padding_top.Name = "padding_top"
        Me.padding_top.Size = New System.Drawing.Size(47, 20)
        Me.padding_top.TabIndex = 135
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(195, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 14)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Padding Top:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(125, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 14)
        Me.Label8.TabIndex = 133
        Me.Label8.Text = "px"
        '
        'margin_top
        '
        Me.margin_top.Location = New System.Drawing.Point(77, 83)
        Me.margin_top.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.margin_top.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.margin_top.Name = "margin_top"
        Me.margin_top.Size = New System.Drawing.Size(47, 20)
        Me.margin_top.TabIndex = 132
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(3, 91)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 14)
        Me.Label9.TabIndex = 131
        Me.Label9.Text = "Margin Top:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(325, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 14)
        Me.Label6.TabIndex = 130
        Me.Label6.Text = "px"
        '
        'padding_left
        '
        Me.padding_left.Location = New System.Drawing.Point(277, 60)
        Me.padding_left.Name = "padding_left"
        Me.padding_left.Size = New System.Drawing.Size(47, 20)
        Me.padding_left.TabIndex = 129
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(195, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 128
        Me.Label7.Text = "Padding Left:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(125, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 14)
        Me.Label5.TabIndex = 127
        Me.Label5.Text = "px"
        '
        'margin_left
        '
        Me.margin_left.Location = New System.Drawing.Point(77, 60)
        Me.margin_left.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.margin_left.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.margin_left.Name = "margin_left"
        Me.margin_left.Size = New System.Drawing.Size(47, 20)
        Me.margin_left.TabIndex = 126
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(3, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 14)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "Margin Left:"
        '
        'is_menu_bg_color
        '
        Me.is_menu_bg_color.color = ""
        Me.is_menu_bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_bg_color.Location = New System.Drawing.Point(104, 32)
        Me.is_menu_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_bg_color.Name = "is_menu_bg_color"
        Me.is_menu_bg_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_bg_color.TabIndex = 124
        '
        'is_menu_bg
        '
        Me.is_menu_bg.AutoSize = True
        Me.is_menu_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_bg.Location = New System.Drawing.Point(322, 31)
        Me.is_menu_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_bg.Name = "is_menu_bg"
        Me.is_menu_bg.Size = New System.Drawing.Size(195, 22)
        Me.is_menu_bg.TabIndex = 123
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Button29)
        Me.Panel4.Controls.Add(Me.bt_menu_content_html)
        Me.Panel4.Controls.Add(Me.is_menu_html_content1)
        Me.Panel4.Controls.Add(Me.is_menu_html_content)
        Me.Panel4.Controls.Add(Me.bt_menu_content_data)
        Me.Panel4.Controls.Add(Me.is_menu_content)
        Me.Panel4.Controls.Add(Me.bt_menu_content_item)
        Me.Panel4.Location = New System.Drawing.Point(4, 149)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(599, 91)
        Me.Panel4.TabIndex = 126
        '
        'Button29
        '
        Me.Button29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button29.Location = New System.Drawing.Point(455, 30)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(63, 22)
        Me.Button29.TabIndex = 123
        Me.Button29.Text = "Text"
        Me.Button29.UseVisualStyleBackColor = True
        Me.Button29.Visible = False
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel15.Controls.Add(Me.is_menu_over_bg)
        Me.Panel15.Controls.Add(Me.Label1)
        Me.Panel15.Controls.Add(Me.Label2)
        Me.Panel15.Controls.Add(Me.is_menu_over_color)
        Me.Panel15.Location = New System.Drawing.Point(4, 369)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(599, 35)
        Me.Panel15.TabIndex = 128
        '
        'is_menu_over_bg
        '
        Me.is_menu_over_bg.AutoSize = True
        Me.is_menu_over_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_over_bg.Location = New System.Drawing.Point(417, 6)
        Me.is_menu_over_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_over_bg.Name = "is_menu_over_bg"
        Me.is_menu_over_bg.Size = New System.Drawing.Size(93, 22)
        Me.is_menu_over_bg.TabIndex = 102
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(273, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 14)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Selected Background Image:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(12, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 14)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Selected Background Color:"
        '
        'is_menu_over_color
        '
        Me.is_menu_over_color.AutoSize = True
        Me.is_menu_over_color.color = ""
        Me.is_menu_over_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_menu_over_color.Location = New System.Drawing.Point(154, 6)
        Me.is_menu_over_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_over_color.Name = "is_menu_over_color"
        Me.is_menu_over_color.Size = New System.Drawing.Size(87, 21)
        Me.is_menu_over_color.TabIndex = 100
        '
        'uc_ctrl_menu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.is_menu)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uc_ctrl_menu"
        Me.Size = New System.Drawing.Size(606, 436)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.font_margin_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_font_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.is_menu_space_bg_height, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.is_menu_border_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.padding_bottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.padding_right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.padding_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.margin_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.padding_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.margin_left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents bt_menu_content_html As System.Windows.Forms.Button
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Public WithEvents is_menu_text_align As System.Windows.Forms.ComboBox
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents is_menu_font_size As System.Windows.Forms.NumericUpDown
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents is_menu_color As welvidor.uc_select_color
    Public WithEvents Label100 As System.Windows.Forms.Label
    Public WithEvents is_menu_font_bold As System.Windows.Forms.CheckBox
    Public WithEvents is_menu_Direction As System.Windows.Forms.ComboBox
    Public WithEvents is_menu_height As System.Windows.Forms.TextBox
    Public WithEvents Label118 As System.Windows.Forms.Label
    Public WithEvents is_menu_html_content1 As System.Windows.Forms.RadioButton
    Public WithEvents is_menu_html_content As System.Windows.Forms.RadioButton
    Public WithEvents bt_menu_content_data As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents is_menu_space_bg_height As System.Windows.Forms.NumericUpDown
    Public WithEvents Label102 As System.Windows.Forms.Label
    Public WithEvents Label106 As System.Windows.Forms.Label
    Public WithEvents is_menu_space_bg As welvidor.uc_img_select
    Public WithEvents Label101 As System.Windows.Forms.Label
    Public WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents is_menu_border_width As System.Windows.Forms.NumericUpDown
    Public WithEvents is_menu_border_color As welvidor.uc_select_color
    Public WithEvents Label103 As System.Windows.Forms.Label
    Public WithEvents Label104 As System.Windows.Forms.Label
    Public WithEvents Label105 As System.Windows.Forms.Label
    Public WithEvents is_menu_width As System.Windows.Forms.NumericUpDown
    Public WithEvents Label99 As System.Windows.Forms.Label
    Public WithEvents is_menu_content As System.Windows.Forms.TextBox
    Public WithEvents bt_menu_content_item As System.Windows.Forms.Button
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents is_menu_bg As welvidor.uc_img_select
    Public WithEvents is_menu_bg_color As welvidor.uc_select_color
    Public WithEvents Label44 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents is_menu As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Public WithEvents is_menu_over_bg As welvidor.uc_img_select
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents is_menu_over_color As welvidor.uc_select_color
    Public WithEvents Button29 As System.Windows.Forms.Button
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents padding_top As System.Windows.Forms.NumericUpDown
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents margin_top As System.Windows.Forms.NumericUpDown
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents padding_left As System.Windows.Forms.NumericUpDown
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents margin_left As System.Windows.Forms.NumericUpDown
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents padding_bottom As System.Windows.Forms.NumericUpDown
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents padding_right As System.Windows.Forms.NumericUpDown
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents font_margin_left As System.Windows.Forms.NumericUpDown
    Public WithEvents Label17 As System.Windows.Forms.Label

End Class
