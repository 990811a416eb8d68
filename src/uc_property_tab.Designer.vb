<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uc_property_tab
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.is_html_tab = New System.Windows.Forms.CheckBox()
        Me.is_html_tab_caption_pre_height = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_captions_total_width = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.is_html_tab_caption_selected_bg_color = New welvidor.uc_select_color()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_selected_bg_img = New welvidor.uc_img_select()
        Me.is_html_tab_caption_selected_font_size = New System.Windows.Forms.NumericUpDown()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_selected_font_color = New welvidor.uc_select_color()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_selected_font_bold = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_bg_color = New welvidor.uc_select_color()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_bg = New welvidor.uc_img_select()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_pre_width = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_caption_not_selected_bg_color = New welvidor.uc_select_color()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_not_selected_font_size = New System.Windows.Forms.NumericUpDown()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_last_content = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.is_html_tab_caption_last_align = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_last_bg_color = New welvidor.uc_select_color()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_last_bg = New welvidor.uc_img_select()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.is_html_tab_bg = New welvidor.uc_img_select()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.is_html_tab_caption_height = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_caption_padding_up = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_caption_width = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_content_margin_top = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_content_margin_left = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_caption_space_height = New System.Windows.Forms.NumericUpDown()
        Me.is_html_tab_caption_space_width = New System.Windows.Forms.NumericUpDown()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_not_selected_bg_img = New welvidor.uc_img_select()
        Me.is_html_tab_content_bg_color = New welvidor.uc_select_color()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.is_html_tab_content_bg = New welvidor.uc_img_select()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_not_selected_font_color = New welvidor.uc_select_color()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_not_selected_font_bold = New System.Windows.Forms.CheckBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.is_html_tab_captions_position = New System.Windows.Forms.ComboBox()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.is_html_tab_caption_space_bg_color = New welvidor.uc_select_color()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.is_html_tab_content_have = New System.Windows.Forms.CheckBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.is_html_tab_caption_space_bg = New welvidor.uc_img_select()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        CType(Me.is_html_tab_caption_pre_height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_captions_total_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_selected_font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_pre_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_not_selected_font_size, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_padding_up, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_content_margin_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_content_margin_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_space_height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.is_html_tab_caption_space_width, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'is_html_tab
        '
        Me.is_html_tab.AutoSize = True
        Me.is_html_tab.Location = New System.Drawing.Point(6, 4)
        Me.is_html_tab.Name = "is_html_tab"
        Me.is_html_tab.Size = New System.Drawing.Size(62, 19)
        Me.is_html_tab.TabIndex = 0
        Me.is_html_tab.Text = "Sliding Door"
        Me.is_html_tab.UseVisualStyleBackColor = True
        '
        'is_html_tab_caption_pre_height
        '
        Me.is_html_tab_caption_pre_height.Location = New System.Drawing.Point(101, 44)
        Me.is_html_tab_caption_pre_height.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_pre_height.Name = "is_html_tab_caption_pre_height"
        Me.is_html_tab_caption_pre_height.Size = New System.Drawing.Size(44, 21)
        Me.is_html_tab_caption_pre_height.TabIndex = 134
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_pre_height, "Pixel Unit")
        Me.is_html_tab_caption_pre_height.Visible = False
        '
        'is_html_tab_captions_total_width
        '
        Me.is_html_tab_captions_total_width.Location = New System.Drawing.Point(114, 61)
        Me.is_html_tab_captions_total_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_captions_total_width.Name = "is_html_tab_captions_total_width"
        Me.is_html_tab_captions_total_width.Size = New System.Drawing.Size(61, 21)
        Me.is_html_tab_captions_total_width.TabIndex = 83
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_bg_color)
        Me.GroupBox15.Controls.Add(Me.Label132)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_bg_img)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_font_size)
        Me.GroupBox15.Controls.Add(Me.Label81)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_font_color)
        Me.GroupBox15.Controls.Add(Me.Label79)
        Me.GroupBox15.Controls.Add(Me.Label76)
        Me.GroupBox15.Controls.Add(Me.is_html_tab_caption_selected_font_bold)
        Me.GroupBox15.Location = New System.Drawing.Point(952, 0)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(343, 85)
        Me.GroupBox15.TabIndex = 120
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Selected Item Style"
        '
        'is_html_tab_caption_selected_bg_color
        '
        Me.is_html_tab_caption_selected_bg_color.AutoSize = True
        Me.is_html_tab_caption_selected_bg_color.color = ""
        Me.is_html_tab_caption_selected_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_selected_bg_color.Location = New System.Drawing.Point(116, 60)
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
        Me.Label132.Size = New System.Drawing.Size(46, 15)
        Me.Label132.TabIndex = 75
        Me.Label132.Text = "Background Color:"
        '
        'is_html_tab_caption_selected_bg_img
        '
        Me.is_html_tab_caption_selected_bg_img.AutoSize = True
        Me.is_html_tab_caption_selected_bg_img.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_caption_selected_bg_img.Location = New System.Drawing.Point(116, 37)
        Me.is_html_tab_caption_selected_bg_img.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_selected_bg_img.Name = "is_html_tab_caption_selected_bg_img"
        Me.is_html_tab_caption_selected_bg_img.Size = New System.Drawing.Size(128, 22)
        Me.is_html_tab_caption_selected_bg_img.TabIndex = 71
        '
        'is_html_tab_caption_selected_font_size
        '
        Me.is_html_tab_caption_selected_font_size.Location = New System.Drawing.Point(285, 16)
        Me.is_html_tab_caption_selected_font_size.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_selected_font_size.Name = "is_html_tab_caption_selected_font_size"
        Me.is_html_tab_caption_selected_font_size.Size = New System.Drawing.Size(37, 21)
        Me.is_html_tab_caption_selected_font_size.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_selected_font_size, "Font size in px")
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(225, 20)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(34, 15)
        Me.Label81.TabIndex = 58
        Me.Label81.Text = "Font Size:"
        '
        'is_html_tab_caption_selected_font_color
        '
        Me.is_html_tab_caption_selected_font_color.AutoSize = True
        Me.is_html_tab_caption_selected_font_color.color = ""
        Me.is_html_tab_caption_selected_font_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_selected_font_color.Location = New System.Drawing.Point(116, 16)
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
        Me.Label79.Size = New System.Drawing.Size(46, 15)
        Me.Label79.TabIndex = 70
        Me.Label79.Text = "Background Image:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(5, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(34, 15)
        Me.Label76.TabIndex = 59
        Me.Label76.Text = "Color:"
        '
        'is_html_tab_caption_selected_font_bold
        '
        Me.is_html_tab_caption_selected_font_bold.AutoSize = True
        Me.is_html_tab_caption_selected_font_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_html_tab_caption_selected_font_bold.Location = New System.Drawing.Point(285, 40)
        Me.is_html_tab_caption_selected_font_bold.Name = "is_html_tab_caption_selected_font_bold"
        Me.is_html_tab_caption_selected_font_bold.Size = New System.Drawing.Size(50, 19)
        Me.is_html_tab_caption_selected_font_bold.TabIndex = 63
        Me.is_html_tab_caption_selected_font_bold.Text = "Bold"
        Me.is_html_tab_caption_selected_font_bold.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox13.Controls.Add(Me.is_html_tab_captions_total_width)
        Me.GroupBox13.Controls.Add(Me.Label137)
        Me.GroupBox13.Controls.Add(Me.is_html_tab_caption_bg_color)
        Me.GroupBox13.Controls.Add(Me.Label133)
        Me.GroupBox13.Controls.Add(Me.is_html_tab_caption_bg)
        Me.GroupBox13.Controls.Add(Me.Label91)
        Me.GroupBox13.Location = New System.Drawing.Point(220, 0)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(222, 85)
        Me.GroupBox13.TabIndex = 124
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Title Bar"
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label137.Location = New System.Drawing.Point(3, 64)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(34, 15)
        Me.Label137.TabIndex = 82
        Me.Label137.Text = "Width:"
        '
        'is_html_tab_caption_bg_color
        '
        Me.is_html_tab_caption_bg_color.AutoSize = True
        Me.is_html_tab_caption_bg_color.color = ""
        Me.is_html_tab_caption_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_bg_color.Location = New System.Drawing.Point(114, 37)
        Me.is_html_tab_caption_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_bg_color.Name = "is_html_tab_caption_bg_color"
        Me.is_html_tab_caption_bg_color.Size = New System.Drawing.Size(105, 21)
        Me.is_html_tab_caption_bg_color.TabIndex = 81
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label133.Location = New System.Drawing.Point(3, 41)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(46, 15)
        Me.Label133.TabIndex = 80
        Me.Label133.Text = "Background Color:"
        '
        'is_html_tab_caption_bg
        '
        Me.is_html_tab_caption_bg.AutoSize = True
        Me.is_html_tab_caption_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_caption_bg.Location = New System.Drawing.Point(114, 14)
        Me.is_html_tab_caption_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_bg.Name = "is_html_tab_caption_bg"
        Me.is_html_tab_caption_bg.Size = New System.Drawing.Size(106, 22)
        Me.is_html_tab_caption_bg.TabIndex = 79
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label91.Location = New System.Drawing.Point(3, 20)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(46, 15)
        Me.Label91.TabIndex = 78
        Me.Label91.Text = "Background Image:"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label89.Location = New System.Drawing.Point(9, 24)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(58, 15)
        Me.Label89.TabIndex = 126
        Me.Label89.Text = "Leading Width:"
        '
        'is_html_tab_caption_pre_width
        '
        Me.is_html_tab_caption_pre_width.Location = New System.Drawing.Point(101, 20)
        Me.is_html_tab_caption_pre_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_pre_width.Name = "is_html_tab_caption_pre_width"
        Me.is_html_tab_caption_pre_width.Size = New System.Drawing.Size(44, 21)
        Me.is_html_tab_caption_pre_width.TabIndex = 129
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_pre_width, "Pixel Unit")
        '
        'is_html_tab_caption_not_selected_bg_color
        '
        Me.is_html_tab_caption_not_selected_bg_color.AutoSize = True
        Me.is_html_tab_caption_not_selected_bg_color.color = ""
        Me.is_html_tab_caption_not_selected_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_not_selected_bg_color.Location = New System.Drawing.Point(115, 58)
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
        Me.Label130.Size = New System.Drawing.Size(46, 15)
        Me.Label130.TabIndex = 73
        Me.Label130.Text = "Background Color:"
        '
        'is_html_tab_caption_not_selected_font_size
        '
        Me.is_html_tab_caption_not_selected_font_size.Location = New System.Drawing.Point(284, 16)
        Me.is_html_tab_caption_not_selected_font_size.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_not_selected_font_size.Name = "is_html_tab_caption_not_selected_font_size"
        Me.is_html_tab_caption_not_selected_font_size.Size = New System.Drawing.Size(34, 21)
        Me.is_html_tab_caption_not_selected_font_size.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_not_selected_font_size, "Font size in px")
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(3, 58)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(34, 15)
        Me.Label131.TabIndex = 132
        Me.Label131.Text = "Direction:"
        '
        'is_html_tab_caption_last_content
        '
        Me.is_html_tab_caption_last_content.Location = New System.Drawing.Point(118, 62)
        Me.is_html_tab_caption_last_content.Name = "is_html_tab_caption_last_content"
        Me.is_html_tab_caption_last_content.Size = New System.Drawing.Size(73, 21)
        Me.is_html_tab_caption_last_content.TabIndex = 115
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.is_html_tab_caption_last_align)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.is_html_tab_caption_last_content)
        Me.GroupBox2.Controls.Add(Me.is_html_tab_caption_last_bg_color)
        Me.GroupBox2.Controls.Add(Me.Label135)
        Me.GroupBox2.Controls.Add(Me.is_html_tab_caption_last_bg)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 88)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 88)
        Me.GroupBox2.TabIndex = 135
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Title Bar Right"
        '
        'is_html_tab_caption_last_align
        '
        Me.is_html_tab_caption_last_align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_html_tab_caption_last_align.FormattingEnabled = True
        Me.is_html_tab_caption_last_align.Items.AddRange(New Object() {"", "左对齐", "居中", "右对齐"})
        Me.is_html_tab_caption_last_align.Location = New System.Drawing.Point(234, 62)
        Me.is_html_tab_caption_last_align.Name = "is_html_tab_caption_last_align"
        Me.is_html_tab_caption_last_align.Size = New System.Drawing.Size(81, 23)
        Me.is_html_tab_caption_last_align.TabIndex = 119
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(197, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 15)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Align:"
        '
        'is_html_tab_caption_last_bg_color
        '
        Me.is_html_tab_caption_last_bg_color.AutoSize = True
        Me.is_html_tab_caption_last_bg_color.color = ""
        Me.is_html_tab_caption_last_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_last_bg_color.Location = New System.Drawing.Point(118, 38)
        Me.is_html_tab_caption_last_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_last_bg_color.Name = "is_html_tab_caption_last_bg_color"
        Me.is_html_tab_caption_last_bg_color.Size = New System.Drawing.Size(105, 21)
        Me.is_html_tab_caption_last_bg_color.TabIndex = 112
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label135.Location = New System.Drawing.Point(7, 42)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(46, 15)
        Me.Label135.TabIndex = 111
        Me.Label135.Text = "Background Color:"
        '
        'is_html_tab_caption_last_bg
        '
        Me.is_html_tab_caption_last_bg.AutoSize = True
        Me.is_html_tab_caption_last_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_caption_last_bg.Location = New System.Drawing.Point(118, 13)
        Me.is_html_tab_caption_last_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_last_bg.Name = "is_html_tab_caption_last_bg"
        Me.is_html_tab_caption_last_bg.Size = New System.Drawing.Size(132, 22)
        Me.is_html_tab_caption_last_bg.TabIndex = 108
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(7, 18)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(46, 15)
        Me.Label98.TabIndex = 107
        Me.Label98.Text = "Background Image:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(7, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 15)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Content:"
        '
        'is_html_tab_bg
        '
        Me.is_html_tab_bg.AutoSize = True
        Me.is_html_tab_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_bg.Location = New System.Drawing.Point(120, 26)
        Me.is_html_tab_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_bg.Name = "is_html_tab_bg"
        Me.is_html_tab_bg.Size = New System.Drawing.Size(95, 22)
        Me.is_html_tab_bg.TabIndex = 128
        '
        'ToolTip1
        '
        '
        'is_html_tab_caption_height
        '
        Me.is_html_tab_caption_height.Location = New System.Drawing.Point(84, 38)
        Me.is_html_tab_caption_height.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_height.Name = "is_html_tab_caption_height"
        Me.is_html_tab_caption_height.Size = New System.Drawing.Size(49, 21)
        Me.is_html_tab_caption_height.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_height, "Pixel Unit")
        '
        'is_html_tab_caption_padding_up
        '
        Me.is_html_tab_caption_padding_up.Location = New System.Drawing.Point(84, 59)
        Me.is_html_tab_caption_padding_up.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_padding_up.Name = "is_html_tab_caption_padding_up"
        Me.is_html_tab_caption_padding_up.Size = New System.Drawing.Size(49, 21)
        Me.is_html_tab_caption_padding_up.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_padding_up, "Pixel Unit")
        '
        'is_html_tab_caption_width
        '
        Me.is_html_tab_caption_width.Location = New System.Drawing.Point(84, 16)
        Me.is_html_tab_caption_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_width.Name = "is_html_tab_caption_width"
        Me.is_html_tab_caption_width.Size = New System.Drawing.Size(49, 21)
        Me.is_html_tab_caption_width.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_width, "Pixel Unit")
        '
        'is_html_tab_content_margin_top
        '
        Me.is_html_tab_content_margin_top.Location = New System.Drawing.Point(120, 16)
        Me.is_html_tab_content_margin_top.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_content_margin_top.Name = "is_html_tab_content_margin_top"
        Me.is_html_tab_content_margin_top.Size = New System.Drawing.Size(44, 21)
        Me.is_html_tab_content_margin_top.TabIndex = 86
        Me.ToolTip1.SetToolTip(Me.is_html_tab_content_margin_top, "Pixel Unit")
        '
        'is_html_tab_content_margin_left
        '
        Me.is_html_tab_content_margin_left.Location = New System.Drawing.Point(339, 16)
        Me.is_html_tab_content_margin_left.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_content_margin_left.Name = "is_html_tab_content_margin_left"
        Me.is_html_tab_content_margin_left.Size = New System.Drawing.Size(44, 21)
        Me.is_html_tab_content_margin_left.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.is_html_tab_content_margin_left, "Pixel Unit")
        '
        'is_html_tab_caption_space_height
        '
        Me.is_html_tab_caption_space_height.Location = New System.Drawing.Point(197, 18)
        Me.is_html_tab_caption_space_height.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_space_height.Name = "is_html_tab_caption_space_height"
        Me.is_html_tab_caption_space_height.Size = New System.Drawing.Size(34, 21)
        Me.is_html_tab_caption_space_height.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_space_height, "Pixel Unit")
        '
        'is_html_tab_caption_space_width
        '
        Me.is_html_tab_caption_space_width.Location = New System.Drawing.Point(112, 18)
        Me.is_html_tab_caption_space_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_html_tab_caption_space_width.Name = "is_html_tab_caption_space_width"
        Me.is_html_tab_caption_space_width.Size = New System.Drawing.Size(34, 21)
        Me.is_html_tab_caption_space_width.TabIndex = 79
        Me.ToolTip1.SetToolTip(Me.is_html_tab_caption_space_width, "Pixel Unit")
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label90.Location = New System.Drawing.Point(3, 30)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(58, 15)
        Me.Label90.TabIndex = 127
        Me.Label90.Text = "Overall Background:"
        '
        'is_html_tab_caption_not_selected_bg_img
        '
        Me.is_html_tab_caption_not_selected_bg_img.AutoSize = True
        Me.is_html_tab_caption_not_selected_bg_img.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_caption_not_selected_bg_img.Location = New System.Drawing.Point(115, 35)
        Me.is_html_tab_caption_not_selected_bg_img.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_not_selected_bg_img.Name = "is_html_tab_caption_not_selected_bg_img"
        Me.is_html_tab_caption_not_selected_bg_img.Size = New System.Drawing.Size(131, 22)
        Me.is_html_tab_caption_not_selected_bg_img.TabIndex = 71
        '
        'is_html_tab_content_bg_color
        '
        Me.is_html_tab_content_bg_color.AutoSize = True
        Me.is_html_tab_content_bg_color.color = ""
        Me.is_html_tab_content_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_content_bg_color.Location = New System.Drawing.Point(339, 40)
        Me.is_html_tab_content_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_content_bg_color.Name = "is_html_tab_content_bg_color"
        Me.is_html_tab_content_bg_color.Size = New System.Drawing.Size(105, 21)
        Me.is_html_tab_content_bg_color.TabIndex = 94
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox16.Controls.Add(Me.Label10)
        Me.GroupBox16.Controls.Add(Me.Label8)
        Me.GroupBox16.Controls.Add(Me.Label9)
        Me.GroupBox16.Controls.Add(Me.is_html_tab_caption_height)
        Me.GroupBox16.Controls.Add(Me.is_html_tab_caption_padding_up)
        Me.GroupBox16.Controls.Add(Me.Label85)
        Me.GroupBox16.Controls.Add(Me.is_html_tab_caption_width)
        Me.GroupBox16.Controls.Add(Me.Label78)
        Me.GroupBox16.Controls.Add(Me.Label83)
        Me.GroupBox16.Location = New System.Drawing.Point(446, 0)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(156, 85)
        Me.GroupBox16.TabIndex = 125
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Title Item"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(133, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 15)
        Me.Label10.TabIndex = 140
        Me.Label10.Text = "px"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(133, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 15)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "px"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(133, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(19, 15)
        Me.Label9.TabIndex = 138
        Me.Label9.Text = "px"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label85.Location = New System.Drawing.Point(6, 42)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(34, 15)
        Me.Label85.TabIndex = 62
        Me.Label85.Text = "Height:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label78.Location = New System.Drawing.Point(6, 63)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(46, 15)
        Me.Label78.TabIndex = 62
        Me.Label78.Text = "Top Padding:"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(6, 20)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(34, 15)
        Me.Label83.TabIndex = 75
        Me.Label83.Text = "Width:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(232, 44)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(46, 15)
        Me.Label33.TabIndex = 93
        Me.Label33.Text = "Background Color:"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(9, 44)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(46, 15)
        Me.Label96.TabIndex = 91
        Me.Label96.Text = "Background Image:"
        '
        'is_html_tab_content_bg
        '
        Me.is_html_tab_content_bg.AutoSize = True
        Me.is_html_tab_content_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_content_bg.Location = New System.Drawing.Point(120, 40)
        Me.is_html_tab_content_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_content_bg.Name = "is_html_tab_content_bg"
        Me.is_html_tab_content_bg.Size = New System.Drawing.Size(106, 22)
        Me.is_html_tab_content_bg.TabIndex = 92
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_bg_color)
        Me.GroupBox3.Controls.Add(Me.Label130)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_bg_img)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_font_size)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_font_color)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.Label75)
        Me.GroupBox3.Controls.Add(Me.is_html_tab_caption_not_selected_font_bold)
        Me.GroupBox3.Location = New System.Drawing.Point(606, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(342, 85)
        Me.GroupBox3.TabIndex = 122
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Unselected Style"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(224, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 15)
        Me.Label35.TabIndex = 58
        Me.Label35.Text = "Font Size:"
        '
        'is_html_tab_caption_not_selected_font_color
        '
        Me.is_html_tab_caption_not_selected_font_color.AutoSize = True
        Me.is_html_tab_caption_not_selected_font_color.color = ""
        Me.is_html_tab_caption_not_selected_font_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_not_selected_font_color.Location = New System.Drawing.Point(115, 14)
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
        Me.Label74.Size = New System.Drawing.Size(46, 15)
        Me.Label74.TabIndex = 70
        Me.Label74.Text = "Background Image:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label75.Location = New System.Drawing.Point(4, 20)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(34, 15)
        Me.Label75.TabIndex = 59
        Me.Label75.Text = "Color:"
        '
        'is_html_tab_caption_not_selected_font_bold
        '
        Me.is_html_tab_caption_not_selected_font_bold.AutoSize = True
        Me.is_html_tab_caption_not_selected_font_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_html_tab_caption_not_selected_font_bold.Location = New System.Drawing.Point(284, 38)
        Me.is_html_tab_caption_not_selected_font_bold.Name = "is_html_tab_caption_not_selected_font_bold"
        Me.is_html_tab_caption_not_selected_font_bold.Size = New System.Drawing.Size(50, 19)
        Me.is_html_tab_caption_not_selected_font_bold.TabIndex = 63
        Me.is_html_tab_caption_not_selected_font_bold.Text = "Bold"
        Me.is_html_tab_caption_not_selected_font_bold.UseVisualStyleBackColor = True
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label95.Location = New System.Drawing.Point(9, 20)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(46, 15)
        Me.Label95.TabIndex = 88
        Me.Label95.Text = "Top Margin:"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(232, 20)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(46, 15)
        Me.Label93.TabIndex = 85
        Me.Label93.Text = "Bottom Margin:"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label139.Location = New System.Drawing.Point(9, 48)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(58, 15)
        Me.Label139.TabIndex = 133
        Me.Label139.Text = "Leading Height:"
        Me.Label139.Visible = False
        '
        'is_html_tab_captions_position
        '
        Me.is_html_tab_captions_position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_html_tab_captions_position.FormattingEnabled = True
        Me.is_html_tab_captions_position.Items.AddRange(New Object() {"Title Bar on the Top", "Title Bar on the Bottom", "Title Bar on the Left", "Title Bar on the Right"})
        Me.is_html_tab_captions_position.Location = New System.Drawing.Point(120, 54)
        Me.is_html_tab_captions_position.Name = "is_html_tab_captions_position"
        Me.is_html_tab_captions_position.Size = New System.Drawing.Size(95, 23)
        Me.is_html_tab_captions_position.TabIndex = 131
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label134.Location = New System.Drawing.Point(5, 65)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(46, 15)
        Me.Label134.TabIndex = 82
        Me.Label134.Text = "Background Color:"
        '
        'is_html_tab_caption_space_bg_color
        '
        Me.is_html_tab_caption_space_bg_color.AutoSize = True
        Me.is_html_tab_caption_space_bg_color.color = ""
        Me.is_html_tab_caption_space_bg_color.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.is_html_tab_caption_space_bg_color.Location = New System.Drawing.Point(112, 61)
        Me.is_html_tab_caption_space_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_space_bg_color.Name = "is_html_tab_caption_space_bg_color"
        Me.is_html_tab_caption_space_bg_color.Size = New System.Drawing.Size(105, 21)
        Me.is_html_tab_caption_space_bg_color.TabIndex = 83
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label141.Location = New System.Drawing.Point(152, 22)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(22, 15)
        Me.Label141.TabIndex = 84
        Me.Label141.Text = "Height:"
        '
        'is_html_tab_content_have
        '
        Me.is_html_tab_content_have.AutoSize = True
        Me.is_html_tab_content_have.Location = New System.Drawing.Point(12, 64)
        Me.is_html_tab_content_have.Name = "is_html_tab_content_have"
        Me.is_html_tab_content_have.Size = New System.Drawing.Size(154, 19)
        Me.is_html_tab_content_have.TabIndex = 87
        Me.is_html_tab_content_have.Text = "No Content (for Navigation Bars)"
        Me.is_html_tab_content_have.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label87.Location = New System.Drawing.Point(5, 22)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(22, 15)
        Me.Label87.TabIndex = 78
        Me.Label87.Text = "Width:"
        '
        'Button20
        '
        Me.Button20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button20.Location = New System.Drawing.Point(339, 62)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(105, 22)
        Me.Button20.TabIndex = 0
        Me.Button20.Text = "Settings"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.is_html_tab_content_bg_color)
        Me.GroupBox1.Controls.Add(Me.is_html_tab_content_have)
        Me.GroupBox1.Controls.Add(Me.Button20)
        Me.GroupBox1.Controls.Add(Me.is_html_tab_content_bg)
        Me.GroupBox1.Controls.Add(Me.is_html_tab_content_margin_top)
        Me.GroupBox1.Controls.Add(Me.is_html_tab_content_margin_left)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label96)
        Me.GroupBox1.Controls.Add(Me.Label95)
        Me.GroupBox1.Controls.Add(Me.Label93)
        Me.GroupBox1.Location = New System.Drawing.Point(331, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(453, 88)
        Me.GroupBox1.TabIndex = 123
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Content Management"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(383, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 15)
        Me.Label18.TabIndex = 141
        Me.Label18.Text = "px"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(164, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 15)
        Me.Label15.TabIndex = 139
        Me.Label15.Text = "px"
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox14.Controls.Add(Me.is_html_tab_caption_space_height)
        Me.GroupBox14.Controls.Add(Me.Label141)
        Me.GroupBox14.Controls.Add(Me.is_html_tab_caption_space_bg_color)
        Me.GroupBox14.Controls.Add(Me.Label134)
        Me.GroupBox14.Controls.Add(Me.is_html_tab_caption_space_width)
        Me.GroupBox14.Controls.Add(Me.Label87)
        Me.GroupBox14.Controls.Add(Me.is_html_tab_caption_space_bg)
        Me.GroupBox14.Controls.Add(Me.Label34)
        Me.GroupBox14.Location = New System.Drawing.Point(1299, 0)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(242, 85)
        Me.GroupBox14.TabIndex = 121
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Spacer Style"
        '
        'is_html_tab_caption_space_bg
        '
        Me.is_html_tab_caption_space_bg.AutoSize = True
        Me.is_html_tab_caption_space_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_html_tab_caption_space_bg.Location = New System.Drawing.Point(112, 40)
        Me.is_html_tab_caption_space_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_html_tab_caption_space_bg.Name = "is_html_tab_caption_space_bg"
        Me.is_html_tab_caption_space_bg.Size = New System.Drawing.Size(106, 22)
        Me.is_html_tab_caption_space_bg.TabIndex = 73
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(5, 45)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(34, 15)
        Me.Label34.TabIndex = 72
        Me.Label34.Text = "Image:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.is_html_tab_caption_pre_width)
        Me.GroupBox4.Controls.Add(Me.is_html_tab_caption_pre_height)
        Me.GroupBox4.Controls.Add(Me.Label89)
        Me.GroupBox4.Controls.Add(Me.Label139)
        Me.GroupBox4.Location = New System.Drawing.Point(1545, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(173, 85)
        Me.GroupBox4.TabIndex = 136
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Title Bar Left"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(148, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 15)
        Me.Label6.TabIndex = 137
        Me.Label6.Text = "px"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(148, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 15)
        Me.Label5.TabIndex = 136
        Me.Label5.Text = "px"
        '
        'uc_property_tab
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.is_html_tab)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.is_html_tab_bg)
        Me.Controls.Add(Me.Label131)
        Me.Controls.Add(Me.is_html_tab_captions_position)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "uc_property_tab"
        Me.Size = New System.Drawing.Size(1832, 178)
        CType(Me.is_html_tab_caption_pre_height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_captions_total_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_selected_font_size, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_pre_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_not_selected_font_size, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_padding_up, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_content_margin_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_content_margin_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_space_height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_html_tab_caption_space_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents is_html_tab As System.Windows.Forms.CheckBox
    Public WithEvents is_html_tab_caption_pre_height As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_captions_total_width As System.Windows.Forms.NumericUpDown
    Public WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Public WithEvents is_html_tab_caption_selected_bg_color As welvidor.uc_select_color
    Public WithEvents Label132 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_selected_bg_img As welvidor.uc_img_select
    Public WithEvents is_html_tab_caption_selected_font_size As System.Windows.Forms.NumericUpDown
    Public WithEvents Label81 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_selected_font_color As welvidor.uc_select_color
    Public WithEvents Label79 As System.Windows.Forms.Label
    Public WithEvents Label76 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_selected_font_bold As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Public WithEvents Label137 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_bg_color As welvidor.uc_select_color
    Public WithEvents Label133 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_bg As welvidor.uc_img_select
    Public WithEvents Label91 As System.Windows.Forms.Label
    Public WithEvents Label89 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_pre_width As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_caption_not_selected_bg_color As welvidor.uc_select_color
    Public WithEvents Label130 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_not_selected_font_size As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_last_content As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents is_html_tab_caption_last_align As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_last_bg_color As welvidor.uc_select_color
    Public WithEvents Label135 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_last_bg As welvidor.uc_img_select
    Public WithEvents Label98 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_bg As welvidor.uc_img_select
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents is_html_tab_caption_height As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_caption_padding_up As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_caption_width As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_content_margin_top As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_content_margin_left As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_caption_space_height As System.Windows.Forms.NumericUpDown
    Public WithEvents is_html_tab_caption_space_width As System.Windows.Forms.NumericUpDown
    Public WithEvents Label90 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_not_selected_bg_img As welvidor.uc_img_select
    Public WithEvents is_html_tab_content_bg_color As welvidor.uc_select_color
    Public WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label85 As System.Windows.Forms.Label
    Public WithEvents Label78 As System.Windows.Forms.Label
    Public WithEvents Label83 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label96 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_content_bg As welvidor.uc_img_select
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_not_selected_font_color As welvidor.uc_select_color
    Public WithEvents Label74 As System.Windows.Forms.Label
    Public WithEvents Label75 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_not_selected_font_bold As System.Windows.Forms.CheckBox
    Public WithEvents Label95 As System.Windows.Forms.Label
    Public WithEvents Label93 As System.Windows.Forms.Label
    Public WithEvents Label139 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_captions_position As System.Windows.Forms.ComboBox
    Public WithEvents Label134 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_caption_space_bg_color As welvidor.uc_select_color
    Public WithEvents Label141 As System.Windows.Forms.Label
    Public WithEvents is_html_tab_content_have As System.Windows.Forms.CheckBox
    Public WithEvents Label87 As System.Windows.Forms.Label
    Public WithEvents Button20 As System.Windows.Forms.Button
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Public WithEvents is_html_tab_caption_space_bg As welvidor.uc_img_select
    Public WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
