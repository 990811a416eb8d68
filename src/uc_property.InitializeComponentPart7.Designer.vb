Partial Class uc_property
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.bg_img.Location = New System.Drawing.Point(691, 67)
        Me.bg_img.Margin = New System.Windows.Forms.Padding(0)
        Me.bg_img.Name = "bg_img"
        Me.bg_img.Size = New System.Drawing.Size(341, 27)
        Me.bg_img.TabIndex = 123
        '
        'include_file
        '
        Me.include_file.AutoSize = True
        Me.include_file.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.include_file.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.include_file.Location = New System.Drawing.Point(45, 1)
        Me.include_file.Margin = New System.Windows.Forms.Padding(0)
        Me.include_file.Name = "include_file"
        Me.include_file.Size = New System.Drawing.Size(240, 22)
        Me.include_file.TabIndex = 49
        '
        'back_ground_color
        '
        Me.back_ground_color.color = ""
        Me.back_ground_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.back_ground_color.Location = New System.Drawing.Point(691, 40)
        Me.back_ground_color.Margin = New System.Windows.Forms.Padding(0)
        Me.back_ground_color.Name = "back_ground_color"
        Me.back_ground_color.Size = New System.Drawing.Size(91, 21)
        Me.back_ground_color.TabIndex = 72
        '
        'border_color
        '
        Me.border_color.color = ""
        Me.border_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.border_color.Location = New System.Drawing.Point(71, 3)
        Me.border_color.Margin = New System.Windows.Forms.Padding(0)
        Me.border_color.Name = "border_color"
        Me.border_color.Size = New System.Drawing.Size(91, 21)
        Me.border_color.TabIndex = 49
        '
        'link_active
        '
        Me.link_active.color = ""
        Me.link_active.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_active.Location = New System.Drawing.Point(250, 75)
        Me.link_active.Margin = New System.Windows.Forms.Padding(0)
        Me.link_active.Name = "link_active"
        Me.link_active.Size = New System.Drawing.Size(91, 21)
        Me.link_active.TabIndex = 98
        '
        'link_hover
        '
        Me.link_hover.color = ""
        Me.link_hover.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_hover.Location = New System.Drawing.Point(71, 75)
        Me.link_hover.Margin = New System.Windows.Forms.Padding(0)
        Me.link_hover.Name = "link_hover"
        Me.link_hover.Size = New System.Drawing.Size(91, 21)
        Me.link_hover.TabIndex = 97
        '
        'link_visited
        '
        Me.link_visited.color = ""
        Me.link_visited.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_visited.Location = New System.Drawing.Point(250, 52)
        Me.link_visited.Margin = New System.Windows.Forms.Padding(0)
        Me.link_visited.Name = "link_visited"
        Me.link_visited.Size = New System.Drawing.Size(91, 21)
        Me.link_visited.TabIndex = 94
        '
        'link_normal
        '
        Me.link_normal.color = ""
        Me.link_normal.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.link_normal.Location = New System.Drawing.Point(71, 52)
        Me.link_normal.Margin = New System.Windows.Forms.Padding(0)
        Me.link_normal.Name = "link_normal"
        Me.link_normal.Size = New System.Drawing.Size(91, 21)
        Me.link_normal.TabIndex = 93
        '
        'url
        '
        Me.url.AutoSize = True
        Me.url.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.url.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.url.Location = New System.Drawing.Point(26, 3)
        Me.url.Margin = New System.Windows.Forms.Padding(0)
        Me.url.Name = "url"
        Me.url.Size = New System.Drawing.Size(308, 22)
        Me.url.TabIndex = 47
        '
        'font_color
        '
        Me.font_color.color = ""
        Me.font_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.font_color.Location = New System.Drawing.Point(44, 46)
        Me.font_color.Margin = New System.Windows.Forms.Padding(0)
        Me.font_color.Name = "font_color"
        Me.font_color.Size = New System.Drawing.Size(91, 21)
        Me.font_color.TabIndex = 91
        '
        'data_link
        '
        Me.data_link.AutoSize = True
        Me.data_link.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.data_link.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.data_link.Location = New System.Drawing.Point(34, 5)
        Me.data_link.Margin = New System.Windows.Forms.Padding(0)
        Me.data_link.Name = "data_link"
        Me.data_link.Size = New System.Drawing.Size(244, 22)
        Me.data_link.TabIndex = 77
        '
        'is_menu_color
        '
        Me.is_menu_color.color = ""
        Me.is_menu_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_color.Location = New System.Drawing.Point(63, 5)
        Me.is_menu_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_color.Name = "is_menu_color"
        Me.is_menu_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_color.TabIndex = 56
        '
        'is_menu_space_bg
        '
        Me.is_menu_space_bg.AutoSize = True
        Me.is_menu_space_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_space_bg.Location = New System.Drawing.Point(75, 2)
        Me.is_menu_space_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_space_bg.Name = "is_menu_space_bg"
        Me.is_menu_space_bg.Size = New System.Drawing.Size(91, 27)
        Me.is_menu_space_bg.TabIndex = 89
        '
        'is_menu_border_color
        '
        Me.is_menu_border_color.color = ""
        Me.is_menu_border_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_border_color.Location = New System.Drawing.Point(75, 5)
        Me.is_menu_border_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_border_color.Name = "is_menu_border_color"
        Me.is_menu_border_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_border_color.TabIndex = 45
        '
        'is_menu_bg
        '
        Me.is_menu_bg.AutoSize = True
        Me.is_menu_bg.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_bg.Location = New System.Drawing.Point(639, 7)
        Me.is_menu_bg.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_bg.Name = "is_menu_bg"
        Me.is_menu_bg.Size = New System.Drawing.Size(102, 27)
        Me.is_menu_bg.TabIndex = 101
        '
        'is_menu_bg_color
        '
        Me.is_menu_bg_color.color = ""
        Me.is_menu_bg_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_menu_bg_color.Location = New System.Drawing.Point(431, 10)
        Me.is_menu_bg_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_menu_bg_color.Name = "is_menu_bg_color"
        Me.is_menu_bg_color.Size = New System.Drawing.Size(91, 21)
        Me.is_menu_bg_color.TabIndex = 102
        '
        'form_server_submit
        '
        Me.form_server_submit.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.form_server_submit.Location = New System.Drawing.Point(59, 81)
        Me.form_server_submit.Name = "form_server_submit"
        Me.form_server_submit.Size = New System.Drawing.Size(382, 55)
        Me.form_server_submit.TabIndex = 54
        Me.form_server_submit.Visible = False
        '
        'form_js_submit
        '
        Me.form_js_submit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.form_js_submit.Location = New System.Drawing.Point(485, 14)
        Me.form_js_submit.Name = "form_js_submit"
        Me.form_js_submit.Size = New System.Drawing.Size(743, 120)
        Me.form_js_submit.TabIndex = 26
        '
        'is_textbox_color
        '
        Me.is_textbox_color.color = ""
        Me.is_textbox_color.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_textbox_color.Location = New System.Drawing.Point(89, 65)
        Me.is_textbox_color.Margin = New System.Windows.Forms.Padding(0)
        Me.is_textbox_color.Name = "is_textbox_color"
        Me.is_textbox_color.Size = New System.Drawing.Size(91, 21)
        Me.is_textbox_color.TabIndex = 66
        '
        'Uc_property_tab1
        '
        Me.Uc_property_tab1.AutoScroll = True
        Me.Uc_property_tab1.AutoSize = True
        Me.Uc_property_tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_property_tab1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Uc_property_tab1.Location = New System.Drawing.Point(3, 3)
        Me.Uc_property_tab1.Name = "Uc_property_tab1"
        Me.Uc_property_tab1.Size = New System.Drawing.Size(1362, 155)
        Me.Uc_property_tab1.TabIndex = 0
        '
        'Uc_javascrpt_action1
        '
        Me.Uc_javascrpt_action1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_javascrpt_action1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uc_javascrpt_action1.Location = New System.Drawing.Point(3, 3)
        Me.Uc_javascrpt_action1.Name = "Uc_javascrpt_action1"
        Me.Uc_javascrpt_action1.Size = New System.Drawing.Size(743, 116)
        Me.Uc_javascrpt_action1.TabIndex = 0
        '
        'Uc_javascrpt_action2
        '
        Me.Uc_javascrpt_action2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_javascrpt_action2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uc_javascrpt_action2.Location = New System.Drawing.Point(3, 3)
        Me.Uc_javascrpt_action2.Name = "Uc_javascrpt_action2"
        Me.Uc_javascrpt_action2.Size = New System.Drawing.Size(743, 117)
        Me.Uc_javascrpt_action2.TabIndex = 0
        '
        'Uc_javascrpt_action3
        '
        Me.Uc_javascrpt_action3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Uc_javascrpt_action3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uc_javascrpt_action3.Location = New System.Drawing.Point(3, 3)
        Me.Uc_javascrpt_action3.Name = "Uc_javascrpt_action3"
        Me.Uc_javascrpt_action3.Size = New System.Drawing.Size(743, 117)
        Me.Uc_javascrpt_action3.TabIndex = 0
        '
        'Bcastr41
        '
        Me.Bcastr41.AutoSize = True
        Me.Bcastr41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bcastr41.Location = New System.Drawing.Point(298, 30)
        Me.Bcastr41.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Bcastr41.Name = "Bcastr41"
        Me.Bcastr41.Size = New System.Drawing.Size(500, 94)
        Me.Bcastr41.TabIndex = 83
        '
        'vedio_source1
        '
        Me.vedio_source1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vedio_source1.Location = New System.Drawing.Point(10, 34)
        Me.vedio_source1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.vedio_source1.Name = "vedio_source1"
        Me.vedio_source1.Size = New System.Drawing.Size(430, 77)
        Me.vedio_source1.TabIndex = 89
        '
        'isVedioFile
        '
        Me.isVedioFile.AutoSize = True
        Me.isVedioFile.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.isVedioFile.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.isVedioFile.Location = New System.Drawing.Point(74, 17)
        Me.isVedioFile.Margin = New System.Windows.Forms.Padding(0)
        Me.isVedioFile.Name = "isVedioFile"
        Me.isVedioFile.Size = New System.Drawing.Size(304, 22)
        Me.isVedioFile.TabIndex = 102
        '
        'Uc_select_color2
        '
        Me.Uc_select_color2.color = ""
        Me.Uc_select_color2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Uc_select_color2.Location = New System.Drawing.Point(229, 43)
        Me.Uc_select_color2.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_select_color2.Name = "Uc_select_color2"
        Me.Uc_select_color2.Size = New System.Drawing.Size(91, 21)
        Me.Uc_select_color2.TabIndex = 92
        '
        'Uc_select_color1
        '
        Me.Uc_select_color1.color = ""
        Me.Uc_select_color1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Uc_select_color1.Location = New System.Drawing.Point(81, 3)
        Me.Uc_select_color1.Margin = New System.Windows.Forms.Padding(0)
        Me.Uc_select_color1.Name = "Uc_select_color1"
        Me.Uc_select_color1.Size = New System.Drawing.Size(91, 21)
        Me.Uc_select_color1.TabIndex = 45
        '
        'is_flash_file
        '
        Me.is_flash_file.AutoSize = True
        Me.is_flash_file.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.is_flash_file.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_flash_file.Location = New System.Drawing.Point(7, 41)
        Me.is_flash_file.Margin = New System.Windows.Forms.Padding(0)
        Me.is_flash_file.Name = "is_flash_file"
        Me.is_flash_file.Size = New System.Drawing.Size(136, 22)
        Me.is_flash_file.TabIndex = 64
        '
        'is_insert_pic_url
        '
        Me.is_insert_pic_url.AutoSize = True
        Me.is_insert_pic_url.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.is_insert_pic_url.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.is_insert_pic_url.Location = New System.Drawing.Point(8, 41)
        Me.is_insert_pic_url.Margin = New System.Windows.Forms.Padding(0)
        Me.is_insert_pic_url.Name = "is_insert_pic_url"
        Me.is_insert_pic_url.Size = New System.Drawing.Size(123, 22)
        Me.is_insert_pic_url.TabIndex = 57
        '
        'uc_property
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Name = "uc_property"
        Me.Size = New System.Drawing.Size(1376, 210)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage普通属性.ResumeLayout(False)
        Me.TabPage普通属性.PerformLayout()
        CType(Me.PictureBox76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.border_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage链接和距离.ResumeLayout(False)
        Me.TabPage链接和距离.PerformLayout()
        Me.cm_richtext.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._padding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.padding_bottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.padding_right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.padding_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.padding_left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.PictureBox53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox45, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage文本.ResumeLayout(False)
        Me.TabPage文本.PerformLayout()
        CType(Me.PictureBox55, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.PictureBox58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox57, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.font_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage数据源.ResumeLayout(False)
        Me.TabPage数据源.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.data_top_num, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage数据.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.field_len, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage下拉菜单.ResumeLayout(False)
        Me.TabPage下拉菜单.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.PictureBox80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_FILTER_alpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.PictureBox74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_font_size, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_space_bg_height, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_border_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.is_menu_width, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage表单.ResumeLayout(False)
        Me.TabPage表单.PerformLayout()
        Me.TabPage网页控件.ResumeLayout(False)
        Me.TabPage网页控件.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.is_data_list_column_num, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage滚动.ResumeLayout(False)
        Me.TabPage滚动.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage滑动门.ResumeLayout(False)
        Me.TabPage滑动门.PerformLayout()
        CType(Me.PictureBox77, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageJAVASCRIPT.ResumeLayout(False)
        Me.TabPageJAVASCRIPT.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage滤镜.ResumeLayout(False)
        Me.TabPage滤镜.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FILTER_alpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageFlash图片切换.ResumeLayout(False)
        Me.TabPageFlash图片切换.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_swf_switch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage视频.ResumeLayout(False)
        Me.TabPage视频.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage播入.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_AJAX.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ajax_auto_refresh_time, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage服务器事件.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage特效1.ResumeLayout(False)
        Me.TabPage特效1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage补充样式.ResumeLayout(False)
        Me.TabPage补充样式.PerformLayout()
        Me.TabPage输出.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
