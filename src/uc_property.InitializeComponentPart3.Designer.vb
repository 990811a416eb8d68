Partial Class uc_property
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_property))
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label59.Location = New System.Drawing.Point(181, 78)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(69, 14)
        Me.Label59.TabIndex = 96
        Me.Label59.Text = "Acitve Color:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label60.Location = New System.Drawing.Point(6, 78)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(67, 14)
        Me.Label60.TabIndex = 95
        Me.Label60.Text = "Hover Color:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label61.Location = New System.Drawing.Point(181, 55)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(71, 14)
        Me.Label61.TabIndex = 92
        Me.Label61.Text = "Visited Color:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label62.Location = New System.Drawing.Point(6, 55)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(63, 14)
        Me.Label62.TabIndex = 91
        Me.Label62.Text = "Norm Color:"
        '
        'Button60
        '
        Me.Button60.Location = New System.Drawing.Point(448, 75)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(162, 21)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button60, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Current Link means the link on the current page and also pointing to the curren" & _
        "t page. If you have no idea on how to set the current link style, please view th" & _
        "e related tutorial >> ", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.Button60.TabIndex = 90
        Me.Button60.Text = "Setting"
        Me.ToolTip1.SetToolTip(Me.Button60, "其它样式")
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox47)
        Me.Panel1.Controls.Add(Me.PictureBox46)
        Me.Panel1.Controls.Add(Me.PictureBox45)
        Me.Panel1.Controls.Add(Me.url)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.url_target)
        Me.Panel1.Controls.Add(Me.title)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(6, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(620, 27)
        Me.Panel1.TabIndex = 54
        '
        'PictureBox47
        '
        Me.PictureBox47.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox47.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox47.Location = New System.Drawing.Point(604, 6)
        Me.PictureBox47.Name = "PictureBox47"
        Me.PictureBox47.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox47, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox47.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox47.TabIndex = 108
        Me.PictureBox47.TabStop = False
        '
        'PictureBox46
        '
        Me.PictureBox46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox46.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox46.Location = New System.Drawing.Point(461, 6)
        Me.PictureBox46.Name = "PictureBox46"
        Me.PictureBox46.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox46, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox46.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox46.TabIndex = 107
        Me.PictureBox46.TabStop = False
        '
        'PictureBox45
        '
        Me.PictureBox45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox45.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox45.Location = New System.Drawing.Point(334, 6)
        Me.PictureBox45.Name = "PictureBox45"
        Me.PictureBox45.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox45, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox45.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox45.TabIndex = 106
        Me.PictureBox45.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(5, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 14)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Url:"
        '
        'url_target
        '
        Me.url_target.FormattingEnabled = True
        Me.url_target.Items.AddRange(New Object() {"_self", "_parent", "_blank", "_top"})
        Me.url_target.Location = New System.Drawing.Point(524, 3)
        Me.url_target.Name = "url_target"
        Me.url_target.Size = New System.Drawing.Size(79, 22)
        Me.url_target.TabIndex = 20
        '
        'title
        '
        Me.title.Location = New System.Drawing.Point(381, 4)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(79, 20)
        Me.title.TabIndex = 45
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(352, 7)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 14)
        Me.Label42.TabIndex = 46
        Me.Label42.Text = "Title:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(482, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 14)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Target:"
        '
        'Button55
        '
        Me.Button55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button55.Location = New System.Drawing.Point(629, 20)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(119, 27)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button55, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option and then the link color will be set to the same color as the " & _
        "text that is not linked.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.Button55.TabIndex = 55
        Me.Button55.Text = "Same as Text Color"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button43.Location = New System.Drawing.Point(629, 50)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(43, 45)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button43, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click this option to clear all the link color settings", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.Button43.TabIndex = 54
        Me.Button43.Text = "Clear"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'text_decoration
        '
        Me.text_decoration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.text_decoration.FormattingEnabled = True
        Me.text_decoration.Items.AddRange(New Object() {"Default", "Always with underline", "Always without underline", "Display underline onMouseOver.", "Hide Underline onMouseOver."})
        Me.text_decoration.Location = New System.Drawing.Point(409, 51)
        Me.text_decoration.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.text_decoration.Name = "text_decoration"
        Me.text_decoration.Size = New System.Drawing.Size(200, 22)
        Me.text_decoration.TabIndex = 53
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label58.Location = New System.Drawing.Point(357, 55)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(55, 14)
        Me.Label58.TabIndex = 52
        Me.Label58.Text = "Underline:"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(357, 78)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(95, 14)
        Me.Label92.TabIndex = 89
        Me.Label92.Text = "Current Link Style:"
        '
        'TabPage文本
        '
        Me.TabPage文本.AutoScroll = True
        Me.TabPage文本.Controls.Add(Me.PictureBox55)
        Me.TabPage文本.Controls.Add(Me.word)
        Me.TabPage文本.Controls.Add(Me.Button29)
        Me.TabPage文本.Controls.Add(Me.GroupBox19)
        Me.TabPage文本.Controls.Add(Me.GroupBox22)
        Me.TabPage文本.Controls.Add(Me.Button5)
        Me.TabPage文本.Controls.Add(Me.Button34)
        Me.TabPage文本.Controls.Add(Me.Label8)
        Me.TabPage文本.Location = New System.Drawing.Point(4, 23)
        Me.TabPage文本.Name = "TabPage文本"
        Me.TabPage文本.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage文本.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage文本.TabIndex = 12
        Me.TabPage文本.Text = "Font & Text"
        Me.TabPage文本.UseVisualStyleBackColor = True
        '
        'PictureBox55
        '
        Me.PictureBox55.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox55.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox55.Location = New System.Drawing.Point(90, 4)
        Me.PictureBox55.Name = "PictureBox55"
        Me.PictureBox55.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox55, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can enter text for the selected slice, view how to do this >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox55.TabIndex = 107
        Me.PictureBox55.TabStop = False
        '
        'word
        '
        Me.word.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.word.ContextMenuStrip = Me.ContextMenuStrip1
        Me.word.IsReadOnly = False
        Me.word.Location = New System.Drawing.Point(8, 24)
        Me.word.Name = "word"
        Me.word.ShowVRuler = False
        Me.word.Size = New System.Drawing.Size(431, 108)
        Me.word.TabIndex = 86
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "cm_richtext"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 92)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem1.Text = "Cut"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem2.Text = "Copy"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem3.Text = "Paste"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem4.Text = "Select All"
        '
        'Button29
        '
        Me.Button29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button29.Location = New System.Drawing.Point(297, 1)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(41, 22)
        Me.Button29.TabIndex = 85
        Me.Button29.Text = "Text"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.PictureBox58)
        Me.GroupBox19.Controls.Add(Me.PictureBox57)
        Me.GroupBox19.Controls.Add(Me.Button51)
        Me.GroupBox19.Controls.Add(Me.Button50)
        Me.GroupBox19.Controls.Add(Me.html_last)
        Me.GroupBox19.Controls.Add(Me.html_pre)
        Me.GroupBox19.Controls.Add(Me.Button25)
        Me.GroupBox19.Controls.Add(Me.Button26)
        Me.GroupBox19.Controls.Add(Me.Button23)
        Me.GroupBox19.Controls.Add(Me.Button24)
        Me.GroupBox19.Controls.Add(Me.Label86)
        Me.GroupBox19.Controls.Add(Me.Label121)
        Me.GroupBox19.Location = New System.Drawing.Point(718, 0)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(475, 132)
        Me.GroupBox19.TabIndex = 68
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Add Codes to DIV Tag (Codes: Text, JavaScript, HTML, etc.) "
        '
        'PictureBox58
        '
        Me.PictureBox58.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox58.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox58.Location = New System.Drawing.Point(11, 93)
        Me.PictureBox58.Name = "PictureBox58"
        Me.PictureBox58.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox58, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can add codes to the DIV tag and the added codes will be located at th" & _
        "e end of the DIV tag, view how to do this >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox58.TabIndex = 110
        Me.PictureBox58.TabStop = False
        '
        'PictureBox57
        '
        Me.PictureBox57.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox57.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox57.Location = New System.Drawing.Point(11, 38)
        Me.PictureBox57.Name = "PictureBox57"
        Me.PictureBox57.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox57, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can add codes to the DIV tag and the added codes will be located at t" & _
        "he beginning of the DIV tag, view how to do this >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox57.TabIndex = 109
        Me.PictureBox57.TabStop = False
        '
        'Button51
        '
        Me.Button51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button51.Location = New System.Drawing.Point(428, 76)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(39, 22)
        Me.Button51.TabIndex = 98
        Me.Button51.Text = "Text"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button50.Location = New System.Drawing.Point(428, 18)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(39, 22)
        Me.Button50.TabIndex = 97
        Me.Button50.Text = "Text"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'html_last
        '
        Me.html_last.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.html_last.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.html_last.ContextMenuStrip = Me.ContextMenuStrip1
        Me.html_last.IsReadOnly = False
        Me.html_last.Location = New System.Drawing.Point(96, 76)
        Me.html_last.Name = "html_last"
        Me.html_last.ShowVRuler = False
        Me.html_last.Size = New System.Drawing.Size(281, 46)
        Me.html_last.TabIndex = 95
        '
        'html_pre
        '
        Me.html_pre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.html_pre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.html_pre.ContextMenuStrip = Me.ContextMenuStrip1
        Me.html_pre.IsReadOnly = False
        Me.html_pre.Location = New System.Drawing.Point(96, 20)
        Me.html_pre.Name = "html_pre"
        Me.html_pre.ShowVRuler = False
        Me.html_pre.Size = New System.Drawing.Size(281, 47)
        Me.html_pre.TabIndex = 94
        '
        'Button25
        '
        Me.Button25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button25.Location = New System.Drawing.Point(379, 99)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(88, 23)
        Me.Button25.TabIndex = 87
        Me.Button25.Text = "Clear"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button26.Location = New System.Drawing.Point(379, 76)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(49, 23)
        Me.Button26.TabIndex = 86
        Me.Button26.Text = "HTML"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button23.Location = New System.Drawing.Point(379, 44)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(88, 22)
        Me.Button23.TabIndex = 85
        Me.Button23.Text = "Clear"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button24.Location = New System.Drawing.Point(379, 18)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(49, 22)
        Me.Button24.TabIndex = 84
        Me.Button24.Text = "HTML"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(8, 21)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(88, 14)
        Me.Label86.TabIndex = 96
        Me.Label86.Text = "At the beginning:"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(8, 76)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(60, 14)
        Me.Label121.TabIndex = 93
        Me.Label121.Text = "At the end:"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.PictureBox56)
        Me.GroupBox22.Controls.Add(Me.Button52)
        Me.GroupBox22.Controls.Add(Me.font_family)
        Me.GroupBox22.Controls.Add(Me.Label128)
        Me.GroupBox22.Controls.Add(Me.font_size)
        Me.GroupBox22.Controls.Add(Me.line_height)
        Me.GroupBox22.Controls.Add(Me.Label126)
        Me.GroupBox22.Controls.Add(Me.Label127)
        Me.GroupBox22.Controls.Add(Me.Label125)
        Me.GroupBox22.Controls.Add(Me.font_color)
        Me.GroupBox22.Controls.Add(Me.is_bold)
        Me.GroupBox22.Controls.Add(Me.Label9)
        Me.GroupBox22.Controls.Add(Me.text_align)
        Me.GroupBox22.Controls.Add(Me.Label10)
        Me.GroupBox22.Controls.Add(Me.Label11)
        Me.GroupBox22.Location = New System.Drawing.Point(444, 0)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(270, 132)
        Me.GroupBox22.TabIndex = 84
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Font:"
        '
        'PictureBox56
        '
        Me.PictureBox56.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox56.Image = My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox56.Location = New System.Drawing.Point(37, -1)
        Me.PictureBox56.Name = "PictureBox56"
        Me.PictureBox56.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox56, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the font property of the text you entered into the selected sl" & _
        "ice, view how to do this >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.PictureBox56.TabIndex = 108
        Me.PictureBox56.TabStop = False
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(138, 45)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(37, 23)
        Me.Button52.TabIndex = 92
        Me.Button52.Text = "取色"
        Me.Button52.UseVisualStyleBackColor = True
        Me.Button52.Visible = False
        '
        'font_family
        '
        Me.font_family.FormattingEnabled = True
        Me.font_family.Items.AddRange(New Object() {"", "Arial, Helvetica", "Arial, Geneva", "Arial, 'Times New Roman',Times, serif", "'Courier New', Courier, monospace", "Tahoma, Geneva", "'Trebuchet MS', Arial, Helvetica", "'Arial Black', Gadget"})
        Me.font_family.Location = New System.Drawing.Point(74, 102)
        Me.font_family.Name = "font_family"
        Me.font_family.Size = New System.Drawing.Size(191, 22)
        Me.font_family.TabIndex = 90
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(11, 104)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(64, 14)
        Me.Label128.TabIndex = 89
        Me.Label128.Text = "Font Famliy:"
        '
        'font_size
        '
        Me.font_size.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.font_size.Location = New System.Drawing.Point(44, 18)
        Me.font_size.Name = "font_size"
        Me.font_size.Size = New System.Drawing.Size(73, 20)
        Me.font_size.TabIndex = 32
        '
        'line_height
        '
        Me.line_height.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.line_height.Location = New System.Drawing.Point(196, 75)
        Me.line_height.Name = "line_height"
        Me.line_height.Size = New System.Drawing.Size(51, 20)
        Me.line_height.TabIndex = 88
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(247, 79)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(19, 14)
        Me.Label126.TabIndex = 86
        Me.Label126.Text = "px"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(117, 22)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(19, 14)
        Me.Label127.TabIndex = 87
        Me.Label127.Text = "px"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label125.Location = New System.Drawing.Point(125, 78)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(72, 14)
        Me.Label125.TabIndex = 84
        Me.Label125.Text = "Line Spacing:"
        '
        'is_bold
        '
        Me.is_bold.AutoSize = True
        Me.is_bold.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_bold.Location = New System.Drawing.Point(142, 20)
        Me.is_bold.Name = "is_bold"
        Me.is_bold.Size = New System.Drawing.Size(46, 18)
        Me.is_bold.TabIndex = 33
        Me.is_bold.Text = "bold"
        Me.is_bold.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(9, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 14)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Size:"
        '
        'text_align
        '
        Me.text_align.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.text_align.FormattingEnabled = True
        Me.text_align.Items.AddRange(New Object() {"", "Left", "Center", "Right"})
        Me.text_align.Location = New System.Drawing.Point(44, 74)
        Me.text_align.Name = "text_align"
        Me.text_align.Size = New System.Drawing.Size(73, 22)
        Me.text_align.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(9, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 14)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Color:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(9, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 14)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Align:"
        '
        'Button5
        '
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(389, 1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 22)
        Me.Button5.TabIndex = 83
        Me.Button5.Text = "Clear"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button34.Location = New System.Drawing.Point(339, 1)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(49, 22)
        Me.Button34.TabIndex = 35
        Me.Button34.Text = "HTML"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(6, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 14)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Text/HTML Text:"
        '
        'TabPage数据源
        '
        Me.TabPage数据源.Controls.Add(Me.Panel11)
        Me.TabPage数据源.Controls.Add(Me.Panel9)
        Me.TabPage数据源.Controls.Add(Me.is_pages_num)
        Me.TabPage数据源.Location = New System.Drawing.Point(4, 23)
        Me.TabPage数据源.Name = "TabPage数据源"
        Me.TabPage数据源.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage数据源.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage数据源.TabIndex = 19
        Me.TabPage数据源.Text = "Data Sources"
        Me.TabPage数据源.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.is_pages_content)
        Me.Panel11.Location = New System.Drawing.Point(6, 49)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(813, 30)
        Me.Panel11.TabIndex = 92
        '
        'is_pages_content
        '
        Me.is_pages_content.AutoSize = True
        Me.is_pages_content.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_pages_content.Location = New System.Drawing.Point(9, 5)
        Me.is_pages_content.Name = "is_pages_content"
        Me.is_pages_content.Size = New System.Drawing.Size(188, 18)
        Me.is_pages_content.TabIndex = 84
        Me.is_pages_content.Text = "Set as Page Content Display Area"
        Me.is_pages_content.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel9.Controls.Add(Me.bt_算出调用条数)
        Me.Panel9.Controls.Add(Me.Button4)
        Me.Panel9.Controls.Add(Me.data_order_by)
        Me.Panel9.Controls.Add(Me.Label29)
        Me.Panel9.Controls.Add(Me.data_order_field)
        Me.Panel9.Controls.Add(Me.Label28)
        Me.Panel9.Controls.Add(Me.Button1)
        Me.Panel9.Controls.Add(Me.Button15)
        Me.Panel9.Controls.Add(Me.data_tj)
        Me.Panel9.Controls.Add(Me.data_top_num)
        Me.Panel9.Controls.Add(Me.Label20)
        Me.Panel9.Controls.Add(Me.data_table)
        Me.Panel9.Controls.Add(Me.Button10)
        Me.Panel9.Controls.Add(Me.Label24)
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Location = New System.Drawing.Point(6, 10)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1114, 31)
        Me.Panel9.TabIndex = 91
        '
        'bt_算出调用条数
        '
        Me.bt_算出调用条数.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bt_算出调用条数.Location = New System.Drawing.Point(321, 4)
        Me.bt_算出调用条数.Name = "bt_算出调用条数"
        Me.bt_算出调用条数.Size = New System.Drawing.Size(60, 23)
        Me.bt_算出调用条数.TabIndex = 83
        Me.bt_算出调用条数.Text = "Calculate"
        Me.ToolTip1.SetToolTip(Me.bt_算出调用条数, "Calculate")
        Me.bt_算出调用条数.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources._20130302073924179_easyicon_cn_16
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(175, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(22, 22)
        Me.Button4.TabIndex = 82
        Me.Button4.UseVisualStyleBackColor = True
        '
        'data_order_by
        '
        Me.data_order_by.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.data_order_by.FormattingEnabled = True
        Me.data_order_by.Items.AddRange(New Object() {"", "Reverse Order", "Normal Order"})
        Me.data_order_by.Location = New System.Drawing.Point(1002, 5)
        Me.data_order_by.Name = "data_order_by"
        Me.data_order_by.Size = New System.Drawing.Size(105, 22)
        Me.data_order_by.TabIndex = 81
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(954, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 14)
        Me.Label29.TabIndex = 80
        Me.Label29.Text = "Sort by:"
        '
        'data_order_field
        '
        Me.data_order_field.FormattingEnabled = True
        Me.data_order_field.Location = New System.Drawing.Point(843, 5)
        Me.data_order_field.Name = "data_order_field"
        Me.data_order_field.Size = New System.Drawing.Size(101, 22)
        Me.data_order_field.TabIndex = 79
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(784, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(61, 14)
        Me.Label28.TabIndex = 78
        Me.Label28.Text = "Sort Fields:"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources._20130302073924179_easyicon_cn_16
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(752, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(21, 23)
        Me.Button1.TabIndex = 72
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Image = My.Resources.Resources.mouse_select
        Me.Button15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button15.Location = New System.Drawing.Point(732, 4)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(21, 23)
        Me.Button15.TabIndex = 71
        Me.Button15.UseVisualStyleBackColor = True
        '
        'data_tj
        '
        Me.data_tj.Location = New System.Drawing.Point(503, 5)
        Me.data_tj.Name = "data_tj"
        Me.data_tj.Size = New System.Drawing.Size(228, 20)
        Me.data_tj.TabIndex = 70
        '
        'data_top_num
        '
        Me.data_top_num.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.data_top_num.Location = New System.Drawing.Point(275, 5)
        Me.data_top_num.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.data_top_num.Name = "data_top_num"
        Me.data_top_num.Size = New System.Drawing.Size(45, 20)
        Me.data_top_num.TabIndex = 61
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(392, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 14)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Associated Condition:"
        '
        'data_table
        '
        Me.data_table.Location = New System.Drawing.Point(44, 4)
        Me.data_table.Name = "data_table"
        Me.data_table.Size = New System.Drawing.Size(105, 20)
        Me.data_table.TabIndex = 35
        '
        'Button10
        '
        Me.Button10.Image = My.Resources.Resources.mouse_select
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(151, 3)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(24, 22)
        Me.Button10.TabIndex = 40
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(210, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 14)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "call quantity:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label25.Location = New System.Drawing.Point(8, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(35, 14)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "Table:"
        '
        'is_pages_num
        '
        Me.is_pages_num.AutoSize = True
        Me.is_pages_num.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_pages_num.Location = New System.Drawing.Point(15, 85)
        Me.is_pages_num.Name = "is_pages_num"
        Me.is_pages_num.Size = New System.Drawing.Size(188, 18)
        Me.is_pages_num.TabIndex = 83
        Me.is_pages_num.Text = "Set as Page Number Display Area"
        Me.is_pages_num.UseVisualStyleBackColor = True
        '
        'TabPage数据
        '
        Me.TabPage数据.AutoScroll = True
        Me.TabPage数据.Controls.Add(Me.Panel17)
        Me.TabPage数据.Controls.Add(Me.Panel16)
        Me.TabPage数据.Controls.Add(Me.Panel10)
        Me.TabPage数据.Controls.Add(Me.Panel8)
        Me.TabPage数据.Controls.Add(Me.Panel5)
        Me.TabPage数据.Location = New System.Drawing.Point(4, 23)
        Me.TabPage数据.Name = "TabPage数据"
        Me.TabPage数据.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage数据.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage数据.TabIndex = 1
        Me.TabPage数据.Text = "Data"
        Me.TabPage数据.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel17.Location = New System.Drawing.Point(6, 111)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(467, 33)
        Me.Panel17.TabIndex = 106
        Me.Panel17.Visible = False
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel16.Controls.Add(Me.is_data_banner_name)
        Me.Panel16.Controls.Add(Me.Button22)
        Me.Panel16.Controls.Add(Me.Label119)
        Me.Panel16.Controls.Add(Me.is_data_banner)
        Me.Panel16.Location = New System.Drawing.Point(834, 77)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(384, 32)
        Me.Panel16.TabIndex = 96
        '
        'is_data_banner_name
        '
        Me.is_data_banner_name.Location = New System.Drawing.Point(160, 6)
        Me.is_data_banner_name.Name = "is_data_banner_name"
        Me.is_data_banner_name.Size = New System.Drawing.Size(137, 20)
        Me.is_data_banner_name.TabIndex = 94
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(298, 5)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(78, 22)
        Me.Button22.TabIndex = 95
        Me.Button22.Text = "Generate"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label119.Location = New System.Drawing.Point(102, 9)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(59, 14)
        Me.Label119.TabIndex = 93
        Me.Label119.Text = "Ads name:"
        '
        'is_data_banner
        '
        Me.is_data_banner.AutoSize = True
        Me.is_data_banner.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_data_banner.Location = New System.Drawing.Point(8, 7)
        Me.is_data_banner.Name = "is_data_banner"
        Me.is_data_banner.Size = New System.Drawing.Size(81, 18)
        Me.is_data_banner.TabIndex = 92
        Me.is_data_banner.Text = "Advertising"
        Me.is_data_banner.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel10.Controls.Add(Me.data_link)
        Me.Panel10.Controls.Add(Me.link_from_function)
        Me.Panel10.Controls.Add(Me.link_field)
        Me.Panel10.Controls.Add(Me.Label26)
        Me.Panel10.Controls.Add(Me.template_item_field_id)
        Me.Panel10.Controls.Add(Me.Label18)
        Me.Panel10.Controls.Add(Me.data_link_target)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.Label22)
        Me.Panel10.Location = New System.Drawing.Point(6, 41)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1212, 32)
        Me.Panel10.TabIndex = 91
        '
        'link_from_function
        '
        Me.link_from_function.AutoSize = True
        Me.link_from_function.Location = New System.Drawing.Point(732, 7)
        Me.link_from_function.Name = "link_from_function"
        Me.link_from_function.Size = New System.Drawing.Size(89, 18)
        Me.link_from_function.TabIndex = 76
        Me.link_from_function.Text = "Link Function"
        Me.link_from_function.UseVisualStyleBackColor = True
        '
        'link_field
        '
        Me.link_field.FormattingEnabled = True
        Me.link_field.Location = New System.Drawing.Point(605, 5)
        Me.link_field.Name = "link_field"
        Me.link_field.Size = New System.Drawing.Size(110, 22)
        Me.link_field.TabIndex = 74
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(516, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(89, 14)
        Me.Label26.TabIndex = 73
        Me.Label26.Text = "Parameter Value:"
        '
        'template_item_field_id
        '
        Me.template_item_field_id.FormattingEnabled = True
        Me.template_item_field_id.Location = New System.Drawing.Point(380, 5)
        Me.template_item_field_id.Name = "template_item_field_id"
        Me.template_item_field_id.Size = New System.Drawing.Size(114, 22)
        Me.template_item_field_id.TabIndex = 60
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(291, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 14)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "Parameter Name:"
        '
        'data_link_target
        '
        Me.data_link_target.FormattingEnabled = True
        Me.data_link_target.Items.AddRange(New Object() {"", "_self", "_parent", "_blank", "_top"})
        Me.data_link_target.Location = New System.Drawing.Point(879, 5)
        Me.data_link_target.Name = "data_link_target"
        Me.data_link_target.Size = New System.Drawing.Size(65, 22)
        Me.data_link_target.TabIndex = 44
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(840, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 14)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Target:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(6, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 14)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "URL:"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel8.Controls.Add(Me.img_auto_scale)
        Me.Panel8.Controls.Add(Me.upload_path)
        Me.Panel8.Controls.Add(Me.Label97)
        Me.Panel8.Controls.Add(Me.title_field)
        Me.Panel8.Controls.Add(Me.alt_field)
        Me.Panel8.Controls.Add(Me.Label52)
        Me.Panel8.Controls.Add(Me.img_field)
        Me.Panel8.Controls.Add(Me.Label51)
        Me.Panel8.Controls.Add(Me.Label27)
        Me.Panel8.Location = New System.Drawing.Point(6, 76)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(822, 33)
        Me.Panel8.TabIndex = 90
        '
        'img_auto_scale
        '
        Me.img_auto_scale.AutoSize = True
        Me.img_auto_scale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.img_auto_scale.Location = New System.Drawing.Point(705, 8)
        Me.img_auto_scale.Name = "img_auto_scale"
        Me.img_auto_scale.Size = New System.Drawing.Size(103, 18)
        Me.img_auto_scale.TabIndex = 92
        Me.img_auto_scale.Text = "Image Auto Size"
        Me.img_auto_scale.UseVisualStyleBackColor = True
        '
        'upload_path
        '
        Me.upload_path.FormattingEnabled = True
        Me.upload_path.Items.AddRange(New Object() {"", "/uppic/", "/upload/"})
        Me.upload_path.Location = New System.Drawing.Point(96, 5)
        Me.upload_path.Name = "upload_path"
        Me.upload_path.Size = New System.Drawing.Size(80, 22)
        Me.upload_path.TabIndex = 91
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label97.Location = New System.Drawing.Point(6, 9)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(90, 14)
        Me.Label97.TabIndex = 90
        Me.Label97.Text = "Upload Directory:"
        '
        'title_field
        '
        Me.title_field.FormattingEnabled = True
        Me.title_field.Location = New System.Drawing.Point(439, 5)
        Me.title_field.Name = "title_field"
        Me.title_field.Size = New System.Drawing.Size(80, 22)
        Me.title_field.TabIndex = 87
        '
        'alt_field
        '
        Me.alt_field.FormattingEnabled = True
        Me.alt_field.Location = New System.Drawing.Point(621, 5)
        Me.alt_field.Name = "alt_field"
        Me.alt_field.Size = New System.Drawing.Size(78, 22)
        Me.alt_field.TabIndex = 89
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label52.Location = New System.Drawing.Point(526, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(97, 14)
        Me.Label52.TabIndex = 88
        Me.Label52.Text = "Substitution Fields:"
        '
        'img_field
        '
        Me.img_field.FormattingEnabled = True
        Me.img_field.Location = New System.Drawing.Point(283, 5)
        Me.img_field.Name = "img_field"
        Me.img_field.Size = New System.Drawing.Size(85, 22)
        Me.img_field.TabIndex = 66
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label51.Location = New System.Drawing.Point(380, 9)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(60, 14)
        Me.Label51.TabIndex = 86
        Me.Label51.Text = "Title Fields:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(185, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(99, 14)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "Image/Background:"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.Controls.Add(Me.template_item_field_title)
        Me.Panel5.Controls.Add(Me.guanlian_field)
        Me.Panel5.Controls.Add(Me.Label83)
        Me.Panel5.Controls.Add(Me.no_html)
        Me.Panel5.Controls.Add(Me.is_txt_to_html)
        Me.Panel5.Controls.Add(Me.data_ajax_update_show_field)
        Me.Panel5.Controls.Add(Me.data_ajax_show_field)
        Me.Panel5.Controls.Add(Me.lastWord)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.preWord)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.field_len)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.is_substring)
        Me.Panel5.Location = New System.Drawing.Point(6, 7)
        Me.Panel5.Name = "Panel5"
    End Sub
End Class
