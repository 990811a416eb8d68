Partial Class uc_property
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uc_property))
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox35, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox35.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox35.TabIndex = 118
        Me.PictureBox35.TabStop = False
        '
        'th
        '
        Me.th.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.th.Location = New System.Drawing.Point(41, 3)
        Me.th.Name = "th"
        Me.th.Size = New System.Drawing.Size(44, 20)
        Me.th.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(2, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 14)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Height:"
        '
        'h_auto
        '
        Me.h_auto.AutoSize = True
        Me.h_auto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.h_auto.Location = New System.Drawing.Point(106, 4)
        Me.h_auto.Name = "h_auto"
        Me.h_auto.Size = New System.Drawing.Size(49, 18)
        Me.h_auto.TabIndex = 44
        Me.h_auto.Text = "Auto"
        Me.h_auto.UseVisualStyleBackColor = True
        '
        'css_name_style
        '
        Me.css_name_style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.css_name_style.FormattingEnabled = True
        Me.css_name_style.Items.AddRange(New Object() {"ID", "CLASS"})
        Me.css_name_style.Location = New System.Drawing.Point(218, 6)
        Me.css_name_style.Name = "css_name_style"
        Me.css_name_style.Size = New System.Drawing.Size(69, 22)
        Me.css_name_style.TabIndex = 71
        '
        'scroll_style
        '
        Me.scroll_style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.scroll_style.FormattingEnabled = True
        Me.scroll_style.Items.AddRange(New Object() {"", "Horizontal", "Vertical", "Both"})
        Me.scroll_style.Location = New System.Drawing.Point(506, 102)
        Me.scroll_style.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.scroll_style.Name = "scroll_style"
        Me.scroll_style.Size = New System.Drawing.Size(73, 22)
        Me.scroll_style.TabIndex = 69
        '
        'Button6
        '
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(1154, 94)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(44, 23)
        Me.Button6.TabIndex = 46
        Me.Button6.Text = "More"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label122.Location = New System.Drawing.Point(450, 106)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(54, 14)
        Me.Label122.TabIndex = 70
        Me.Label122.Text = "ScrollBar:"
        '
        'float
        '
        Me.float.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.float.FormattingEnabled = True
        Me.float.Items.AddRange(New Object() {"", "left", "right"})
        Me.float.Location = New System.Drawing.Point(355, 102)
        Me.float.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.float.Name = "float"
        Me.float.Size = New System.Drawing.Size(73, 22)
        Me.float.TabIndex = 67
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label56.Location = New System.Drawing.Point(323, 106)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(33, 14)
        Me.Label56.TabIndex = 68
        Me.Label56.Text = "Float:"
        '
        'is_out_div
        '
        Me.is_out_div.AutoSize = True
        Me.is_out_div.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_out_div.Location = New System.Drawing.Point(1019, 9)
        Me.is_out_div.Name = "is_out_div"
        Me.is_out_div.Size = New System.Drawing.Size(57, 18)
        Me.is_out_div.TabIndex = 38
        Me.is_out_div.Text = "Export"
        Me.is_out_div.UseVisualStyleBackColor = True
        '
        'tlock
        '
        Me.tlock.AutoSize = True
        Me.tlock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tlock.Location = New System.Drawing.Point(934, 9)
        Me.tlock.Name = "tlock"
        Me.tlock.Size = New System.Drawing.Size(49, 18)
        Me.tlock.TabIndex = 14
        Me.tlock.Text = "Lock"
        Me.tlock.UseVisualStyleBackColor = True
        '
        'bg_repeat
        '
        Me.bg_repeat.FormattingEnabled = True
        Me.bg_repeat.Items.AddRange(New Object() {"", "no-repeat", "repeat", "repeat-x", "repeat-y"})
        Me.bg_repeat.Location = New System.Drawing.Point(1117, 39)
        Me.bg_repeat.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bg_repeat.Name = "bg_repeat"
        Me.bg_repeat.Size = New System.Drawing.Size(87, 22)
        Me.bg_repeat.TabIndex = 63
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(1013, 43)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(105, 14)
        Me.Label47.TabIndex = 64
        Me.Label47.Text = "Background Repeat:"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.PictureBox33)
        Me.Panel7.Controls.Add(Me.PictureBox32)
        Me.Panel7.Controls.Add(Me.PictureBox31)
        Me.Panel7.Controls.Add(Me.w_auto)
        Me.Panel7.Controls.Add(Me.w_100)
        Me.Panel7.Controls.Add(Me.tw)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Location = New System.Drawing.Point(179, 35)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(239, 27)
        Me.Panel7.TabIndex = 66
        '
        'PictureBox33
        '
        Me.PictureBox33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox33.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox33.Location = New System.Drawing.Point(218, 5)
        Me.PictureBox33.Name = "PictureBox33"
        Me.PictureBox33.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox33, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox33.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox33.TabIndex = 116
        Me.PictureBox33.TabStop = False
        '
        'PictureBox32
        '
        Me.PictureBox32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox32.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox32.Location = New System.Drawing.Point(156, 5)
        Me.PictureBox32.Name = "PictureBox32"
        Me.PictureBox32.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox32, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox32.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox32.TabIndex = 115
        Me.PictureBox32.TabStop = False
        '
        'PictureBox31
        '
        Me.PictureBox31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox31.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox31.Location = New System.Drawing.Point(89, 6)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox31, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox31.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox31.TabIndex = 114
        Me.PictureBox31.TabStop = False
        '
        'w_auto
        '
        Me.w_auto.AutoSize = True
        Me.w_auto.Location = New System.Drawing.Point(175, 5)
        Me.w_auto.Name = "w_auto"
        Me.w_auto.Size = New System.Drawing.Size(49, 18)
        Me.w_auto.TabIndex = 69
        Me.w_auto.Text = "Auto"
        Me.w_auto.UseVisualStyleBackColor = True
        '
        'w_100
        '
        Me.w_100.AutoSize = True
        Me.w_100.Location = New System.Drawing.Point(108, 5)
        Me.w_100.Name = "w_100"
        Me.w_100.Size = New System.Drawing.Size(54, 18)
        Me.w_100.TabIndex = 68
        Me.w_100.Text = "100%"
        Me.w_100.UseVisualStyleBackColor = True
        '
        'tw
        '
        Me.tw.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tw.Location = New System.Drawing.Point(39, 4)
        Me.tw.Name = "tw"
        Me.tw.Size = New System.Drawing.Size(48, 20)
        Me.tw.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(0, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Width:"
        '
        'bg_postion
        '
        Me.bg_postion.FormattingEnabled = True
        Me.bg_postion.Items.AddRange(New Object() {"", "left", "center", "right", "top", "bottom", "top left", "top center", "top right", "center left", "center center", "center right", "bottom left", "bottom center", "bottom right"})
        Me.bg_postion.Location = New System.Drawing.Point(913, 39)
        Me.bg_postion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.bg_postion.Name = "bg_postion"
        Me.bg_postion.Size = New System.Drawing.Size(73, 22)
        Me.bg_postion.TabIndex = 61
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.Controls.Add(Me.PictureBox42)
        Me.Panel6.Controls.Add(Me.include_file)
        Me.Panel6.Controls.Add(Me.Label43)
        Me.Panel6.Location = New System.Drawing.Point(8, 100)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(303, 27)
        Me.Panel6.TabIndex = 55
        '
        'PictureBox42
        '
        Me.PictureBox42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox42.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox42.Location = New System.Drawing.Point(286, 5)
        Me.PictureBox42.Name = "PictureBox42"
        Me.PictureBox42.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox42, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Have no idea on this function, View when and how to use this function >> ", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox42.TabIndex = 117
        Me.PictureBox42.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(3, 5)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 14)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "Include:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(805, 43)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(108, 14)
        Me.Label48.TabIndex = 62
        Me.Label48.Text = "Background Position:"
        '
        'Button19
        '
        Me.Button19.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button19.Image = Global.welvidor.My.Resources.Resources.mouse_select
        Me.Button19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button19.Location = New System.Drawing.Point(121, 6)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(21, 22)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button19, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("Button19.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.Button19.TabIndex = 34
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.Controls.Add(Me.PictureBox41)
        Me.Panel4.Controls.Add(Me.PictureBox40)
        Me.Panel4.Controls.Add(Me.PictureBox39)
        Me.Panel4.Controls.Add(Me.border_style)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.border_width)
        Me.Panel4.Controls.Add(Me.border_color)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Location = New System.Drawing.Point(8, 67)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(501, 27)
        Me.Panel4.TabIndex = 40
        '
        'PictureBox41
        '
        Me.PictureBox41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox41.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox41.Location = New System.Drawing.Point(477, 6)
        Me.PictureBox41.Name = "PictureBox41"
        Me.PictureBox41.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox41, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select a border style for the selected slice (View when and how to " & _
                        "use this function >>) (Glossary: Slice means one part/section of the graphic web" & _
                        " design divided by SliceMaker product)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox41.TabIndex = 116
        Me.PictureBox41.TabStop = False
        '
        'PictureBox40
        '
        Me.PictureBox40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox40.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox40.Location = New System.Drawing.Point(325, 6)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox40, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can set the border width for the selected slice (View when and how to u" & _
                        "se this function >>) (Glossary: Slice means one part/section of the graphic web " & _
                        "design divided by SliceMaker product)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox40.TabIndex = 115
        Me.PictureBox40.TabStop = False
        '
        'PictureBox39
        '
        Me.PictureBox39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox39.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox39.Location = New System.Drawing.Point(161, 6)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox39, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox39.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox39.TabIndex = 114
        Me.PictureBox39.TabStop = False
        '
        'border_style
        '
        Me.border_style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.border_style.FormattingEnabled = True
        Me.border_style.Items.AddRange(New Object() {"", "solid", "dotted", "dashed", "double", "groove", "ridge", "inset", "outset"})
        Me.border_style.Location = New System.Drawing.Point(417, 2)
        Me.border_style.Name = "border_style"
        Me.border_style.Size = New System.Drawing.Size(58, 22)
        Me.border_style.TabIndex = 48
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(348, 6)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 14)
        Me.Label40.TabIndex = 47
        Me.Label40.Text = "Border Style:"
        '
        'border_width
        '
        Me.border_width.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.border_width.Location = New System.Drawing.Point(261, 3)
        Me.border_width.Name = "border_width"
        Me.border_width.Size = New System.Drawing.Size(47, 20)
        Me.border_width.TabIndex = 44
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(308, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(19, 14)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "px"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(189, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 14)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Border Width:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(1, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 14)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Border Color:"
        '
        'ty
        '
        Me.ty.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ty.Location = New System.Drawing.Point(120, 38)
        Me.ty.Name = "ty"
        Me.ty.Size = New System.Drawing.Size(37, 20)
        Me.ty.TabIndex = 8
        '
        'tx
        '
        Me.tx.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.tx.Location = New System.Drawing.Point(36, 38)
        Me.tx.Name = "tx"
        Me.tx.Size = New System.Drawing.Size(47, 20)
        Me.tx.TabIndex = 6
        '
        'tname
        '
        Me.tname.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.tname.Location = New System.Drawing.Point(36, 7)
        Me.tname.Name = "tname"
        Me.tname.Size = New System.Drawing.Size(85, 20)
        Me.SuperTooltip1.SetSuperTooltip(Me.tname, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("tname.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.tname.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(596, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 14)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Background Color:"
        '
        'cut_is_show
        '
        Me.cut_is_show.AutoSize = True
        Me.cut_is_show.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cut_is_show.Location = New System.Drawing.Point(1272, 96)
        Me.cut_is_show.Name = "cut_is_show"
        Me.cut_is_show.Size = New System.Drawing.Size(50, 18)
        Me.cut_is_show.TabIndex = 33
        Me.cut_is_show.Text = "显示"
        Me.cut_is_show.UseVisualStyleBackColor = True
        Me.cut_is_show.Visible = False
        '
        'lbl_tip
        '
        Me.lbl_tip.AutoSize = True
        Me.lbl_tip.ForeColor = System.Drawing.Color.Red
        Me.lbl_tip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_tip.Location = New System.Drawing.Point(1221, 98)
        Me.lbl_tip.Name = "lbl_tip"
        Me.lbl_tip.Size = New System.Drawing.Size(21, 14)
        Me.lbl_tip.TabIndex = 32
        Me.lbl_tip.Text = "Tip"
        Me.lbl_tip.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(104, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 14)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Y:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(19, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 14)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "X:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(0, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 14)
        Me.SuperTooltip1.SetSuperTooltip(Me.Label1, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("Label1.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Name:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PictureBox27)
        Me.GroupBox5.Controls.Add(Me.PictureBox26)
        Me.GroupBox5.Controls.Add(Me.PictureBox25)
        Me.GroupBox5.Controls.Add(Me.PictureBox24)
        Me.GroupBox5.Controls.Add(Me.PictureBox23)
        Me.GroupBox5.Controls.Add(Me.is_img)
        Me.GroupBox5.Controls.Add(Me.is_bg_repert_y)
        Me.GroupBox5.Controls.Add(Me.is_bg_repert_x)
        Me.GroupBox5.Controls.Add(Me.is_bg_out)
        Me.GroupBox5.Controls.Add(Me.bg_width)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Location = New System.Drawing.Point(312, -2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(612, 34)
        Me.GroupBox5.TabIndex = 53
        Me.GroupBox5.TabStop = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox27.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox27.Location = New System.Drawing.Point(85, 12)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox27, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox27.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox27.TabIndex = 113
        Me.PictureBox27.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox26.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox26.Location = New System.Drawing.Point(232, 12)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox26, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox26.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox26.TabIndex = 112
        Me.PictureBox26.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox25.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox25.Location = New System.Drawing.Point(453, 12)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox25, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox25.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox25.TabIndex = 111
        Me.PictureBox25.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox24.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox24.Location = New System.Drawing.Point(581, 12)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox24, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Have no idea on this function, View when and how to use this function >>", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox24.TabIndex = 110
        Me.PictureBox24.TabStop = False
        '
        'PictureBox23
        '
        Me.PictureBox23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox23.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox23.Location = New System.Drawing.Point(381, 12)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox23, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox23.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox23.TabIndex = 109
        Me.PictureBox23.TabStop = False
        '
        'is_img
        '
        Me.is_img.AutoSize = True
        Me.is_img.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_img.Location = New System.Drawing.Point(403, 11)
        Me.is_img.Name = "is_img"
        Me.is_img.Size = New System.Drawing.Size(54, 18)
        Me.is_img.TabIndex = 3
        Me.is_img.Text = "Image"
        Me.ToolTip1.SetToolTip(Me.is_img, "Image")
        Me.is_img.UseVisualStyleBackColor = True
        '
        'is_bg_repert_y
        '
        Me.is_bg_repert_y.AutoSize = True
        Me.is_bg_repert_y.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_bg_repert_y.Location = New System.Drawing.Point(253, 11)
        Me.is_bg_repert_y.Name = "is_bg_repert_y"
        Me.is_bg_repert_y.Size = New System.Drawing.Size(131, 18)
        Me.is_bg_repert_y.TabIndex = 2
        Me.is_bg_repert_y.Text = "Background: repeat-y"
        Me.ToolTip1.SetToolTip(Me.is_bg_repert_y, "Background: repeat-y")
        Me.is_bg_repert_y.UseVisualStyleBackColor = True
        '
        'is_bg_repert_x
        '
        Me.is_bg_repert_x.AutoSize = True
        Me.is_bg_repert_x.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_bg_repert_x.Location = New System.Drawing.Point(107, 11)
        Me.is_bg_repert_x.Name = "is_bg_repert_x"
        Me.is_bg_repert_x.Size = New System.Drawing.Size(131, 18)
        Me.is_bg_repert_x.TabIndex = 1
        Me.is_bg_repert_x.Text = "Background: repeat-x"
        Me.ToolTip1.SetToolTip(Me.is_bg_repert_x, "Background: repeat-x")
        Me.is_bg_repert_x.UseVisualStyleBackColor = True
        '
        'is_bg_out
        '
        Me.is_bg_out.AutoSize = True
        Me.is_bg_out.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.is_bg_out.Location = New System.Drawing.Point(6, 11)
        Me.is_bg_out.Name = "is_bg_out"
        Me.is_bg_out.Size = New System.Drawing.Size(84, 18)
        Me.is_bg_out.TabIndex = 0
        Me.is_bg_out.Text = "Background"
        Me.ToolTip1.SetToolTip(Me.is_bg_out, "Set as Background")
        Me.is_bg_out.UseVisualStyleBackColor = True
        '
        'bg_width
        '
        Me.bg_width.Location = New System.Drawing.Point(554, 10)
        Me.bg_width.Name = "bg_width"
        Me.bg_width.Size = New System.Drawing.Size(25, 20)
        Me.bg_width.TabIndex = 59
        Me.ToolTip1.SetToolTip(Me.bg_width, "The Width of Background Repeat")
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(480, 13)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(74, 14)
        Me.Label46.TabIndex = 60
        Me.Label46.Text = "Repeat Width:"
        Me.ToolTip1.SetToolTip(Me.Label46, "The Width of Background Repeat")
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label129.Location = New System.Drawing.Point(168, 10)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(50, 14)
        Me.Label129.TabIndex = 72
        Me.Label129.Text = "Selector:"
        '
        'TabPage链接和距离
        '
        Me.TabPage链接和距离.Controls.Add(Me.link_active_other_css)
        Me.TabPage链接和距离.Controls.Add(Me.link_hover_other_css)
        Me.TabPage链接和距离.Controls.Add(Me.is_now_link_style)
        Me.TabPage链接和距离.Controls.Add(Me.link_visited_other_css)
        Me.TabPage链接和距离.Controls.Add(Me.link_normal_other_css)
        Me.TabPage链接和距离.Controls.Add(Me.GroupBox11)
        Me.TabPage链接和距离.Controls.Add(Me.GroupBox12)
        Me.TabPage链接和距离.Controls.Add(Me.GroupBox10)
        Me.TabPage链接和距离.Location = New System.Drawing.Point(4, 23)
        Me.TabPage链接和距离.Name = "TabPage链接和距离"
        Me.TabPage链接和距离.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage链接和距离.Size = New System.Drawing.Size(1368, 161)
        Me.TabPage链接和距离.TabIndex = 17
        Me.TabPage链接和距离.Text = "Hyperlink & Spacing"
        Me.TabPage链接和距离.UseVisualStyleBackColor = True
        '
        'link_active_other_css
        '
        Me.link_active_other_css.Location = New System.Drawing.Point(702, 111)
        Me.link_active_other_css.Name = "link_active_other_css"
        Me.link_active_other_css.Size = New System.Drawing.Size(32, 20)
        Me.link_active_other_css.TabIndex = 6
        Me.link_active_other_css.Visible = False
        '
        'link_hover_other_css
        '
        Me.link_hover_other_css.Location = New System.Drawing.Point(664, 111)
        Me.link_hover_other_css.Name = "link_hover_other_css"
        Me.link_hover_other_css.Size = New System.Drawing.Size(32, 20)
        Me.link_hover_other_css.TabIndex = 5
        Me.link_hover_other_css.Visible = False
        '
        'is_now_link_style
        '
        Me.is_now_link_style.AcceptsTab = True
        Me.is_now_link_style.AutoWordSelection = True
        Me.is_now_link_style.ContextMenuStrip = Me.cm_richtext
        Me.is_now_link_style.EnableAutoDragDrop = True
        Me.is_now_link_style.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.is_now_link_style.Location = New System.Drawing.Point(559, 111)
        Me.is_now_link_style.Name = "is_now_link_style"
        Me.is_now_link_style.ShortcutsEnabled = False
        Me.is_now_link_style.Size = New System.Drawing.Size(23, 21)
        Me.is_now_link_style.TabIndex = 87
        Me.is_now_link_style.Text = ""
        Me.is_now_link_style.Visible = False
        '
        'cm_richtext
        '
        Me.cm_richtext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem剪切, Me.ToolStripMenuItem复制, Me.ToolStripMenuItem粘贴, Me.ToolStripMenuItem全选})
        Me.cm_richtext.Name = "cm_richtext"
        Me.cm_richtext.Size = New System.Drawing.Size(127, 92)
        '
        'ToolStripMenuItem剪切
        '
        Me.ToolStripMenuItem剪切.Name = "ToolStripMenuItem剪切"
        Me.ToolStripMenuItem剪切.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem剪切.Text = "Cut"
        '
        'ToolStripMenuItem复制
        '
        Me.ToolStripMenuItem复制.Name = "ToolStripMenuItem复制"
        Me.ToolStripMenuItem复制.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem复制.Text = "Copy"
        '
        'ToolStripMenuItem粘贴
        '
        Me.ToolStripMenuItem粘贴.Name = "ToolStripMenuItem粘贴"
        Me.ToolStripMenuItem粘贴.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem粘贴.Text = "Paste"
        '
        'ToolStripMenuItem全选
        '
        Me.ToolStripMenuItem全选.Name = "ToolStripMenuItem全选"
        Me.ToolStripMenuItem全选.Size = New System.Drawing.Size(126, 22)
        Me.ToolStripMenuItem全选.Text = "Select All"
        '
        'link_visited_other_css
        '
        Me.link_visited_other_css.Location = New System.Drawing.Point(626, 111)
        Me.link_visited_other_css.Name = "link_visited_other_css"
        Me.link_visited_other_css.Size = New System.Drawing.Size(32, 20)
        Me.link_visited_other_css.TabIndex = 4
        Me.link_visited_other_css.Visible = False
        '
        'link_normal_other_css
        '
        Me.link_normal_other_css.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.link_normal_other_css.Location = New System.Drawing.Point(588, 111)
        Me.link_normal_other_css.Name = "link_normal_other_css"
        Me.link_normal_other_css.Size = New System.Drawing.Size(32, 20)
        Me.link_normal_other_css.TabIndex = 3
        Me.link_normal_other_css.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label63)
        Me.GroupBox11.Location = New System.Drawing.Point(1074, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(168, 102)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Margin"
        '
        'Label63
        '
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(6, 22)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(156, 74)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Margin can be automatically calculated by program, so you don't need to set it."
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.PictureBox54)
        Me.GroupBox12.Controls.Add(Me._padding)
        Me.GroupBox12.Controls.Add(Me.Label73)
        Me.GroupBox12.Controls.Add(Me.padding_bottom)
        Me.GroupBox12.Controls.Add(Me.Label71)
        Me.GroupBox12.Controls.Add(Me.padding_right)
        Me.GroupBox12.Controls.Add(Me.Label72)
        Me.GroupBox12.Controls.Add(Me.padding_top)
        Me.GroupBox12.Controls.Add(Me.Label70)
        Me.GroupBox12.Controls.Add(Me.padding_left)
        Me.GroupBox12.Controls.Add(Me.Label69)
        Me.GroupBox12.Controls.Add(Me.Label68)
        Me.GroupBox12.Controls.Add(Me.Label67)
        Me.GroupBox12.Controls.Add(Me.Label66)
        Me.GroupBox12.Controls.Add(Me.Label65)
        Me.GroupBox12.Controls.Add(Me.Label64)
        Me.GroupBox12.Location = New System.Drawing.Point(765, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(304, 102)
        Me.GroupBox12.TabIndex = 2
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Padding"
        '
        'PictureBox54
        '
        Me.PictureBox54.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox54.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox54.Location = New System.Drawing.Point(50, -1)
        Me.PictureBox54.Name = "PictureBox54"
        Me.PictureBox54.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox54, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox54.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox54.TabIndex = 107
        Me.PictureBox54.TabStop = False
        '
        '_padding
        '
        Me._padding.Location = New System.Drawing.Point(73, 20)
        Me._padding.Name = "_padding"
        Me._padding.Size = New System.Drawing.Size(47, 20)
        Me._padding.TabIndex = 54
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label73.Location = New System.Drawing.Point(120, 24)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(19, 14)
        Me.Label73.TabIndex = 53
        Me.Label73.Text = "px"
        '
        'padding_bottom
        '
        Me.padding_bottom.Location = New System.Drawing.Point(232, 70)
        Me.padding_bottom.Name = "padding_bottom"
        Me.padding_bottom.Size = New System.Drawing.Size(47, 20)
        Me.padding_bottom.TabIndex = 52
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label71.Location = New System.Drawing.Point(279, 74)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(19, 14)
        Me.Label71.TabIndex = 51
        Me.Label71.Text = "px"
        '
        'padding_right
        '
        Me.padding_right.Location = New System.Drawing.Point(232, 44)
        Me.padding_right.Name = "padding_right"
        Me.padding_right.Size = New System.Drawing.Size(47, 20)
        Me.padding_right.TabIndex = 50
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label72.Location = New System.Drawing.Point(279, 48)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(19, 14)
        Me.Label72.TabIndex = 49
        Me.Label72.Text = "px"
        '
        'padding_top
        '
        Me.padding_top.Location = New System.Drawing.Point(73, 72)
        Me.padding_top.Name = "padding_top"
        Me.padding_top.Size = New System.Drawing.Size(47, 20)
        Me.padding_top.TabIndex = 48
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label70.Location = New System.Drawing.Point(120, 76)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(19, 14)
        Me.Label70.TabIndex = 47
        Me.Label70.Text = "px"
        '
        'padding_left
        '
        Me.padding_left.Location = New System.Drawing.Point(73, 46)
        Me.padding_left.Name = "padding_left"
        Me.padding_left.Size = New System.Drawing.Size(47, 20)
        Me.padding_left.TabIndex = 46
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label69.Location = New System.Drawing.Point(120, 50)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(19, 14)
        Me.Label69.TabIndex = 45
        Me.Label69.Text = "px"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label68.Location = New System.Drawing.Point(149, 75)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(84, 14)
        Me.Label68.TabIndex = 8
        Me.Label68.Text = "padding-bottom:"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(6, 74)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(67, 14)
        Me.Label67.TabIndex = 6
        Me.Label67.Text = "padding-top:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(149, 47)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(73, 14)
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "padding-right:"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label65.Location = New System.Drawing.Point(6, 47)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(67, 14)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "padding-left:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(6, 23)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(48, 14)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "padding:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.PictureBox53)
        Me.GroupBox10.Controls.Add(Me.PictureBox52)
        Me.GroupBox10.Controls.Add(Me.PictureBox51)
        Me.GroupBox10.Controls.Add(Me.PictureBox50)
        Me.GroupBox10.Controls.Add(Me.PictureBox49)
        Me.GroupBox10.Controls.Add(Me.PictureBox48)
        Me.GroupBox10.Controls.Add(Me.Button2)
        Me.GroupBox10.Controls.Add(Me.link_active)
        Me.GroupBox10.Controls.Add(Me.link_hover)
        Me.GroupBox10.Controls.Add(Me.Label59)
        Me.GroupBox10.Controls.Add(Me.Label60)
        Me.GroupBox10.Controls.Add(Me.link_visited)
        Me.GroupBox10.Controls.Add(Me.link_normal)
        Me.GroupBox10.Controls.Add(Me.Label61)
        Me.GroupBox10.Controls.Add(Me.Label62)
        Me.GroupBox10.Controls.Add(Me.Button60)
        Me.GroupBox10.Controls.Add(Me.Panel1)
        Me.GroupBox10.Controls.Add(Me.Button55)
        Me.GroupBox10.Controls.Add(Me.Button43)
        Me.GroupBox10.Controls.Add(Me.text_decoration)
        Me.GroupBox10.Controls.Add(Me.Label58)
        Me.GroupBox10.Controls.Add(Me.Label92)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(754, 102)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Hyperlink"
        '
        'PictureBox53
        '
        Me.PictureBox53.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox53.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox53.Location = New System.Drawing.Point(610, 77)
        Me.PictureBox53.Name = "PictureBox53"
        Me.PictureBox53.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox53, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox53.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox53.TabIndex = 114
        Me.PictureBox53.TabStop = False
        '
        'PictureBox52
        '
        Me.PictureBox52.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox52.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox52.Location = New System.Drawing.Point(340, 78)
        Me.PictureBox52.Name = "PictureBox52"
        Me.PictureBox52.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox52, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox52.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox52.TabIndex = 113
        Me.PictureBox52.TabStop = False
        '
        'PictureBox51
        '
        Me.PictureBox51.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox51.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox51.Location = New System.Drawing.Point(162, 77)
        Me.PictureBox51.Name = "PictureBox51"
        Me.PictureBox51.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox51, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox51.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox51.TabIndex = 112
        Me.PictureBox51.TabStop = False
        '
        'PictureBox50
        '
        Me.PictureBox50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox50.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox50.Location = New System.Drawing.Point(610, 55)
        Me.PictureBox50.Name = "PictureBox50"
        Me.PictureBox50.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox50, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Here, you can select underline decoration for the linked text or link URL you en" & _
                        "tered into the selected slice. (View how to do this >>)", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox50.TabIndex = 111
        Me.PictureBox50.TabStop = False
        '
        'PictureBox49
        '
        Me.PictureBox49.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox49.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox49.Location = New System.Drawing.Point(340, 55)
        Me.PictureBox49.Name = "PictureBox49"
        Me.PictureBox49.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox49, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("PictureBox49.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox49.TabIndex = 110
        Me.PictureBox49.TabStop = False
        '
        'PictureBox48
        '
        Me.PictureBox48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox48.Image = Global.welvidor.My.Resources.Resources._20130706111915387_easyicon_net_16
        Me.PictureBox48.Location = New System.Drawing.Point(162, 55)
        Me.PictureBox48.Name = "PictureBox48"
        Me.PictureBox48.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SuperTooltip1.SetSuperTooltip(Me.PictureBox48, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", "Click the ""Mouse icon"" or drag the ""Plus icon"" to select a link color for the lin" & _
                        "ked text or link URL you entered into the selected slice. (View how to do this " & _
                        ">>) ", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.PictureBox48.TabIndex = 109
        Me.PictureBox48.TabStop = False
        '
        'Button2
        '
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(671, 50)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 45)
        Me.SuperTooltip1.SetSuperTooltip(Me.Button2, New DevComponents.DotNetBar.SuperTooltipInfo("Tips:", "", resources.GetString("Button2.SuperTooltip"), Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.Button2.TabIndex = 99
        Me.Button2.Text = "Advance Setting"
        Me.Button2.UseVisualStyleBackColor = True
    End Sub
End Class
