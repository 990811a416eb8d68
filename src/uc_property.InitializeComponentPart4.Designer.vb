Partial Class uc_property
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_property))
        Me.Panel5.Size = New System.Drawing.Size(1212, 32)
        Me.Panel5.TabIndex = 64
        Me.template_item_field_title.ComboBoxHeight = 14
        CType(Me.template_item_field_title, System.Windows.Forms.ComboBox).DropDownHeight = 98
        CType(Me.template_item_field_title, System.Windows.Forms.ComboBox).DropDownWidth = 121
        CType(Me.template_item_field_title, System.Windows.Forms.ListControl).FormattingEnabled = True
        Me.template_item_field_title.Location = New System.Drawing.Point(81, 6)
        Me.template_item_field_title.Name = "template_item_field_title"
        Me.template_item_field_title.Size = New System.Drawing.Size(80, 20)
        Me.template_item_field_title.TabIndex = 92
        Me.guanlian_field.FormattingEnabled = True
        Me.guanlian_field.Location = New System.Drawing.Point(262, 5)
        Me.guanlian_field.Name = "guanlian_field"
        Me.guanlian_field.Size = New System.Drawing.Size(73, 22)
        Me.guanlian_field.TabIndex = 90
        Me.Label83.AutoSize = True
        Me.Label83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label83.Location = New System.Drawing.Point(167, 9)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(96, 14)
        Me.Label83.TabIndex = 91
        Me.Label83.Text = "Associated Fields:"
        Me.no_html.AutoSize = True
        Me.no_html.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.no_html.Location = New System.Drawing.Point(579, 7)
        Me.no_html.Name = "no_html"
        Me.no_html.Size = New System.Drawing.Size(95, 18)
        Me.no_html.TabIndex = 89
        Me.no_html.Text = "Remove HTML"
        Me.no_html.UseVisualStyleBackColor = True
        Me.is_txt_to_html.AutoSize = True
        Me.is_txt_to_html.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_txt_to_html.Location = New System.Drawing.Point(468, 7)
        Me.is_txt_to_html.Name = "is_txt_to_html"
        Me.is_txt_to_html.Size = New System.Drawing.Size(106, 18)
        Me.is_txt_to_html.TabIndex = 88
        Me.is_txt_to_html.Text = "Convert to HTML"
        Me.is_txt_to_html.UseVisualStyleBackColor = True
        Me.data_ajax_update_show_field.AutoSize = True
        Me.data_ajax_update_show_field.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.data_ajax_update_show_field.Location = New System.Drawing.Point(1004, 8)
        Me.data_ajax_update_show_field.Name = "data_ajax_update_show_field"
        Me.data_ajax_update_show_field.Size = New System.Drawing.Size(124, 18)
        Me.data_ajax_update_show_field.TabIndex = 87
        Me.data_ajax_update_show_field.Text = "Update in Ajax Mode"
        Me.data_ajax_update_show_field.UseVisualStyleBackColor = True
        Me.data_ajax_show_field.AutoSize = True
        Me.data_ajax_show_field.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.data_ajax_show_field.Location = New System.Drawing.Point(875, 8)
        Me.data_ajax_show_field.Name = "data_ajax_show_field"
        Me.data_ajax_show_field.Size = New System.Drawing.Size(125, 18)
        Me.data_ajax_show_field.TabIndex = 86
        Me.data_ajax_show_field.Text = "Display in Ajax Mode"
        Me.data_ajax_show_field.UseVisualStyleBackColor = True
        Me.lastWord.Location = New System.Drawing.Point(821, 6)
        Me.lastWord.Name = "lastWord"
        Me.lastWord.Size = New System.Drawing.Size(38, 20)
        Me.lastWord.TabIndex = 70
        Me.Label37.AutoSize = True
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(783, 9)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(39, 14)
        Me.Label37.TabIndex = 69
        Me.Label37.Text = "Suffix:"
        Me.preWord.Location = New System.Drawing.Point(720, 6)
        Me.preWord.Name = "preWord"
        Me.preWord.Size = New System.Drawing.Size(54, 20)
        Me.preWord.TabIndex = 68
        Me.Label36.AutoSize = True
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(680, 9)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(38, 14)
        Me.Label36.TabIndex = 67
        Me.Label36.Text = "Prefix:"
        Me.field_len.Location = New System.Drawing.Point(424, 6)
        Me.field_len.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.field_len.Name = "field_len"
        Me.field_len.Size = New System.Drawing.Size(34, 20)
        Me.field_len.TabIndex = 63
        Me.field_len.Value = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Label19.AutoSize = True
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(6, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 14)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "Display Fields:"
        Me.is_substring.AutoSize = True
        Me.is_substring.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_substring.Location = New System.Drawing.Point(353, 7)
        Me.is_substring.Name = "is_substring"
        Me.is_substring.Size = New System.Drawing.Size(69, 18)
        Me.is_substring.TabIndex = 85
        Me.is_substring.Text = "Truncate"
        Me.is_substring.UseVisualStyleBackColor = True
        Me.TabPage下拉菜单.AutoScroll = True
        Me.TabPage下拉菜单.Controls.Add(Me.GroupBox15)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox75)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox67)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox66)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox65)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox64)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox63)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox62)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox61)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox60)
        Me.TabPage下拉菜单.Controls.Add(Me.PictureBox59)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_FILTER_alpha)
        Me.TabPage下拉菜单.Controls.Add(Me.Label108)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_y)
        Me.TabPage下拉菜单.Controls.Add(Me.Label98)
        Me.TabPage下拉菜单.Controls.Add(Me.Label93)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_x)
        Me.TabPage下拉菜单.Controls.Add(Me.Label94)
        Me.TabPage下拉菜单.Controls.Add(Me.Label74)
        Me.TabPage下拉菜单.Controls.Add(Me.Panel13)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_Direction)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_height)
        Me.TabPage下拉菜单.Controls.Add(Me.Label118)
        Me.TabPage下拉菜单.Controls.Add(Me.Panel3)
        Me.TabPage下拉菜单.Controls.Add(Me.Panel2)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_width)
        Me.TabPage下拉菜单.Controls.Add(Me.Label99)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu)
        Me.TabPage下拉菜单.Controls.Add(Me.Label34)
        Me.TabPage下拉菜单.Controls.Add(Me.Label35)
        Me.TabPage下拉菜单.Controls.Add(Me.Label107)
        Me.TabPage下拉菜单.Controls.Add(Me.Label96)
        Me.TabPage下拉菜单.Controls.Add(Me.Label44)
        Me.TabPage下拉菜单.Controls.Add(Me.Label33)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_bg)
        Me.TabPage下拉菜单.Controls.Add(Me.is_menu_bg_color)
        Me.TabPage下拉菜单.Location = New System.Drawing.Point(4, 23)
        Me.TabPage下拉菜单.Name = "TabPage下拉菜单"
        Me.TabPage下拉菜单.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage下拉菜单.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage下拉菜单.TabIndex = 2
        Me.TabPage下拉菜单.Text = "Drop-down Menu"
        Me.TabPage下拉菜单.UseVisualStyleBackColor = True
        Me.GroupBox15.Controls.Add(Me.PictureBox80)
        Me.GroupBox15.Controls.Add(Me.PictureBox79)
        Me.GroupBox15.Controls.Add(Me.bt_menu_content_item)
        Me.GroupBox15.Controls.Add(Me.PictureBox78)
        Me.GroupBox15.Controls.Add(Me.is_menu_content)
        Me.GroupBox15.Controls.Add(Me.bt_menu_content_data)
        Me.GroupBox15.Controls.Add(Me.is_menu_html_content1)
        Me.GroupBox15.Controls.Add(Me.bt_menu_content_html)
        Me.GroupBox15.Controls.Add(Me.bt_menu_content_text)
        Me.GroupBox15.Controls.Add(Me.is_menu_html_content)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 33)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(468, 88)
        Me.GroupBox15.TabIndex = 125
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Content Display Area"
        Me.PictureBox80.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox80.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox80.Location = New System.Drawing.Point(113, -1)
        Me.PictureBox80.Name = "PictureBox80"
        Me.PictureBox80.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox80.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox80, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", " In the content display area, you can view and edit the added menu content/ite" & _
                "ms.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox80.TabIndex = 125
        Me.PictureBox80.TabStop = False
        Me.PictureBox79.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox79.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox79.Location = New System.Drawing.Point(316, 18)
        Me.PictureBox79.Name = "PictureBox79"
        Me.PictureBox79.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox79.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox79, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option and then you will see three buttons respectively named ""HTML"", ""Te" & _
                "xt"" and ""From Database"" next to the ""Content Display Area"". Simply click one of them " & _
                "to add drop-down menu items.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox79.TabIndex = 124
        Me.PictureBox79.TabStop = False
        Me.bt_menu_content_item.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_item.Location = New System.Drawing.Point(320, 36)
        Me.bt_menu_content_item.Name = "bt_menu_content_item"
        Me.bt_menu_content_item.Size = New System.Drawing.Size(97, 23)
        Me.bt_menu_content_item.TabIndex = 52
        Me.bt_menu_content_item.Text = "Add Menu Items"
        Me.bt_menu_content_item.UseVisualStyleBackColor = True
        Me.PictureBox78.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox78.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox78.Location = New System.Drawing.Point(149, 18)
        Me.PictureBox78.Name = "PictureBox78"
        Me.PictureBox78.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox78.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox78, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option and then you will see a button named ""Add Menu Items"" next to t" & _
                "he ""Content Display Area"". Simply click the button to add drop-down menu items.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox78.TabIndex = 123
        Me.PictureBox78.TabStop = False
        Me.is_menu_content.Location = New System.Drawing.Point(5, 36)
        Me.is_menu_content.Multiline = True
        Me.is_menu_content.Name = "is_menu_content"
        Me.is_menu_content.Size = New System.Drawing.Size(312, 48)
        Me.is_menu_content.TabIndex = 53
        Me.bt_menu_content_data.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_data.Location = New System.Drawing.Point(320, 61)
        Me.bt_menu_content_data.Name = "bt_menu_content_data"
        Me.bt_menu_content_data.Size = New System.Drawing.Size(97, 23)
        Me.SuperTooltip1.SetSuperTooltip(Me.bt_menu_content_data, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this button to organize the drop-down menu content/items from database, <a " & _
                "href='http://www.menu-help.example'>view how to do this >></a>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.bt_menu_content_data.TabIndex = 88
        Me.bt_menu_content_data.Text = "From Database"
        Me.bt_menu_content_data.UseVisualStyleBackColor = True
        Me.bt_menu_content_data.Visible = False
        Me.is_menu_html_content1.AutoSize = True
        Me.is_menu_html_content1.Location = New System.Drawing.Point(173, 17)
        Me.is_menu_html_content1.Name = "is_menu_html_content1"
        Me.is_menu_html_content1.Size = New System.Drawing.Size(145, 18)
        Me.is_menu_html_content1.TabIndex = 90
        Me.is_menu_html_content1.TabStop = True
        Me.is_menu_html_content1.Text = "Add Menu Items Option 2"
        Me.is_menu_html_content1.UseVisualStyleBackColor = True
        Me.bt_menu_content_html.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_html.Location = New System.Drawing.Point(417, 36)
        Me.bt_menu_content_html.Name = "bt_menu_content_html"
        Me.bt_menu_content_html.Size = New System.Drawing.Size(44, 23)
        Me.SuperTooltip1.SetSuperTooltip(Me.bt_menu_content_html, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this button and then a HTML editor will appear, you can use this HTML edito" & _
                "r to organize the drop-down menu content/items,<a href='http://www.menu-help.example'" & _
                "> view how to do this >></a>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.bt_menu_content_html.TabIndex = 100
        Me.bt_menu_content_html.Text = "HTML"
        Me.bt_menu_content_html.UseVisualStyleBackColor = True
        Me.bt_menu_content_html.Visible = False
        Me.bt_menu_content_text.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_menu_content_text.Location = New System.Drawing.Point(417, 61)
        Me.bt_menu_content_text.Name = "bt_menu_content_text"
        Me.bt_menu_content_text.Size = New System.Drawing.Size(44, 23)
        Me.SuperTooltip1.SetSuperTooltip(Me.bt_menu_content_text, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this button and then a Text editor will appear, you can use this Text edito" & _
                "r to organize the drop-down menu content/items,<a href='#'> view how to do this >" & _
                "></a>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.bt_menu_content_text.TabIndex = 112
        Me.bt_menu_content_text.Text = "Text"
        Me.bt_menu_content_text.UseVisualStyleBackColor = True
        Me.bt_menu_content_text.Visible = False
        Me.is_menu_html_content.AutoSize = True
        Me.is_menu_html_content.Location = New System.Drawing.Point(6, 17)
        Me.is_menu_html_content.Name = "is_menu_html_content"
        Me.is_menu_html_content.Size = New System.Drawing.Size(145, 18)
        Me.is_menu_html_content.TabIndex = 89
        Me.is_menu_html_content.TabStop = True
        Me.is_menu_html_content.Text = "Add Menu Items Option 1"
        Me.is_menu_html_content.UseVisualStyleBackColor = True
        Me.PictureBox75.Image = CType(resources.GetObject("PictureBox75.Image"), System.Drawing.Image)
        Me.PictureBox75.Location = New System.Drawing.Point(1165, 43)
        Me.PictureBox75.Name = "PictureBox75"
        Me.PictureBox75.Size = New System.Drawing.Size(106, 63)
        Me.PictureBox75.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox75.TabIndex = 122
        Me.PictureBox75.TabStop = False
        Me.PictureBox67.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox67.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox67.Location = New System.Drawing.Point(316, 12)
        Me.PictureBox67.Name = "PictureBox67"
        Me.PictureBox67.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox67, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox67.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox67.TabIndex = 121
        Me.PictureBox67.TabStop = False
        Me.PictureBox66.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox66.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox66.Location = New System.Drawing.Point(1317, 12)
        Me.PictureBox66.Name = "PictureBox66"
        Me.PictureBox66.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox66, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox66.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox66.TabIndex = 120
        Me.PictureBox66.TabStop = False
        Me.PictureBox65.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox65.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox65.Location = New System.Drawing.Point(1174, 12)
        Me.PictureBox65.Name = "PictureBox65"
        Me.PictureBox65.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox65, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can define where the drop-down menu containing block starts in vertical " & _
                "direction, learn more >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox65.TabIndex = 119
        Me.PictureBox65.TabStop = False
        Me.PictureBox64.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox64.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox64.Location = New System.Drawing.Point(1078, 12)
        Me.PictureBox64.Name = "PictureBox64"
        Me.PictureBox64.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox64, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can define where the drop-down menu containing block starts in horizonta" & _
                "l direction, learn more >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox64.TabIndex = 118
        Me.PictureBox64.TabStop = False
        Me.PictureBox63.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox63.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox63.Location = New System.Drawing.Point(984, 12)
        Me.PictureBox63.Name = "PictureBox63"
        Me.PictureBox63.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox63, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the height of the drop-down menu containing block", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox63.TabIndex = 117
        Me.PictureBox63.TabStop = False
        Me.PictureBox62.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox62.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox62.Location = New System.Drawing.Point(865, 12)
        Me.PictureBox62.Name = "PictureBox62"
        Me.PictureBox62.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox62, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the width of the drop-down menu containing block", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox62.TabIndex = 116
        Me.PictureBox62.TabStop = False
        Me.PictureBox61.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox61.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox61.Location = New System.Drawing.Point(741, 12)
        Me.PictureBox61.Name = "PictureBox61"
        Me.PictureBox61.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox61, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The background image property will define the background image of the drop-down men" & _
                "u items.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox61.TabIndex = 115
        Me.PictureBox61.TabStop = False
        Me.PictureBox60.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox60.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox60.Location = New System.Drawing.Point(521, 12)
        Me.PictureBox60.Name = "PictureBox60"
        Me.PictureBox60.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox60, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "The background color property will define the background color of the drop-down me" & _
                "nu items.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox60.TabIndex = 114
        Me.PictureBox60.TabStop = False
        Me.PictureBox59.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox59.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox59.Location = New System.Drawing.Point(149, 12)
        Me.PictureBox59.Name = "PictureBox59"
        Me.PictureBox59.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox59, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox59.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox59.TabIndex = 113
        Me.PictureBox59.TabStop = False
        Me.is_menu_FILTER_alpha.Location = New System.Drawing.Point(1238, 10)
        Me.is_menu_FILTER_alpha.Name = "is_menu_FILTER_alpha"
        Me.is_menu_FILTER_alpha.Size = New System.Drawing.Size(64, 20)
        Me.is_menu_FILTER_alpha.TabIndex = 110
        Me.is_menu_FILTER_alpha.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Label108.AutoSize = True
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(1191, 13)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(47, 14)
        Me.Label108.TabIndex = 109
        Me.Label108.Text = "Opacity:"
        Me.is_menu_y.Location = New System.Drawing.Point(1114, 10)
        Me.is_menu_y.Name = "is_menu_y"
        Me.is_menu_y.Size = New System.Drawing.Size(43, 20)
        Me.is_menu_y.TabIndex = 107
        Me.Label98.AutoSize = True
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(1097, 13)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(17, 14)
        Me.Label98.TabIndex = 106
        Me.Label98.Text = "Y:"
        Me.Label93.AutoSize = True
        Me.Label93.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label93.Location = New System.Drawing.Point(1061, 13)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(19, 14)
        Me.Label93.TabIndex = 105
        Me.Label93.Text = "px"
        Me.is_menu_x.Location = New System.Drawing.Point(1018, 10)
        Me.is_menu_x.Name = "is_menu_x"
        Me.is_menu_x.Size = New System.Drawing.Size(43, 20)
        Me.is_menu_x.TabIndex = 104
        Me.Label94.AutoSize = True
        Me.Label94.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label94.Location = New System.Drawing.Point(1000, 13)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(17, 14)
        Me.Label94.TabIndex = 103
        Me.Label94.Text = "X:"
        Me.Label74.AutoSize = True
        Me.Label74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label74.Location = New System.Drawing.Point(848, 13)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(19, 14)
        Me.Label74.TabIndex = 99
        Me.Label74.Text = "px"
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel13.Controls.Add(Me.PictureBox74)
        Me.Panel13.Controls.Add(Me.PictureBox73)
        Me.Panel13.Controls.Add(Me.PictureBox72)
        Me.Panel13.Controls.Add(Me.is_menu_text_align)
        Me.Panel13.Controls.Add(Me.Label38)
        Me.Panel13.Controls.Add(Me.is_menu_font_size)
        Me.Panel13.Controls.Add(Me.Label45)
        Me.Panel13.Controls.Add(Me.is_menu_color)
        Me.Panel13.Controls.Add(Me.Label100)
        Me.Panel13.Controls.Add(Me.is_menu_font_bold)
        Me.Panel13.Location = New System.Drawing.Point(845, 40)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(316, 66)
        Me.Panel13.TabIndex = 97
        Me.PictureBox74.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox74.Location = New System.Drawing.Point(296, 8)
        Me.PictureBox74.Name = "PictureBox74"
        Me.PictureBox74.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox74.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox74, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the font size for the text within the drop-down menu items.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox74.TabIndex = 121
        Me.PictureBox74.TabStop = False
        Me.PictureBox73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox73.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox73.Location = New System.Drawing.Point(154, 8)
        Me.PictureBox73.Name = "PictureBox73"
        Me.PictureBox73.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox73.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox73, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the font color for the text within the drop-down menu items.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox73.TabIndex = 120
        Me.PictureBox73.TabStop = False
        Me.PictureBox72.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox72.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox72.Location = New System.Drawing.Point(138, 41)
        Me.PictureBox72.Name = "PictureBox72"
        Me.PictureBox72.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox72, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the align property for the text within the drop-down menu items", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox72.TabIndex = 119
        Me.PictureBox72.TabStop = False
        Me.is_menu_text_align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_menu_text_align.FormattingEnabled = True
        Me.is_menu_text_align.Items.AddRange(New Object() {"", "Left", "Center", "Right"})
        Me.is_menu_text_align.Location = New System.Drawing.Point(64, 38)
        Me.is_menu_text_align.Name = "is_menu_text_align"
        Me.is_menu_text_align.Size = New System.Drawing.Size(73, 22)
        Me.is_menu_text_align.TabIndex = 63
        Me.Label38.AutoSize = True
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(30, 43)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 14)
        Me.Label38.TabIndex = 62
        Me.Label38.Text = "Align:"
        Me.is_menu_font_size.Location = New System.Drawing.Point(247, 5)
        Me.is_menu_font_size.Name = "is_menu_font_size"
        Me.is_menu_font_size.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_font_size.TabIndex = 55
        Me.Label45.AutoSize = True
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(193, 9)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(55, 14)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = "Font Size:"
        Me.Label100.AutoSize = True
        Me.Label100.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label100.Location = New System.Drawing.Point(4, 9)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(59, 14)
        Me.Label100.TabIndex = 61
        Me.Label100.Text = "Font Color:"
        Me.is_menu_font_bold.AutoSize = True
        Me.is_menu_font_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_menu_font_bold.Location = New System.Drawing.Point(196, 40)
        Me.is_menu_font_bold.Name = "is_menu_font_bold"
        Me.is_menu_font_bold.Size = New System.Drawing.Size(47, 18)
        Me.is_menu_font_bold.TabIndex = 56
        Me.is_menu_font_bold.Text = "Bold"
        Me.is_menu_font_bold.UseVisualStyleBackColor = True
        Me.is_menu_Direction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.is_menu_Direction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.is_menu_Direction.FormattingEnabled = True
        Me.is_menu_Direction.Items.AddRange(New Object() {"Horizontal Direction", "Vertical Direction"})
        Me.is_menu_Direction.Location = New System.Drawing.Point(218, 9)
        Me.is_menu_Direction.Name = "is_menu_Direction"
        Me.is_menu_Direction.Size = New System.Drawing.Size(97, 22)
        Me.is_menu_Direction.TabIndex = 95
        Me.is_menu_height.Location = New System.Drawing.Point(925, 10)
        Me.is_menu_height.Name = "is_menu_height"
        Me.is_menu_height.Size = New System.Drawing.Size(43, 20)
        Me.is_menu_height.TabIndex = 92
        Me.Label118.AutoSize = True
        Me.Label118.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label118.Location = New System.Drawing.Point(886, 13)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(40, 14)
        Me.Label118.TabIndex = 91
        Me.Label118.Text = "Height:"
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.Controls.Add(Me.PictureBox70)
        Me.Panel3.Controls.Add(Me.PictureBox69)
        Me.Panel3.Controls.Add(Me.is_menu_space_bg_height)
        Me.Panel3.Controls.Add(Me.Label102)
        Me.Panel3.Controls.Add(Me.Label106)
        Me.Panel3.Controls.Add(Me.is_menu_space_bg)
        Me.Panel3.Controls.Add(Me.Label101)
        Me.Panel3.Location = New System.Drawing.Point(479, 76)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(363, 30)
        Me.Panel3.TabIndex = 87
        Me.PictureBox70.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox70.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox70.Location = New System.Drawing.Point(339, 7)
        Me.PictureBox70.Name = "PictureBox70"
        Me.PictureBox70.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox70.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox70, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can adjust the height (Pixel) of the spacer image", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox70.TabIndex = 119
        Me.PictureBox70.TabStop = False
        Me.PictureBox69.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox69.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox69.Location = New System.Drawing.Point(166, 7)
        Me.PictureBox69.Name = "PictureBox69"
        Me.PictureBox69.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox69.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox69, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select a spacer image for the drop-down menu. The spacer image will b" & _
                "e placed between each drop-down menu items", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox69.TabIndex = 118
        Me.PictureBox69.TabStop = False
        Me.is_menu_space_bg_height.Location = New System.Drawing.Point(273, 5)
        Me.is_menu_space_bg_height.Name = "is_menu_space_bg_height"
        Me.is_menu_space_bg_height.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_space_bg_height.TabIndex = 87
        Me.Label102.AutoSize = True
        Me.Label102.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label102.Location = New System.Drawing.Point(320, 8)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(19, 14)
        Me.Label102.TabIndex = 88
        Me.Label102.Text = "px"
        Me.Label106.AutoSize = True
        Me.Label106.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label106.Location = New System.Drawing.Point(195, 8)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(78, 14)
        Me.Label106.TabIndex = 86
        Me.Label106.Text = "Spacer Height:"
        Me.Label101.AutoSize = True
        Me.Label101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label101.Location = New System.Drawing.Point(1, 8)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(76, 14)
        Me.Label101.TabIndex = 84
        Me.Label101.Text = "Spacer Image:"
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Controls.Add(Me.PictureBox71)
        Me.Panel2.Controls.Add(Me.PictureBox68)
        Me.Panel2.Controls.Add(Me.is_menu_border_width)
        Me.Panel2.Controls.Add(Me.is_menu_border_color)
        Me.Panel2.Controls.Add(Me.Label103)
        Me.Panel2.Controls.Add(Me.Label104)
        Me.Panel2.Controls.Add(Me.Label105)
        Me.Panel2.Location = New System.Drawing.Point(479, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(363, 30)
        Me.Panel2.TabIndex = 86
        Me.PictureBox71.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox71.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox71.Location = New System.Drawing.Point(339, 8)
        Me.PictureBox71.Name = "PictureBox71"
        Me.PictureBox71.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox71.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox71, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the border width for the drop-down menu containing block.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox71.TabIndex = 118
        Me.PictureBox71.TabStop = False
        Me.PictureBox68.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox68.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox68.Location = New System.Drawing.Point(166, 8)
        Me.PictureBox68.Name = "PictureBox68"
        Me.PictureBox68.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox68, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select a border color for the drop-down menu containing block.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.PictureBox68.TabIndex = 117
        Me.PictureBox68.TabStop = False
        Me.is_menu_border_width.Location = New System.Drawing.Point(272, 5)
        Me.is_menu_border_width.Name = "is_menu_border_width"
        Me.is_menu_border_width.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_border_width.TabIndex = 44
        Me.Label103.AutoSize = True
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(319, 8)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(19, 14)
        Me.Label103.TabIndex = 44
        Me.Label103.Text = "px"
        Me.Label104.AutoSize = True
        Me.Label104.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label104.Location = New System.Drawing.Point(194, 8)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(73, 14)
        Me.Label104.TabIndex = 43
        Me.Label104.Text = "Border Width:"
        Me.Label105.AutoSize = True
        Me.Label105.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label105.Location = New System.Drawing.Point(1, 8)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(71, 14)
        Me.Label105.TabIndex = 39
        Me.Label105.Text = "Border Color:"
        Me.is_menu_width.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.is_menu_width.Location = New System.Drawing.Point(801, 10)
        Me.is_menu_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.is_menu_width.Name = "is_menu_width"
        Me.is_menu_width.Size = New System.Drawing.Size(47, 20)
        Me.is_menu_width.TabIndex = 60
        Me.Label99.AutoSize = True
        Me.Label99.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label99.Location = New System.Drawing.Point(761, 13)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(37, 14)
        Me.Label99.TabIndex = 59
        Me.Label99.Text = "Width:"
        Me.is_menu.AutoSize = True
        Me.is_menu.ForeColor = System.Drawing.Color.Red
        Me.is_menu.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_menu.Location = New System.Drawing.Point(9, 11)
        Me.is_menu.Name = "is_menu"
        Me.is_menu.Size = New System.Drawing.Size(144, 18)
        Me.is_menu.TabIndex = 51
        Me.is_menu.Text = "Set as Drop-down Menu"
        Me.is_menu.UseVisualStyleBackColor = True
        Me.Label34.AutoSize = True
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(167, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 14)
        Me.Label34.TabIndex = 96
        Me.Label34.Text = "Direction:"
        Me.Label35.AutoSize = True
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(967, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 14)
        Me.Label35.TabIndex = 98
        Me.Label35.Text = "px"
        Me.Label107.AutoSize = True
        Me.Label107.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label107.Location = New System.Drawing.Point(1300, 13)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(17, 14)
        Me.Label107.TabIndex = 111
        Me.Label107.Text = "%"
        Me.Label96.AutoSize = True
        Me.Label96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label96.Location = New System.Drawing.Point(1156, 13)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(19, 14)
        Me.Label96.TabIndex = 108
        Me.Label96.Text = "px"
        Me.Label44.AutoSize = True
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(336, 13)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(96, 14)
        Me.Label44.TabIndex = 57
        Me.Label44.Text = "Background Color:"
        Me.Label33.AutoSize = True
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(542, 13)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(99, 14)
        Me.Label33.TabIndex = 93
        Me.Label33.Text = "Background Image:"
        Me.TabPage表单.Controls.Add(Me.Label80)
        Me.TabPage表单.Controls.Add(Me.Label79)
        Me.TabPage表单.Controls.Add(Me.form_target)
        Me.TabPage表单.Controls.Add(Me.Label76)
        Me.TabPage表单.Controls.Add(Me.form_action)
        Me.TabPage表单.Controls.Add(Me.Label75)
        Me.TabPage表单.Controls.Add(Me.form_method)
        Me.TabPage表单.Controls.Add(Me.form_enctype)
        Me.TabPage表单.Controls.Add(Me.Label78)
        Me.TabPage表单.Controls.Add(Me.Label77)
        Me.TabPage表单.Controls.Add(Me.Button13)
        Me.TabPage表单.Controls.Add(Me.Button14)
        Me.TabPage表单.Controls.Add(Me.form_server_submit)
        Me.TabPage表单.Controls.Add(Me.form_js_submit)
        Me.TabPage表单.Location = New System.Drawing.Point(4, 23)
        Me.TabPage表单.Name = "TabPage表单"
        Me.TabPage表单.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage表单.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage表单.TabIndex = 20
        Me.TabPage表单.Text = "Form"
        Me.TabPage表单.UseVisualStyleBackColor = True
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label80.Location = New System.Drawing.Point(14, 83)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(45, 51)
        Me.Label80.TabIndex = 55
        Me.Label80.Text = "服务器端提交事件"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label80.Visible = False
        Me.Label79.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label79.Location = New System.Drawing.Point(433, 14)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(48, 51)
        Me.Label79.TabIndex = 27
        Me.Label79.Text = "Form Submit Events"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.form_target.FormattingEnabled = True
        Me.form_target.Items.AddRange(New Object() {"_self", "_parent", "_blank", "_top"})
        Me.form_target.Location = New System.Drawing.Point(309, 15)
        Me.form_target.Name = "form_target"
        Me.form_target.Size = New System.Drawing.Size(79, 22)
        Me.form_target.TabIndex = 21
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(265, 19)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(40, 14)
        Me.Label76.TabIndex = 2
        Me.Label76.Text = "Target:"
        Me.form_action.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.form_action.Location = New System.Drawing.Point(59, 16)
        Me.form_action.Name = "form_action"
        Me.form_action.Size = New System.Drawing.Size(160, 20)
        Me.form_action.TabIndex = 1
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(13, 19)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(41, 14)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "Action:"
        CType(Me.form_method, System.Windows.Forms.ComboBox).DropDownHeight = 98
        Me.form_method.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CType(Me.form_method, System.Windows.Forms.ComboBox).DropDownWidth = 121
        CType(Me.form_method, System.Windows.Forms.ListControl).FormattingEnabled = True
        CType(Me.form_method, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {"", "GET", "POST"})
        Me.form_method.Location = New System.Drawing.Point(59, 44)
        Me.form_method.Name = "form_method"
        Me.form_method.Size = New System.Drawing.Size(79, 18)
        Me.form_method.TabIndex = 29
        CType(Me.form_enctype, System.Windows.Forms.ComboBox).DropDownHeight = 98
        Me.form_enctype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CType(Me.form_enctype, System.Windows.Forms.ComboBox).DropDownWidth = 121
        CType(Me.form_enctype, System.Windows.Forms.ListControl).FormattingEnabled = True
        CType(Me.form_enctype, System.Windows.Forms.ComboBox).Items.AddRange(New Object() {"", "application/x-www-form-urlencoded", "multipart/form-data"})
        Me.form_enctype.Location = New System.Drawing.Point(232, 44)
        Me.form_enctype.Name = "form_enctype"
        Me.form_enctype.Size = New System.Drawing.Size(156, 18)
        Me.form_enctype.TabIndex = 28
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(13, 46)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(45, 14)
        Me.Label78.TabIndex = 24
        Me.Label78.Text = "method:"
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(144, 46)
        Me.Label77.Name = "Label77"
        End Sub

End Class
