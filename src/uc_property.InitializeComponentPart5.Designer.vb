Partial Class uc_property
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_property))
        Label77.Size = New System.Drawing.Size(78, 14)
        Label77.TabIndex = 22
        Label77.Text = "Encoding type:"
        Button13.Image = My.Resources.Resources._20130302073924179_easyicon_cn_16
        Button13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button13.Location = New System.Drawing.Point(240, 15)
        Button13.Name = "Button13"
        Button13.Size = New System.Drawing.Size(21, 23)
        Button13.TabIndex = 53
        Button13.UseVisualStyleBackColor = True
        Button14.Image = My.Resources.Resources.mouse_select
        Button14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button14.Location = New System.Drawing.Point(220, 15)
        Button14.Name = "Button14"
        Button14.Size = New System.Drawing.Size(21, 23)
        Button14.TabIndex = 52
        Button14.UseVisualStyleBackColor = True
        TabPage网页控件.AutoScroll = True
        TabPage网页控件.Controls.Add(Me.GroupBox20)
        TabPage网页控件.Controls.Add(Me.GroupBox21)
        TabPage网页控件.Controls.Add(Me.is_data_repeater)
        TabPage网页控件.Controls.Add(Me.is_data_list_column_num)
        TabPage网页控件.Controls.Add(Me.Label31)
        TabPage网页控件.Controls.Add(Me.is_data_list)
        TabPage网页控件.Location = New System.Drawing.Point(4, 23)
        TabPage网页控件.Name = "TabPage网页控件"
        TabPage网页控件.Padding = New System.Windows.Forms.Padding(3)
        TabPage网页控件.Size = New System.Drawing.Size(1368, 161)
        TabPage网页控件.TabIndex = 3
        TabPage网页控件.Text = "Controls"
        TabPage网页控件.UseVisualStyleBackColor = True
        GroupBox20.Controls.Add(Me.is_hidden)
        GroupBox20.Controls.Add(Me.is_textbox)
        GroupBox20.Controls.Add(Me.is_password)
        GroupBox20.Controls.Add(Me.RadioButton1)
        GroupBox20.Controls.Add(Me.is_radio)
        GroupBox20.Controls.Add(Me.is_label)
        GroupBox20.Controls.Add(Me.is_combox)
        GroupBox20.Controls.Add(Me.is_button_img)
        GroupBox20.Controls.Add(Me.is_textarea)
        GroupBox20.Controls.Add(Me.is_checkbox)
        GroupBox20.Controls.Add(Me.is_button)
        GroupBox20.Location = New System.Drawing.Point(3, 6)
        GroupBox20.Name = "GroupBox20"
        GroupBox20.Size = New System.Drawing.Size(356, 92)
        GroupBox20.TabIndex = 65
        GroupBox20.TabStop = False
        GroupBox20.Text = "HTML Control"
        is_hidden.AutoSize = True
        is_hidden.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_hidden.Location = New System.Drawing.Point(260, 21)
        is_hidden.Name = "is_hidden"
        is_hidden.Size = New System.Drawing.Size(83, 18)
        is_hidden.TabIndex = 42
        is_hidden.Text = "Hidden Field"
        is_hidden.UseVisualStyleBackColor = True
        is_textbox.AutoSize = True
        is_textbox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_textbox.Location = New System.Drawing.Point(6, 21)
        is_textbox.Name = "is_textbox"
        is_textbox.Size = New System.Drawing.Size(64, 18)
        is_textbox.TabIndex = 0
        is_textbox.Text = "TextBox"
        is_textbox.UseVisualStyleBackColor = True
        is_password.AutoSize = True
        is_password.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_password.Location = New System.Drawing.Point(80, 21)
        is_password.Name = "is_password"
        is_password.Size = New System.Drawing.Size(94, 18)
        is_password.TabIndex = 41
        is_password.Text = "PasswordBox"
        is_password.UseVisualStyleBackColor = True
        RadioButton1.AutoSize = True
        RadioButton1.Checked = True
        RadioButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        RadioButton1.Location = New System.Drawing.Point(260, 64)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New System.Drawing.Size(50, 18)
        RadioButton1.TabIndex = 10
        RadioButton1.TabStop = True
        RadioButton1.Text = "None"
        RadioButton1.UseVisualStyleBackColor = True
        is_radio.AutoSize = True
        is_radio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_radio.Location = New System.Drawing.Point(80, 43)
        is_radio.Name = "is_radio"
        is_radio.Size = New System.Drawing.Size(83, 18)
        is_radio.TabIndex = 37
        is_radio.Text = "RadioButton"
        is_radio.UseVisualStyleBackColor = True
        is_label.AutoSize = True
        is_label.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_label.Location = New System.Drawing.Point(260, 43)
        is_label.Name = "is_label"
        is_label.Size = New System.Drawing.Size(51, 18)
        is_label.TabIndex = 34
        is_label.Text = "Label"
        ToolTip1.SetToolTip(is_label, "文字标签（label)")
        is_label.UseVisualStyleBackColor = True
        is_combox.AutoSize = True
        is_combox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_combox.Location = New System.Drawing.Point(6, 43)
        is_combox.Name = "is_combox"
        is_combox.Size = New System.Drawing.Size(77, 18)
        is_combox.TabIndex = 1
        is_combox.Text = "ComboBox"
        is_combox.UseVisualStyleBackColor = True
        is_button_img.AutoSize = True
        is_button_img.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_button_img.Location = New System.Drawing.Point(6, 64)
        is_button_img.Name = "is_button_img"
        is_button_img.Size = New System.Drawing.Size(84, 18)
        is_button_img.TabIndex = 2
        is_button_img.Text = "ImageButton"
        is_button_img.UseVisualStyleBackColor = True
        is_textarea.AutoSize = True
        is_textarea.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_textarea.Location = New System.Drawing.Point(182, 21)
        is_textarea.Name = "is_textarea"
        is_textarea.Size = New System.Drawing.Size(69, 18)
        is_textarea.TabIndex = 36
        is_textarea.Text = "TextArea"
        is_textarea.UseVisualStyleBackColor = True
        is_checkbox.AutoSize = True
        is_checkbox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_checkbox.Location = New System.Drawing.Point(182, 43)
        is_checkbox.Name = "is_checkbox"
        is_checkbox.Size = New System.Drawing.Size(74, 18)
        is_checkbox.TabIndex = 38
        is_checkbox.Text = "CheckBox"
        is_checkbox.UseVisualStyleBackColor = True
        is_button.AutoSize = True
        is_button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_button.Location = New System.Drawing.Point(183, 64)
        is_button.Name = "is_button"
        is_button.Size = New System.Drawing.Size(56, 18)
        is_button.TabIndex = 43
        is_button.Text = "Button"
        is_button.UseVisualStyleBackColor = True
        GroupBox21.Controls.Add(Me.is_textbox_jsdate)
        GroupBox21.Controls.Add(Me.Button42)
        GroupBox21.Controls.Add(Me.ctl_value)
        GroupBox21.Controls.Add(Me.Label82)
        GroupBox21.Controls.Add(Me.ctl_bind_field)
        GroupBox21.Controls.Add(Me.Label81)
        GroupBox21.Controls.Add(Me.Button21)
        GroupBox21.Controls.Add(Me.Button20)
        GroupBox21.Controls.Add(Me.Button30)
        GroupBox21.Controls.Add(Me.Button28)
        GroupBox21.Controls.Add(Me.ctl_items)
        GroupBox21.Controls.Add(Me.Label16)
        GroupBox21.Controls.Add(Me.ctl_name)
        GroupBox21.Controls.Add(Me.Label23)
        GroupBox21.Controls.Add(Me.control_caption)
        GroupBox21.Controls.Add(Me.Label30)
        GroupBox21.Controls.Add(Me.is_textbox_color)
        GroupBox21.Controls.Add(Me.is_textbox_tip)
        GroupBox21.Controls.Add(Me.Label123)
        GroupBox21.Controls.Add(Me.Label124)
        GroupBox21.Location = New System.Drawing.Point(362, 6)
        GroupBox21.Name = "GroupBox21"
        GroupBox21.Size = New System.Drawing.Size(851, 92)
        GroupBox21.TabIndex = 64
        GroupBox21.TabStop = False
        GroupBox21.Text = "Attribute"
        is_textbox_jsdate.AutoSize = True
        is_textbox_jsdate.Location = New System.Drawing.Point(741, 62)
        is_textbox_jsdate.Name = "is_textbox_jsdate"
        is_textbox_jsdate.Size = New System.Drawing.Size(95, 18)
        is_textbox_jsdate.TabIndex = 75
        is_textbox_jsdate.Text = "Date Selection"
        is_textbox_jsdate.UseVisualStyleBackColor = True
        Button42.Location = New System.Drawing.Point(628, 37)
        Button42.Name = "Button42"
        Button42.Size = New System.Drawing.Size(107, 21)
        Button42.TabIndex = 74
        Button42.Text = "From Database"
        Button42.UseVisualStyleBackColor = True
        ctl_value.Location = New System.Drawing.Point(264, 40)
        ctl_value.Name = "ctl_value"
        ctl_value.Size = New System.Drawing.Size(149, 20)
        ctl_value.TabIndex = 72
        Label82.AutoSize = True
        Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label82.Location = New System.Drawing.Point(226, 42)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(37, 14)
        Label82.TabIndex = 73
        Label82.Text = "Value:"
        ctl_bind_field.DropDownHeight = 98
        ctl_bind_field.DropDownWidth = 121
        ctl_bind_field.FormattingEnabled = True
        ctl_bind_field.Location = New System.Drawing.Point(264, 68)
        ctl_bind_field.Name = "ctl_bind_field"
        ctl_bind_field.Size = New System.Drawing.Size(149, 18)
        ctl_bind_field.TabIndex = 71
        ctl_bind_field.Visible = False
        Label81.AutoSize = True
        Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label81.Location = New System.Drawing.Point(204, 70)
        Label81.Name = "Label81"
        Label81.Size = New System.Drawing.Size(58, 14)
        Label81.TabIndex = 69
        Label81.Text = "绑定字段:"
        Label81.Visible = False
        Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Button21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button21.Location = New System.Drawing.Point(189, 15)
        Button21.Name = "Button21"
        Button21.Size = New System.Drawing.Size(21, 23)
        Button21.TabIndex = 68
        Button21.UseVisualStyleBackColor = True
        Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Button20.Location = New System.Drawing.Point(189, 39)
        Button20.Name = "Button20"
        Button20.Size = New System.Drawing.Size(21, 23)
        Button20.TabIndex = 67
        ToolTip1.SetToolTip(Button20, "从选择的切片中取出其它文本")
        Button20.UseVisualStyleBackColor = True
        Button30.Location = New System.Drawing.Point(628, 60)
        Button30.Name = "Button30"
        Button30.Size = New System.Drawing.Size(107, 21)
        Button30.TabIndex = 65
        Button30.Text = "Clear"
        Button30.UseVisualStyleBackColor = True
        Button28.Location = New System.Drawing.Point(628, 14)
        Button28.Name = "Button28"
        Button28.Size = New System.Drawing.Size(107, 21)
        Button28.TabIndex = 64
        Button28.Text = "Add"
        Button28.UseVisualStyleBackColor = True
        ctl_items.Location = New System.Drawing.Point(477, 15)
        ctl_items.Multiline = True
        ctl_items.Name = "ctl_items"
        ctl_items.ReadOnly = True
        ctl_items.ScrollBars = System.Windows.Forms.ScrollBars.Both
        ctl_items.Size = New System.Drawing.Size(149, 68)
        ctl_items.TabIndex = 63
        Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label16.Location = New System.Drawing.Point(417, 19)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(59, 64)
        Label16.TabIndex = 62
        Label16.Text = "List of Content:"
        ctl_name.Location = New System.Drawing.Point(89, 16)
        ctl_name.Name = "ctl_name"
        ctl_name.Size = New System.Drawing.Size(100, 20)
        ctl_name.TabIndex = 60
        Label23.AutoSize = True
        Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label23.Location = New System.Drawing.Point(25, 19)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(56, 14)
        Label23.TabIndex = 61
        Label23.Text = "Control ID:"
        control_caption.Location = New System.Drawing.Point(89, 40)
        control_caption.Name = "control_caption"
        control_caption.Size = New System.Drawing.Size(100, 20)
        control_caption.TabIndex = 39
        Label30.AutoSize = True
        Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label30.Location = New System.Drawing.Point(3, 43)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(74, 14)
        Label30.TabIndex = 40
        Label30.Text = "Control Name:"
        is_textbox_tip.Location = New System.Drawing.Point(264, 16)
        is_textbox_tip.Name = "is_textbox_tip"
        is_textbox_tip.Size = New System.Drawing.Size(149, 20)
        is_textbox_tip.TabIndex = 3
        Label123.AutoSize = True
        Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label123.Location = New System.Drawing.Point(50, 69)
        Label123.Name = "Label123"
        Label123.Size = New System.Drawing.Size(35, 14)
        Label123.TabIndex = 31
        Label123.Text = "Color:"
        Label124.AutoSize = True
        Label124.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label124.Location = New System.Drawing.Point(216, 19)
        Label124.Name = "Label124"
        Label124.Size = New System.Drawing.Size(43, 14)
        Label124.TabIndex = 4
        Label124.Text = "Prompt:"
        is_data_repeater.AutoSize = True
        is_data_repeater.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_data_repeater.Location = New System.Drawing.Point(244, 104)
        is_data_repeater.Name = "is_data_repeater"
        is_data_repeater.Size = New System.Drawing.Size(97, 18)
        is_data_repeater.TabIndex = 6
        is_data_repeater.Text = "数据重复控件"
        is_data_repeater.UseVisualStyleBackColor = True
        is_data_repeater.Visible = False
        is_data_list_column_num.Location = New System.Drawing.Point(343, 124)
        is_data_list_column_num.Name = "is_data_list_column_num"
        is_data_list_column_num.Size = New System.Drawing.Size(36, 20)
        is_data_list_column_num.TabIndex = 7
        is_data_list_column_num.Value = New Decimal(New Integer() {1, 0, 0, 0})
        is_data_list_column_num.Visible = False
        Label31.AutoSize = True
        Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label31.Location = New System.Drawing.Point(381, 128)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(19, 14)
        Label31.TabIndex = 9
        Label31.Text = "列"
        Label31.Visible = False
        is_data_list.AutoSize = True
        is_data_list.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_data_list.Location = New System.Drawing.Point(244, 126)
        is_data_list.Name = "is_data_list"
        is_data_list.Size = New System.Drawing.Size(97, 18)
        is_data_list.TabIndex = 5
        is_data_list.Text = "数据列表控件"
        is_data_list.UseVisualStyleBackColor = True
        is_data_list.Visible = False
        TabPage滚动.AutoScroll = True
        TabPage滚动.Controls.Add(Me.Button3)
        TabPage滚动.Controls.Add(Me.Panel15)
        TabPage滚动.Controls.Add(Me.Button8)
        TabPage滚动.Controls.Add(Me.Panel14)
        TabPage滚动.Controls.Add(Me.Button9)
        TabPage滚动.Controls.Add(Me.is_scroll_content)
        TabPage滚动.Controls.Add(Me.Label32)
        TabPage滚动.Location = New System.Drawing.Point(4, 23)
        TabPage滚动.Name = "TabPage滚动"
        TabPage滚动.Padding = New System.Windows.Forms.Padding(3)
        TabPage滚动.Size = New System.Drawing.Size(1368, 161)
        TabPage滚动.TabIndex = 5
        TabPage滚动.Text = "Scrolling & Movement"
        TabPage滚动.UseVisualStyleBackColor = True
        Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button3.Location = New System.Drawing.Point(1261, 26)
        Button3.Name = "Button3"
        Button3.Size = New System.Drawing.Size(50, 22)
        Button3.TabIndex = 88
        Button3.Text = "Text"
        Button3.UseVisualStyleBackColor = True
        Button3.Visible = False
        Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Panel15.Controls.Add(Me.LinkLabel2)
        Panel15.Controls.Add(Me.PictureBox18)
        Panel15.Controls.Add(Me.Label95)
        Panel15.Controls.Add(Me.is_control_move_auto_time)
        Panel15.Controls.Add(Me.is_control_move_loop)
        Panel15.Controls.Add(Me.is_control_move_auto)
        Panel15.Controls.Add(Me.Button41)
        Panel15.Controls.Add(Me.Button35)
        Panel15.Controls.Add(Me.is_control_right_id)
        Panel15.Controls.Add(Me.is_control_left_id)
        Panel15.Controls.Add(Me.Label85)
        Panel15.Controls.Add(Me.Label84)
        Panel15.Controls.Add(Me.is_control_move)
        Panel15.Location = New System.Drawing.Point(496, 6)
        Panel15.Name = "Panel15"
        Panel15.Size = New System.Drawing.Size(498, 104)
        Panel15.TabIndex = 63
        LinkLabel2.AutoSize = True
        LinkLabel2.Location = New System.Drawing.Point(297, 6)
        LinkLabel2.Name = "LinkLabel2"
        LinkLabel2.Size = New System.Drawing.Size(194, 14)
        LinkLabel2.TabIndex = 113
        LinkLabel2.TabStop = True
        LinkLabel2.Text = "View how to create scrolling effect >>"
        PictureBox18.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox18.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox18.Location = New System.Drawing.Point(280, 6)
        PictureBox18.Name = "PictureBox18"
        PictureBox18.Size = New System.Drawing.Size(16, 16)
        PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox18, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to set the sub layer/slice within the selected slice opaque, lear" & _
                    "n more >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox18.TabIndex = 112
        PictureBox18.TabStop = False
        Label95.AutoSize = True
        Label95.Location = New System.Drawing.Point(253, 81)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(57, 14)
        Label95.TabIndex = 67
        Label95.Text = "second(s)"
        is_control_move_auto_time.Location = New System.Drawing.Point(220, 78)
        is_control_move_auto_time.Name = "is_control_move_auto_time"
        is_control_move_auto_time.Size = New System.Drawing.Size(31, 20)
        is_control_move_auto_time.TabIndex = 66
        is_control_move_loop.AutoSize = True
        is_control_move_loop.Location = New System.Drawing.Point(24, 79)
        is_control_move_loop.Name = "is_control_move_loop"
        is_control_move_loop.Size = New System.Drawing.Size(53, 18)
        is_control_move_loop.TabIndex = 65
        is_control_move_loop.Text = "Cycle"
        is_control_move_loop.UseVisualStyleBackColor = True
        is_control_move_auto.AutoSize = True
        is_control_move_auto.Location = New System.Drawing.Point(91, 79)
        is_control_move_auto.Name = "is_control_move_auto"
        is_control_move_auto.Size = New System.Drawing.Size(131, 18)
        is_control_move_auto.TabIndex = 64
        is_control_move_auto.Text = "Regularly move every"
        is_control_move_auto.UseVisualStyleBackColor = True
        Button41.Image = CType(resources.GetObject("Button41.Image"), System.Drawing.Image)
        Button41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button41.Location = New System.Drawing.Point(172, 53)
        Button41.Name = "Button41"
        Button41.Size = New System.Drawing.Size(20, 22)
        Button41.TabIndex = 63
        Button41.UseVisualStyleBackColor = True
        Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Button35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button35.Location = New System.Drawing.Point(171, 26)
        Button35.Name = "Button35"
        Button35.Size = New System.Drawing.Size(20, 22)
        Button35.TabIndex = 62
        Button35.UseVisualStyleBackColor = True
        is_control_right_id.Location = New System.Drawing.Point(120, 54)
        is_control_right_id.Name = "is_control_right_id"
        is_control_right_id.Size = New System.Drawing.Size(50, 20)
        is_control_right_id.TabIndex = 61
        is_control_left_id.Location = New System.Drawing.Point(120, 27)
        is_control_left_id.Name = "is_control_left_id"
        is_control_left_id.Size = New System.Drawing.Size(50, 20)
        is_control_left_id.TabIndex = 60
        Label85.AutoSize = True
        Label85.Location = New System.Drawing.Point(22, 57)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(97, 14)
        Label85.TabIndex = 59
        Label85.Text = "Right Control Area:"
        Label84.AutoSize = True
        Label84.Location = New System.Drawing.Point(22, 30)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(92, 14)
        Label84.TabIndex = 58
        Label84.Text = "Left Control Area:"
        is_control_move.AutoSize = True
        is_control_move.ForeColor = System.Drawing.Color.Red
        is_control_move.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_control_move.Location = New System.Drawing.Point(7, 4)
        is_control_move.Name = "is_control_move"
        is_control_move.Size = New System.Drawing.Size(254, 18)
        is_control_move.TabIndex = 57
        is_control_move.Text = "Set as Movement Effects (Left and Right Move)"
        is_control_move.UseVisualStyleBackColor = True
        Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button8.Location = New System.Drawing.Point(1261, 70)
        Button8.Name = "Button8"
        Button8.Size = New System.Drawing.Size(50, 22)
        Button8.TabIndex = 87
        Button8.Text = "Clear"
        Button8.UseVisualStyleBackColor = True
        Button8.Visible = False
        Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Panel14.Controls.Add(Me.LinkLabel1)
        Panel14.Controls.Add(Me.PictureBox17)
        Panel14.Controls.Add(Me.Button16)
        Panel14.Controls.Add(Me.is_scroll_style)
        Panel14.Controls.Add(Me.is_scroll)
        Panel14.Location = New System.Drawing.Point(5, 7)
        Panel14.Name = "Panel14"
        Panel14.Size = New System.Drawing.Size(465, 104)
        Panel14.TabIndex = 62
        LinkLabel1.AutoSize = True
        LinkLabel1.Location = New System.Drawing.Point(266, 5)
        LinkLabel1.Name = "LinkLabel1"
        LinkLabel1.Size = New System.Drawing.Size(194, 14)
        LinkLabel1.TabIndex = 111
        LinkLabel1.TabStop = True
        LinkLabel1.Text = "View how to create scrolling effect >>"
        PictureBox17.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox17.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox17.Location = New System.Drawing.Point(249, 5)
        PictureBox17.Name = "PictureBox17"
        PictureBox17.Size = New System.Drawing.Size(16, 16)
        PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox17, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to set the sub layer/slice within the selected slice opaque, lear" & _
                    "n more >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox17.TabIndex = 110
        PictureBox17.TabStop = False
        Button16.Image = My.Resources.Resources.mouse_select
        Button16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button16.Location = New System.Drawing.Point(216, 63)
        Button16.Name = "Button16"
        Button16.Size = New System.Drawing.Size(22, 23)
        Button16.TabIndex = 54
        Button16.UseVisualStyleBackColor = True
        is_scroll_style.FormattingEnabled = True
        is_scroll_style.ItemHeight = 14
        is_scroll_style.Items.AddRange(New Object() {"Mouseover Scrolling Effect", "Text Scrolling-up Effect", "Text Intermittent Scrolling Effect", "Scrolling Up Effect", "Scrolling Down Effect", "Scrolling Left Effect", "Scrolling Right Effect", "Continuous Scrolling-up Effect", "Continuous Scrolling-left Effect", "Intermittent Scrolling-up Effect", "Intermittent Scrolling- left Effect"})
        is_scroll_style.Location = New System.Drawing.Point(31, 25)
        is_scroll_style.Name = "is_scroll_style"
        is_scroll_style.Size = New System.Drawing.Size(182, 60)
        is_scroll_style.TabIndex = 53
        is_scroll.AutoSize = True
        is_scroll.ForeColor = System.Drawing.Color.Red
        is_scroll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        is_scroll.Location = New System.Drawing.Point(11, 4)
        is_scroll.Name = "is_scroll"
        is_scroll.Size = New System.Drawing.Size(139, 18)
        is_scroll.TabIndex = 52
        is_scroll.Text = "Set as Scrolling Effects"
        is_scroll.UseVisualStyleBackColor = True
        Button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Button9.Location = New System.Drawing.Point(1261, 48)
        Button9.Name = "Button9"
        Button9.Size = New System.Drawing.Size(50, 22)
        Button9.TabIndex = 86
        Button9.Text = "HTML"
        Button9.UseVisualStyleBackColor = True
        Button9.Visible = False
        is_scroll_content.ImeMode = System.Windows.Forms.ImeMode.Close
        is_scroll_content.Location = New System.Drawing.Point(1015, 27)
        is_scroll_content.Multiline = True
        is_scroll_content.Name = "is_scroll_content"
        is_scroll_content.Size = New System.Drawing.Size(240, 66)
        is_scroll_content.TabIndex = 55
        is_scroll_content.Visible = False
        Label32.AutoSize = True
        Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label32.Location = New System.Drawing.Point(1013, 12)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(91, 14)
        Label32.TabIndex = 56
        Label32.Text = "Scrolling Content:"
        Label32.Visible = False
        TabPage滑动门.AutoScroll = True
        TabPage滑动门.Controls.Add(Me.PictureBox77)
        TabPage滑动门.Controls.Add(Me.LinkLabel4)
        TabPage滑动门.Controls.Add(Me.Uc_property_tab1)
        TabPage滑动门.Location = New System.Drawing.Point(4, 23)
        TabPage滑动门.Name = "TabPage滑动门"
        TabPage滑动门.Padding = New System.Windows.Forms.Padding(3)
        TabPage滑动门.Size = New System.Drawing.Size(1368, 161)
        TabPage滑动门.TabIndex = 6
        TabPage滑动门.Text = "Sliding Door"
        ToolTip1.SetToolTip(TabPage滑动门, "Sliding Door Effect")
        TabPage滑动门.ToolTipText = "Sliding Door Effect"
        TabPage滑动门.UseVisualStyleBackColor = True
        PictureBox77.Image = CType(resources.GetObject("PictureBox77.Image"), System.Drawing.Image)
        PictureBox77.Location = New System.Drawing.Point(430, 8)
        PictureBox77.Name = "PictureBox77"
        PictureBox77.Size = New System.Drawing.Size(16, 16)
        PictureBox77.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PictureBox77.TabIndex = 2
        PictureBox77.TabStop = False
        LinkLabel4.AutoSize = True
        LinkLabel4.Location = New System.Drawing.Point(445, 10)
        LinkLabel4.Name = "LinkLabel4"
        LinkLabel4.Size = New System.Drawing.Size(232, 14)
        LinkLabel4.TabIndex = 1
        LinkLabel4.TabStop = True
        LinkLabel4.Text = "Watch the video demo of sliding door effect >>"
        TabPageJAVASCRIPT.AutoScroll = True
        TabPageJAVASCRIPT.Controls.Add(Me.LinkLabel3)
        TabPageJAVASCRIPT.Controls.Add(Me.PictureBox19)
        TabPageJAVASCRIPT.Controls.Add(Me.PictureBox16)
        TabPageJAVASCRIPT.Controls.Add(Me.PictureBox14)
        TabPageJAVASCRIPT.Controls.Add(Me.TabControl3)
        TabPageJAVASCRIPT.Controls.Add(Me.position)
        TabPageJAVASCRIPT.Controls.Add(Me.GroupBox4)
        TabPageJAVASCRIPT.Controls.Add(Me.pre_load_pic)
        TabPageJAVASCRIPT.Controls.Add(Me.Label53)
        TabPageJAVASCRIPT.Location = New System.Drawing.Point(4, 23)
        TabPageJAVASCRIPT.Name = "TabPageJAVASCRIPT"
        TabPageJAVASCRIPT.Padding = New System.Windows.Forms.Padding(3)
        TabPageJAVASCRIPT.Size = New System.Drawing.Size(1368, 161)
        TabPageJAVASCRIPT.TabIndex = 9
        TabPageJAVASCRIPT.Text = "JavaScript"
        ToolTip1.SetToolTip(TabPageJAVASCRIPT, "JavaScript Actions")
        TabPageJAVASCRIPT.ToolTipText = "JavaScript Actions"
        TabPageJAVASCRIPT.UseVisualStyleBackColor = True
        LinkLabel3.AutoSize = True
        LinkLabel3.Location = New System.Drawing.Point(492, 10)
        LinkLabel3.Name = "LinkLabel3"
        LinkLabel3.Size = New System.Drawing.Size(161, 14)
        LinkLabel3.TabIndex = 112
        LinkLabel3.TabStop = True
        LinkLabel3.Text = "View the JavaScript Tutorials>>"
        PictureBox19.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox19.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox19.Location = New System.Drawing.Point(475, 9)
        PictureBox19.Name = "PictureBox19"
        PictureBox19.Size = New System.Drawing.Size(16, 16)
        PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox19, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox19.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox19.TabIndex = 111
        PictureBox19.TabStop = False
        PictureBox16.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox16.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox16.Location = New System.Drawing.Point(148, 89)
        PictureBox16.Name = "PictureBox16"
        PictureBox16.Size = New System.Drawing.Size(16, 16)
        PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox16, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox16.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox16.TabIndex = 110
        PictureBox16.TabStop = False
        PictureBox14.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox14.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox14.Location = New System.Drawing.Point(100, 14)
        PictureBox14.Name = "PictureBox14"
        PictureBox14.Size = New System.Drawing.Size(16, 16)
        PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox14, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox14.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox14.TabIndex = 109
        PictureBox14.TabStop = False
        TabControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        TabControl3.Controls.Add(Me.TabPage1)
        TabControl3.Controls.Add(Me.TabPage2)
        TabControl3.Controls.Add(Me.TabPage3)
        TabControl3.Location = New System.Drawing.Point(178, 6)
        TabControl3.Name = "TabControl3"
        TabControl3.SelectedIndex = 0
        TabControl3.Size = New System.Drawing.Size(757, 149)
        TabControl3.TabIndex = 47
        TabPage1.Controls.Add(Me.Uc_javascrpt_action1)
        TabPage1.Location = New System.Drawing.Point(4, 23)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New System.Windows.Forms.Padding(3)
        TabPage1.Size = New System.Drawing.Size(749, 122)
        TabPage1.TabIndex = 0
        TabPage1.Text = "onClick Event"
        TabPage1.UseVisualStyleBackColor = True
        TabPage2.Controls.Add(Me.Uc_javascrpt_action2)
        TabPage2.Location = New System.Drawing.Point(4, 22)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New System.Windows.Forms.Padding(3)
        TabPage2.Size = New System.Drawing.Size(749, 123)
        TabPage2.TabIndex = 1
        TabPage2.Text = "onMouseOver Event"
        TabPage2.UseVisualStyleBackColor = True
        TabPage3.Controls.Add(Me.Uc_javascrpt_action3)
        TabPage3.Location = New System.Drawing.Point(4, 22)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New System.Windows.Forms.Padding(3)
        TabPage3.Size = New System.Drawing.Size(749, 123)
        TabPage3.TabIndex = 2
        TabPage3.Text = "onMouseOut Event"
        TabPage3.UseVisualStyleBackColor = True
        position.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        position.FormattingEnabled = True
        position.Items.AddRange(New Object() {"", "relative", "absolute"})
        position.Location = New System.Drawing.Point(53, 85)
        position.Name = "position"
        position.Size = New System.Drawing.Size(93, 22)
        position.TabIndex = 45
        GroupBox4.Controls.Add(Me.PictureBox15)
        GroupBox4.Controls.Add(Me.display_hide)
        GroupBox4.Controls.Add(Me.display_show)
        GroupBox4.Location = New System.Drawing.Point(9, 34)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(137, 46)
        SuperTooltip1.SetSuperTooltip(GroupBox4, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("GroupBox4.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        GroupBox4.TabIndex = 44
        GroupBox4.TabStop = False
        GroupBox4.Text = "Display"
        PictureBox15.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox15.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox15.Location = New System.Drawing.Point(47, 0)
        PictureBox15.Name = "PictureBox15"
        PictureBox15.Size = New System.Drawing.Size(16, 16)
        PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox15, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox15.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox15.TabIndex = 110
        PictureBox15.TabStop = False
        display_hide.AutoSize = True
        display_hide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        display_hide.Location = New System.Drawing.Point(75, 20)
        display_hide.Name = "display_hide"
        display_hide.Size = New System.Drawing.Size(46, 18)
        display_hide.TabIndex = 1
        display_hide.TabStop = True
        display_hide.Text = "Hide"
        display_hide.UseVisualStyleBackColor = True
        display_show.AutoSize = True
        display_show.ImeMode = System.Windows.Forms.ImeMode.NoControl
        display_show.Location = New System.Drawing.Point(9, 20)
        display_show.Name = "display_show"
        display_show.Size = New System.Drawing.Size(54, 18)
        display_show.TabIndex = 0
        display_show.TabStop = True
        display_show.Text = "Show"
        display_show.UseVisualStyleBackColor = True
        pre_load_pic.AutoSize = True
        pre_load_pic.ImeMode = System.Windows.Forms.ImeMode.NoControl
        pre_load_pic.Location = New System.Drawing.Point(11, 12)
        pre_load_pic.Name = "pre_load_pic"
        pre_load_pic.Size = New System.Drawing.Size(93, 18)
        pre_load_pic.TabIndex = 40
        pre_load_pic.Text = "Preload Image"
        pre_load_pic.UseVisualStyleBackColor = True
        Label53.AutoSize = True
        Label53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label53.Location = New System.Drawing.Point(6, 89)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(47, 14)
        Label53.TabIndex = 46
        Label53.Text = "Position:"
        TabPage滤镜.Controls.Add(Me.PictureBox13)
        TabPage滤镜.Controls.Add(Me.PictureBox12)
        TabPage滤镜.Controls.Add(Me.FILTER_alpha_sub_div_no)
        TabPage滤镜.Controls.Add(Me.Label50)
        TabPage滤镜.Controls.Add(Me.FILTER_alpha)
        TabPage滤镜.Controls.Add(Me.Label49)
        TabPage滤镜.Location = New System.Drawing.Point(4, 23)
        TabPage滤镜.Name = "TabPage滤镜"
        TabPage滤镜.Padding = New System.Windows.Forms.Padding(3)
        TabPage滤镜.Size = New System.Drawing.Size(1368, 161)
        TabPage滤镜.TabIndex = 14
        TabPage滤镜.Text = "Filter Effects"
        TabPage滤镜.UseVisualStyleBackColor = True
        PictureBox13.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox13.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox13.Location = New System.Drawing.Point(371, 15)
        PictureBox13.Name = "PictureBox13"
        PictureBox13.Size = New System.Drawing.Size(16, 16)
        PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox13, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to set the sub layer/slice within the selected slice opaque, lear" & _
                    "n more >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox13.TabIndex = 109
        PictureBox13.TabStop = False
        PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox12.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox12.Location = New System.Drawing.Point(154, 15)
        PictureBox12.Name = "PictureBox12"
        PictureBox12.Size = New System.Drawing.Size(16, 16)
        PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox12, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set opacity for the selected slice, learn more >>(Glossary: Slic" & _
                    "e means one part/section of the graphic web design divided by SliceMaker produc" & _
                    "t)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox12.TabIndex = 108
        PictureBox12.TabStop = False
        FILTER_alpha_sub_div_no.AutoSize = True
        FILTER_alpha_sub_div_no.Location = New System.Drawing.Point(230, 14)
        FILTER_alpha_sub_div_no.Name = "FILTER_alpha_sub_div_no"
        FILTER_alpha_sub_div_no.Size = New System.Drawing.Size(143, 18)
        FILTER_alpha_sub_div_no.TabIndex = 35
        FILTER_alpha_sub_div_no.Text = "Sub Layer/Slice Opaque"
        ToolTip1.SetToolTip(FILTER_alpha_sub_div_no, "Sub-layer opaque")
        FILTER_alpha_sub_div_no.UseVisualStyleBackColor = True
        Label50.AutoSize = True
        Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label50.Location = New System.Drawing.Point(131, 16)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(17, 14)
        Label50.TabIndex = 34
        Label50.Text = "%"
        FILTER_alpha.Location = New System.Drawing.Point(67, 13)
        FILTER_alpha.Name = "FILTER_alpha"
        FILTER_alpha.Size = New System.Drawing.Size(64, 20)
        FILTER_alpha.TabIndex = 33
        FILTER_alpha.Value = New Decimal(New Integer() {100, 0, 0, 0})
        Label49.AutoSize = True
        Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Label49.Location = New System.Drawing.Point(17, 16)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(47, 14)
        Label49.TabIndex = 0
        Label49.Text = "Opacity:"
        TabPageFlash图片切换.AutoScroll = True
        TabPageFlash图片切换.Controls.Add(Me.Label132)
        TabPageFlash图片切换.Controls.Add(Me.PictureBox11)
        TabPageFlash图片切换.Controls.Add(Me.PictureBox10)
        TabPageFlash图片切换.Controls.Add(Me.Label120)
        TabPageFlash图片切换.Controls.Add(Me.is_swf_switch_type)
        TabPageFlash图片切换.Controls.Add(Me.is_swf_switch)
        TabPageFlash图片切换.Controls.Add(Me.Label91)
        TabPageFlash图片切换.Controls.Add(Me.pic_swf_switch)
        TabPageFlash图片切换.Controls.Add(Me.Bcastr41)
        TabPageFlash图片切换.Location = New System.Drawing.Point(4, 23)
        TabPageFlash图片切换.Name = "TabPageFlash图片切换"
        TabPageFlash图片切换.Padding = New System.Windows.Forms.Padding(3)
        TabPageFlash图片切换.Size = New System.Drawing.Size(1368, 161)
        TabPageFlash图片切换.TabIndex = 10
        TabPageFlash图片切换.Text = "Image Switching"
        TabPageFlash图片切换.UseVisualStyleBackColor = True
        Label132.AutoSize = True
        Label132.ForeColor = System.Drawing.Color.Red
        Label132.Location = New System.Drawing.Point(819, 11)
        Label132.Name = "Label132"
        Label132.Size = New System.Drawing.Size(141, 14)
        Label132.TabIndex = 109
        Label132.Text = "Pixviewer的图片只能是jpg"
        Label132.Visible = False
        PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox11.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox11.Location = New System.Drawing.Point(797, 10)
        PictureBox11.Name = "PictureBox11"
        PictureBox11.Size = New System.Drawing.Size(16, 16)
        PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox11, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select an image switching mode from the drop-down list, this is " & _
                    "the second step you need to do when you want to achieve image switching effect." & _
                    "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox11.TabIndex = 108
        PictureBox11.TabStop = False
        PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        PictureBox10.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        PictureBox10.Location = New System.Drawing.Point(174, 8)
        PictureBox10.Name = "PictureBox10"
        PictureBox10.Size = New System.Drawing.Size(16, 16)
        PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        SuperTooltip1.SetSuperTooltip(PictureBox10, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Tick the box to set the selected slice as image switching effect, this is the f" & _
                    "irst step you need to do when you want to achieve image switching effect.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        PictureBox10.TabIndex = 107
        PictureBox10.TabStop = False
        Label120.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Label120.ForeColor = System.Drawing.Color.Black
        Label120.Location = New System.Drawing.Point(6, 33)
        Label120.Name = "Label120"
    End Sub
End Class
