Partial Class uc_property
    Inherits System.Windows.Forms.UserControl

    'Places the controls of the Video, Insert, AJAX, Server Events, Special Effects, Extra CSS and
    'Output pages, the Image Switching controls, the status strip and the components that no
    'other part sets up. Runs between Part5 and Part7.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim tip As System.Drawing.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        '
        'Label120 (begun in Part5), Image Switching page
        '
        Me.Label120.Size = New System.Drawing.Size(285, 90)
        Me.Label120.TabIndex = 110
        Me.Label120.Text = "1. Tick ""Set as Image Switching""." & vbCrLf & "2. Choose a switching mode." & vbCrLf & "3. Add the images, links and titles on the right."
        Me.is_swf_switch.AutoSize = True
        Me.is_swf_switch.Location = New System.Drawing.Point(6, 7)
        Me.is_swf_switch.Name = "is_swf_switch"
        Me.is_swf_switch.TabIndex = 0
        Me.is_swf_switch.Text = "Set as Image Switching"
        Me.is_swf_switch.UseVisualStyleBackColor = True
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(505, 11)
        Me.Label91.Name = "Label91"
        Me.Label91.TabIndex = 1
        Me.Label91.Text = "Switching Mode:"
        Me.is_swf_switch_type.FormattingEnabled = True
        Me.is_swf_switch_type.Items.AddRange(New Object() {"Bcastr3", "Bcastr4", "Pixviewer", "Focus", "Jquery switching mode with tiny dot in lower right corner"})
        Me.is_swf_switch_type.Location = New System.Drawing.Point(600, 7)
        Me.is_swf_switch_type.Name = "is_swf_switch_type"
        Me.is_swf_switch_type.Size = New System.Drawing.Size(190, 22)
        Me.is_swf_switch_type.TabIndex = 2
        Me.pic_swf_switch.Location = New System.Drawing.Point(819, 30)
        Me.pic_swf_switch.Name = "pic_swf_switch"
        Me.pic_swf_switch.Size = New System.Drawing.Size(160, 94)
        Me.pic_swf_switch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_swf_switch.TabStop = False
        '
        'TabPage视频
        '
        Me.TabPage视频.Controls.Add(Me.isVedio)
        Me.TabPage视频.Controls.Add(Me.GroupBox2)
        Me.TabPage视频.Controls.Add(Me.GroupBox1)
        Me.TabPage视频.Controls.Add(Me.GroupBox14)
        Me.TabPage视频.Location = New System.Drawing.Point(4, 23)
        Me.TabPage视频.Name = "TabPage视频"
        Me.TabPage视频.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage视频.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage视频.TabIndex = 15
        Me.TabPage视频.Text = "Video"
        Me.TabPage视频.UseVisualStyleBackColor = True
        Me.isVedio.AutoSize = True
        Me.isVedio.Location = New System.Drawing.Point(8, 8)
        Me.isVedio.Name = "isVedio"
        Me.isVedio.TabIndex = 0
        Me.isVedio.Text = "Set as Video"
        Me.isVedio.UseVisualStyleBackColor = True
        Me.GroupBox2.Controls.Add(Me.isVedioType_flv)
        Me.GroupBox2.Controls.Add(Me.isVedioType_wmv)
        Me.GroupBox2.Controls.Add(Me.isVedioType_rm)
        Me.GroupBox2.Controls.Add(Me.isVedioType_swf)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 30)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 102)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Video Type"
        Me.isVedioType_flv.AutoSize = True
        Me.isVedioType_flv.Location = New System.Drawing.Point(8, 18)
        Me.isVedioType_flv.Name = "isVedioType_flv"
        Me.isVedioType_flv.TabIndex = 0
        Me.isVedioType_flv.Text = "FLV"
        Me.isVedioType_wmv.AutoSize = True
        Me.isVedioType_wmv.Location = New System.Drawing.Point(8, 38)
        Me.isVedioType_wmv.Name = "isVedioType_wmv"
        Me.isVedioType_wmv.TabIndex = 1
        Me.isVedioType_wmv.Text = "WMV"
        Me.isVedioType_rm.AutoSize = True
        Me.isVedioType_rm.Location = New System.Drawing.Point(8, 58)
        Me.isVedioType_rm.Name = "isVedioType_rm"
        Me.isVedioType_rm.TabIndex = 2
        Me.isVedioType_rm.Text = "RM"
        Me.isVedioType_swf.AutoSize = True
        Me.isVedioType_swf.Location = New System.Drawing.Point(8, 78)
        Me.isVedioType_swf.Name = "isVedioType_swf"
        Me.isVedioType_swf.TabIndex = 3
        Me.isVedioType_swf.Text = "SWF / Embed Code"
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.isVedioFile)
        Me.GroupBox1.Controls.Add(Me.PictureBox6)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.isVedioField)
        Me.GroupBox1.Controls.Add(Me.PictureBox7)
        Me.GroupBox1.Controls.Add(Me.Label87)
        Me.GroupBox1.Controls.Add(Me.vedio_field_path)
        Me.GroupBox1.Location = New System.Drawing.Point(196, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(410, 128)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Video Source"
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 21)
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 0
        Me.Label39.Text = "Video File:"
        Me.PictureBox6.Image = tip
        Me.PictureBox6.Location = New System.Drawing.Point(382, 20)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabStop = False
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(8, 53)
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "Video Field:"
        Me.isVedioField.FormattingEnabled = True
        Me.isVedioField.Location = New System.Drawing.Point(90, 50)
        Me.isVedioField.Name = "isVedioField"
        Me.isVedioField.Size = New System.Drawing.Size(150, 22)
        Me.isVedioField.TabIndex = 3
        Me.PictureBox7.Image = tip
        Me.PictureBox7.Location = New System.Drawing.Point(245, 53)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.TabStop = False
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(8, 85)
        Me.Label87.Name = "Label87"
        Me.Label87.TabIndex = 4
        Me.Label87.Text = "Path Field:"
        Me.vedio_field_path.FormattingEnabled = True
        Me.vedio_field_path.Location = New System.Drawing.Point(90, 82)
        Me.vedio_field_path.Name = "vedio_field_path"
        Me.vedio_field_path.Size = New System.Drawing.Size(150, 22)
        Me.vedio_field_path.TabIndex = 5
        Me.GroupBox14.Controls.Add(Me.Label130)
        Me.GroupBox14.Controls.Add(Me.PictureBox8)
        Me.GroupBox14.Controls.Add(Me.vedio_source1)
        Me.GroupBox14.Location = New System.Drawing.Point(614, 4)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(450, 128)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Video Code"
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(10, 16)
        Me.Label130.Name = "Label130"
        Me.Label130.TabIndex = 0
        Me.Label130.Text = "Embed code of the video:"
        Me.PictureBox8.Image = tip
        Me.PictureBox8.Location = New System.Drawing.Point(180, 15)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.TabStop = False
        '
        'TabPage播入
        '
        Me.TabPage播入.Controls.Add(Me.GroupBox6)
        Me.TabPage播入.Controls.Add(Me.GroupBox7)
        Me.TabPage播入.Controls.Add(Me.GroupBox9)
        Me.TabPage播入.Controls.Add(Me.GroupBox18)
        Me.TabPage播入.Location = New System.Drawing.Point(4, 23)
        Me.TabPage播入.Name = "TabPage播入"
        Me.TabPage播入.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage播入.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage播入.TabIndex = 16
        Me.TabPage播入.Text = "Insert"
        Me.TabPage播入.UseVisualStyleBackColor = True
        Me.GroupBox6.Controls.Add(Me.is_flash)
        Me.GroupBox6.Controls.Add(Me.PictureBox4)
        Me.GroupBox6.Controls.Add(Me.is_flash_file)
        Me.GroupBox6.Controls.Add(Me.is_flash_transparent)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(160, 92)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Flash"
        Me.is_flash.AutoSize = True
        Me.is_flash.Location = New System.Drawing.Point(7, 18)
        Me.is_flash.Name = "is_flash"
        Me.is_flash.TabIndex = 0
        Me.is_flash.Text = "Insert Flash"
        Me.is_flash.UseVisualStyleBackColor = True
        Me.PictureBox4.Image = tip
        Me.PictureBox4.Location = New System.Drawing.Point(130, 19)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.TabStop = False
        Me.is_flash_transparent.AutoSize = True
        Me.is_flash_transparent.Location = New System.Drawing.Point(7, 67)
        Me.is_flash_transparent.Name = "is_flash_transparent"
        Me.is_flash_transparent.TabIndex = 2
        Me.is_flash_transparent.Text = "Transparent"
        Me.is_flash_transparent.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.is_insert_pic)
        Me.GroupBox7.Controls.Add(Me.PictureBox5)
        Me.GroupBox7.Controls.Add(Me.is_insert_pic_url)
        Me.GroupBox7.Location = New System.Drawing.Point(172, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(150, 92)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Image"
        Me.is_insert_pic.AutoSize = True
        Me.is_insert_pic.Location = New System.Drawing.Point(8, 18)
        Me.is_insert_pic.Name = "is_insert_pic"
        Me.is_insert_pic.TabIndex = 0
        Me.is_insert_pic.Text = "Insert Image"
        Me.is_insert_pic.UseVisualStyleBackColor = True
        Me.PictureBox5.Image = tip
        Me.PictureBox5.Location = New System.Drawing.Point(120, 19)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.TabStop = False
        Me.GroupBox9.Controls.Add(Me.is_insert_data_add_code)
        Me.GroupBox9.Controls.Add(Me.is_insert_data_edit_code)
        Me.GroupBox9.Controls.Add(Me.is_insert_data_add_edit_code)
        Me.GroupBox9.Controls.Add(Me.Label57)
        Me.GroupBox9.Controls.Add(Me.is_insert_data_add_edit_code_table)
        Me.GroupBox9.Controls.Add(Me.Button46)
        Me.GroupBox9.Controls.Add(Me.Button47)
        Me.GroupBox9.Location = New System.Drawing.Point(328, 4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(380, 92)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Data Entry Code"
        Me.is_insert_data_add_code.AutoSize = True
        Me.is_insert_data_add_code.Location = New System.Drawing.Point(8, 18)
        Me.is_insert_data_add_code.Name = "is_insert_data_add_code"
        Me.is_insert_data_add_code.TabIndex = 0
        Me.is_insert_data_add_code.Text = "Add Code"
        Me.is_insert_data_add_code.UseVisualStyleBackColor = True
        Me.is_insert_data_edit_code.AutoSize = True
        Me.is_insert_data_edit_code.Location = New System.Drawing.Point(120, 18)
        Me.is_insert_data_edit_code.Name = "is_insert_data_edit_code"
        Me.is_insert_data_edit_code.TabIndex = 1
        Me.is_insert_data_edit_code.Text = "Edit Code"
        Me.is_insert_data_edit_code.UseVisualStyleBackColor = True
        Me.is_insert_data_add_edit_code.AutoSize = True
        Me.is_insert_data_add_edit_code.Location = New System.Drawing.Point(232, 18)
        Me.is_insert_data_add_edit_code.Name = "is_insert_data_add_edit_code"
        Me.is_insert_data_add_edit_code.TabIndex = 2
        Me.is_insert_data_add_edit_code.Text = "Add/Edit Code"
        Me.is_insert_data_add_edit_code.UseVisualStyleBackColor = True
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(8, 50)
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 3
        Me.Label57.Text = "Table:"
        Me.is_insert_data_add_edit_code_table.Location = New System.Drawing.Point(60, 47)
        Me.is_insert_data_add_edit_code_table.Name = "is_insert_data_add_edit_code_table"
        Me.is_insert_data_add_edit_code_table.Size = New System.Drawing.Size(150, 20)
        Me.is_insert_data_add_edit_code_table.TabIndex = 4
        Me.Button46.Location = New System.Drawing.Point(215, 46)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(60, 22)
        Me.Button46.TabIndex = 5
        Me.Button46.Text = "Select"
        Me.Button46.UseVisualStyleBackColor = True
        Me.Button47.Location = New System.Drawing.Point(280, 46)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(60, 22)
        Me.Button47.TabIndex = 6
        Me.Button47.Text = "Clear"
        Me.Button47.UseVisualStyleBackColor = True
        'GroupBox18 and its controls are read and saved by nothing (Button17/18 handlers are
        'empty), so the group is placed but kept hidden.
        Me.GroupBox18.Controls.Add(Me.Label109)
        Me.GroupBox18.Controls.Add(Me.Label17)
        Me.GroupBox18.Controls.Add(Me.Button18)
        Me.GroupBox18.Controls.Add(Me.Button17)
        Me.GroupBox18.Controls.Add(Me.Uc_select_color2)
        Me.GroupBox18.Controls.Add(Me.Panel12)
        Me.GroupBox18.Controls.Add(Me.Label113)
        Me.GroupBox18.Controls.Add(Me.TextBox3)
        Me.GroupBox18.Controls.Add(Me.TextBox2)
        Me.GroupBox18.Controls.Add(Me.TextBox1)
        Me.GroupBox18.Controls.Add(Me.Label111)
        Me.GroupBox18.Controls.Add(Me.Label110)
        Me.GroupBox18.Controls.Add(Me.Label112)
        Me.GroupBox18.Controls.Add(Me.Label117)
        Me.GroupBox18.Location = New System.Drawing.Point(714, 4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(420, 128)
        Me.GroupBox18.TabIndex = 3
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Visible = False
        Me.Label109.Location = New System.Drawing.Point(8, 18)
        Me.Label109.Name = "Label109"
        Me.Label17.Location = New System.Drawing.Point(8, 46)
        Me.Label17.Name = "Label17"
        Me.Button18.Location = New System.Drawing.Point(330, 14)
        Me.Button18.Name = "Button18"
        Me.Button17.Location = New System.Drawing.Point(330, 40)
        Me.Button17.Name = "Button17"
        Me.Panel12.Controls.Add(Me.Uc_select_color1)
        Me.Panel12.Controls.Add(Me.NumericUpDown2)
        Me.Panel12.Controls.Add(Me.Label114)
        Me.Panel12.Controls.Add(Me.Label115)
        Me.Panel12.Controls.Add(Me.Label116)
        Me.Panel12.Controls.Add(Me.CheckBox1)
        Me.Panel12.Controls.Add(Me.NumericUpDown1)
        Me.Panel12.Location = New System.Drawing.Point(8, 66)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(404, 28)
        Me.NumericUpDown2.Location = New System.Drawing.Point(180, 3)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(50, 20)
        Me.Label114.Location = New System.Drawing.Point(3, 6)
        Me.Label114.Name = "Label114"
        Me.Label115.Location = New System.Drawing.Point(235, 6)
        Me.Label115.Name = "Label115"
        Me.Label116.Location = New System.Drawing.Point(360, 6)
        Me.Label116.Name = "Label116"
        Me.CheckBox1.Location = New System.Drawing.Point(340, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.NumericUpDown1.Location = New System.Drawing.Point(280, 3)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(50, 20)
        Me.Label113.Location = New System.Drawing.Point(8, 100)
        Me.Label113.Name = "Label113"
        Me.TextBox1.Location = New System.Drawing.Point(60, 98)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox2.Location = New System.Drawing.Point(170, 98)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox3.Location = New System.Drawing.Point(280, 98)
        Me.TextBox3.Name = "TextBox3"
        Me.Label110.Location = New System.Drawing.Point(120, 18)
        Me.Label110.Name = "Label110"
        Me.Label111.Location = New System.Drawing.Point(230, 18)
        Me.Label111.Name = "Label111"
        Me.Label112.Location = New System.Drawing.Point(120, 46)
        Me.Label112.Name = "Label112"
        Me.Label117.Location = New System.Drawing.Point(330, 70)
        Me.Label117.Name = "Label117"
        '
        'TabPage_AJAX
        '
        Me.TabPage_AJAX.Controls.Add(Me.GroupBox13)
        Me.TabPage_AJAX.Controls.Add(Me.GroupBox3)
        Me.TabPage_AJAX.Controls.Add(Me.PictureBox9)
        Me.TabPage_AJAX.Location = New System.Drawing.Point(4, 23)
        Me.TabPage_AJAX.Name = "TabPage_AJAX"
        Me.TabPage_AJAX.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_AJAX.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage_AJAX.TabIndex = 17
        Me.TabPage_AJAX.Text = "AJAX"
        Me.TabPage_AJAX.UseVisualStyleBackColor = True
        Me.GroupBox13.Controls.Add(Me.Label54)
        Me.GroupBox13.Controls.Add(Me.ajax_show_field)
        Me.GroupBox13.Controls.Add(Me.Button33)
        Me.GroupBox13.Controls.Add(Me.Button27)
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.ajax_update_show_field)
        Me.GroupBox13.Controls.Add(Me.Button36)
        Me.GroupBox13.Controls.Add(Me.Button7)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(520, 80)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Ajax Layers"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(8, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Show in Layers:"
        Me.ajax_show_field.Location = New System.Drawing.Point(110, 19)
        Me.ajax_show_field.Name = "ajax_show_field"
        Me.ajax_show_field.Size = New System.Drawing.Size(250, 20)
        Me.ajax_show_field.TabIndex = 1
        Me.Button33.Location = New System.Drawing.Point(365, 18)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 22)
        Me.Button33.TabIndex = 2
        Me.Button33.Text = "Select"
        Me.Button33.UseVisualStyleBackColor = True
        Me.Button27.Location = New System.Drawing.Point(430, 18)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(60, 22)
        Me.Button27.TabIndex = 3
        Me.Button27.Text = "Clear"
        Me.Button27.UseVisualStyleBackColor = True
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 50)
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "Update Layers:"
        Me.ajax_update_show_field.Location = New System.Drawing.Point(110, 47)
        Me.ajax_update_show_field.Name = "ajax_update_show_field"
        Me.ajax_update_show_field.Size = New System.Drawing.Size(250, 20)
        Me.ajax_update_show_field.TabIndex = 5
        Me.Button36.Location = New System.Drawing.Point(365, 46)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(60, 22)
        Me.Button36.TabIndex = 6
        Me.Button36.Text = "Select"
        Me.Button36.UseVisualStyleBackColor = True
        Me.Button7.Location = New System.Drawing.Point(430, 46)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 22)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Clear"
        Me.Button7.UseVisualStyleBackColor = True
        Me.GroupBox3.Controls.Add(Me.ajax_auto_refresh)
        Me.GroupBox3.Controls.Add(Me.Label88)
        Me.GroupBox3.Controls.Add(Me.ajax_auto_refresh_time)
        Me.GroupBox3.Controls.Add(Me.Label89)
        Me.GroupBox3.Location = New System.Drawing.Point(532, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 80)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Auto Refresh"
        Me.ajax_auto_refresh.AutoSize = True
        Me.ajax_auto_refresh.Location = New System.Drawing.Point(8, 20)
        Me.ajax_auto_refresh.Name = "ajax_auto_refresh"
        Me.ajax_auto_refresh.TabIndex = 0
        Me.ajax_auto_refresh.Text = "Refresh Automatically"
        Me.ajax_auto_refresh.UseVisualStyleBackColor = True
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(8, 50)
        Me.Label88.Name = "Label88"
        Me.Label88.TabIndex = 1
        Me.Label88.Text = "Every:"
        Me.ajax_auto_refresh_time.Location = New System.Drawing.Point(60, 47)
        Me.ajax_auto_refresh_time.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.ajax_auto_refresh_time.Name = "ajax_auto_refresh_time"
        Me.ajax_auto_refresh_time.Size = New System.Drawing.Size(70, 20)
        Me.ajax_auto_refresh_time.TabIndex = 2
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(135, 50)
        Me.Label89.Name = "Label89"
        Me.Label89.TabIndex = 3
        Me.Label89.Text = "second(s)"
        Me.PictureBox9.Image = tip
        Me.PictureBox9.Location = New System.Drawing.Point(790, 10)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.TabStop = False
        '
        'TabPage服务器事件
        '
        Me.TabPage服务器事件.Controls.Add(Me.GroupBox8)
        Me.TabPage服务器事件.Location = New System.Drawing.Point(4, 23)
        Me.TabPage服务器事件.Name = "TabPage服务器事件"
        Me.TabPage服务器事件.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage服务器事件.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage服务器事件.TabIndex = 18
        Me.TabPage服务器事件.Text = "Server Events"
        Me.TabPage服务器事件.UseVisualStyleBackColor = True
        Me.GroupBox8.Controls.Add(Me.server_click)
        Me.GroupBox8.Controls.Add(Me.Button48)
        Me.GroupBox8.Controls.Add(Me.Button45)
        Me.GroupBox8.Controls.Add(Me.Button44)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(700, 130)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Server Click Code"
        Me.server_click.ContextMenuStrip = Me.cm_richtext
        Me.server_click.Location = New System.Drawing.Point(8, 18)
        Me.server_click.Name = "server_click"
        Me.server_click.Size = New System.Drawing.Size(600, 104)
        Me.server_click.TabIndex = 0
        Me.server_click.Text = ""
        Me.Button48.Location = New System.Drawing.Point(615, 18)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(75, 22)
        Me.Button48.TabIndex = 1
        Me.Button48.Text = "Edit"
        Me.Button48.UseVisualStyleBackColor = True
        Me.Button45.Location = New System.Drawing.Point(615, 44)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(75, 22)
        Me.Button45.TabIndex = 2
        Me.Button45.Text = "Clear"
        Me.Button45.UseVisualStyleBackColor = True
        'Button44's handler is empty (uc_property.control_events.vb), so the button is kept hidden.
        Me.Button44.Location = New System.Drawing.Point(615, 70)
        Me.Button44.Name = "Button44"
        Me.Button44.Visible = False
        '
        'TabPage特效1
        '
        Me.TabPage特效1.Controls.Add(Me.Special_effects0)
        Me.TabPage特效1.Controls.Add(Me.PictureBox1)
        Me.TabPage特效1.Controls.Add(Me.Special_effects1)
        Me.TabPage特效1.Controls.Add(Me.PictureBox2)
        Me.TabPage特效1.Controls.Add(Me.Button53)
        Me.TabPage特效1.Controls.Add(Me.PictureBox3)
        Me.TabPage特效1.Controls.Add(Me.Special_effects_content)
        Me.TabPage特效1.Controls.Add(Me.Special_effects)
        Me.TabPage特效1.Controls.Add(Me.RadioButton2)
        Me.TabPage特效1.Controls.Add(Me.Button54)
        Me.TabPage特效1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage特效1.Name = "TabPage特效1"
        Me.TabPage特效1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage特效1.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage特效1.TabIndex = 19
        Me.TabPage特效1.Text = "Special Effects"
        Me.TabPage特效1.UseVisualStyleBackColor = True
        Me.Special_effects0.AutoSize = True
        Me.Special_effects0.Location = New System.Drawing.Point(8, 8)
        Me.Special_effects0.Name = "Special_effects0"
        Me.Special_effects0.TabIndex = 0
        Me.Special_effects0.Text = "None"
        Me.PictureBox1.Image = tip
        Me.PictureBox1.Location = New System.Drawing.Point(90, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabStop = False
        Me.Special_effects1.AutoSize = True
        Me.Special_effects1.Location = New System.Drawing.Point(8, 32)
        Me.Special_effects1.Name = "Special_effects1"
        Me.Special_effects1.TabIndex = 1
        Me.Special_effects1.Text = "Combo Box"
        Me.PictureBox2.Image = tip
        Me.PictureBox2.Location = New System.Drawing.Point(110, 33)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabStop = False
        Me.Button53.Location = New System.Drawing.Point(130, 29)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(75, 22)
        Me.Button53.TabIndex = 2
        Me.Button53.Text = "Settings"
        Me.Button53.UseVisualStyleBackColor = True
        Me.PictureBox3.Image = tip
        Me.PictureBox3.Location = New System.Drawing.Point(210, 33)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabStop = False
        Me.Special_effects_content.Location = New System.Drawing.Point(8, 58)
        Me.Special_effects_content.Multiline = True
        Me.Special_effects_content.Name = "Special_effects_content"
        Me.Special_effects_content.ReadOnly = True
        Me.Special_effects_content.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Special_effects_content.Size = New System.Drawing.Size(600, 74)
        Me.Special_effects_content.TabIndex = 3
        'Special_effects holds the effect name set by the radio buttons; RadioButton2 and Button54
        'have no handler. All three are kept hidden.
        Me.Special_effects.Location = New System.Drawing.Point(620, 8)
        Me.Special_effects.Name = "Special_effects"
        Me.Special_effects.Visible = False
        Me.RadioButton2.Location = New System.Drawing.Point(620, 32)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Visible = False
        Me.Button54.Location = New System.Drawing.Point(620, 58)
        Me.Button54.Name = "Button54"
        Me.Button54.Visible = False
        '
        'TabPage补充样式
        '
        Me.TabPage补充样式.Controls.Add(Me.Label90)
        Me.TabPage补充样式.Controls.Add(Me.css_other)
        Me.TabPage补充样式.Controls.Add(Me.Button11)
        Me.TabPage补充样式.Controls.Add(Me.Button12)
        Me.TabPage补充样式.Location = New System.Drawing.Point(4, 23)
        Me.TabPage补充样式.Name = "TabPage补充样式"
        Me.TabPage补充样式.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage补充样式.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage补充样式.TabIndex = 20
        Me.TabPage补充样式.Text = "Extra CSS"
        Me.TabPage补充样式.UseVisualStyleBackColor = True
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(8, 8)
        Me.Label90.Name = "Label90"
        Me.Label90.TabIndex = 0
        Me.Label90.Text = "Extra CSS of the slice:"
        Me.css_other.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.css_other.ContextMenuStrip = Me.ContextMenuStrip1
        Me.css_other.Location = New System.Drawing.Point(8, 26)
        Me.css_other.Name = "css_other"
        Me.css_other.ShowVRuler = False
        Me.css_other.Size = New System.Drawing.Size(600, 106)
        Me.css_other.TabIndex = 1
        Me.Button11.Location = New System.Drawing.Point(615, 26)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 22)
        Me.Button11.TabIndex = 2
        Me.Button11.Text = "Edit"
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button12.Location = New System.Drawing.Point(615, 52)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 22)
        Me.Button12.TabIndex = 3
        Me.Button12.Text = "Clear"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'TabPage输出
        '
        Me.TabPage输出.Controls.Add(Me.RichTextBox1)
        Me.TabPage输出.Location = New System.Drawing.Point(4, 23)
        Me.TabPage输出.Name = "TabPage输出"
        Me.TabPage输出.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage输出.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage输出.TabIndex = 21
        Me.TabPage输出.Text = "Output"
        Me.TabPage输出.UseVisualStyleBackColor = True
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(1362, 155)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'StatusStrip1, components, bg_img
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel_out_path, Me.ToolStripStatusLabel_类型})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 188)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1376, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel_out_path.Name = "ToolStripStatusLabel_out_path"
        Me.ToolStripStatusLabel_类型.Name = "ToolStripStatusLabel_类型"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.SuperTooltip1.DefaultFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperTooltip1.MinimumTooltipSize = New System.Drawing.Size(330, 50)
        Me.bg_img.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    End Sub
End Class
