''' <summary>
''' Drives a slice-editing screen whose shared row table dt holds one row per slice, kept in step
''' with the tree view TreeView1, the drawing control Ctl_cut1 and the property panel Uc_property1.
''' Selecting a tree node marks one row as selected and records it in flag_select_id (the row id)
''' and flag_select_index (the row's position in dt). update_property_panel then copies every column
''' of that row into the panel. While the panel is being filled, property_ok stays False, so the
''' guarded menu handlers that write back into dt or the panel ignore those changes. Menu commands
''' act on rows whose select column is True.
''' </summary>
Public Class uc_div_edit

    ''' <summary>
    ''' Fills Uc_property1 and the context-menu check marks from the one row whose dt position is
    ''' the first entry of flag_select_index. property_ok is False for the whole fill and is set
    ''' back to True on every exit path, the Catch included, so guarded handlers do not treat these
    ''' programmatic changes as user edits. A failing conversion stops the fill at that field:
    ''' controls already set keep the new row's values, later ones keep the previous row's values,
    ''' and the error message is shown in a box.
    ''' </summary>
    Public Sub update_property_panel()
        Try

            ' Cleared first so that CheckedChanged handlers fired below, for example by setting
            ' 锁定ToolStripMenuItem.Checked, exit at once instead of writing into dt or the panel.
            property_ok = False
            ' A value of exactly "," means no slice is selected; the panel is left as it is and
            ' the guarded handlers are re-enabled.
            If CStr(flag_select_index) = "," Then
                property_ok = True
                Exit Sub
            End If


            If CStr(flag_select_index) <> "," Then
                Dim select_ids() As String
                ' flag_select_index has the form ",j," or ",j,k,". Splitting ",7," gives "", "7",
                ' "", so element 1 is the first selected position, 7. For ",7,9," element 1 is
                ' still 7, and later selections are ignored here.
                select_ids = CStr(flag_select_index).Split(",")

                Dim s_i As Integer
                ' s_i indexes dt itself, not a filtered view, which is why TreeView1_AfterSelect
                ' stores the row's position in the full dt. The string converts to Integer
                ' implicitly, and a non-numeric entry throws into the Catch.
                s_i = select_ids(1)


                ' The status text is plain concatenation. For example, id 5, name "top", w 300 and
                ' h 40 give "Item: ID:5 Name:top Width:300 Height:40".
                Uc_property1.ToolStripStatusLabel2.Text = "Item: ID:" & dt.Rows(s_i).Item("id") & " Name:" & dt.Rows(s_i).Item("name") & " Width:" & dt.Rows(s_i).Item("w") & " Height:" & dt.Rows(s_i).Item("h")
                Uc_property1.ToolStripStatusLabel_类型.Text = " Type:" & get_label_type(dt.Rows(s_i))
                Uc_property1.tname.Text = dt.Rows(s_i).Item("name")
                Uc_property1.tx.Text = dt.Rows(s_i).Item("x")
                Uc_property1.ty.Text = dt.Rows(s_i).Item("y")
                Uc_property1.tw.Text = dt.Rows(s_i).Item("w")
                Uc_property1.th.Text = dt.Rows(s_i).Item("h")
                ' The lock column is converted to Boolean directly, so it must hold a convertible
                ' value such as True, False or a number; DBNull ends the fill through the Catch.
                Uc_property1.tlock.Checked = dt.Rows(s_i).Item("lock")

                ' Flag columns such as w_100 are compared as text with "1". Any other value,
                ' including empty or DBNull (whose ToString is empty), unchecks the box.
                If dt.Rows(s_i).Item("w_100").ToString = "1" Then
                    Uc_property1.w_100.Checked = True
                Else
                    Uc_property1.w_100.Checked = False
                End If

                If dt.Rows(s_i).Item("w_auto").ToString = "1" Then
                    Uc_property1.w_auto.Checked = True
                Else
                    Uc_property1.w_auto.Checked = False
                End If

                ' tw is editable only when both w_100 and w_auto are unchecked; either one
                ' disables it, so its value is shown but cannot be typed.
                If (Uc_property1.w_100.Checked Or Uc_property1.w_auto.Checked) Then
                    Uc_property1.tw.Enabled = False
                Else
                    Uc_property1.tw.Enabled = True
                End If

                ' h_auto drives both its own check box and the enabled state of th, the same way
                ' w_100 and w_auto drive tw.
                If dt.Rows(s_i).Item("h_auto").ToString = "1" Then
                    Uc_property1.h_auto.Checked = True

                    Uc_property1.th.Enabled = False
                Else
                    Uc_property1.h_auto.Checked = False
                    Uc_property1.th.Enabled = True

                End If



                锁定ToolStripMenuItem.Checked = dt.Rows(s_i).Item("lock")


                ' All four background and image check boxes and their matching menu items are
                ' cleared first, then set only where the row's column is true, so a check left
                ' over from the previously shown slice cannot survive. Because property_ok is
                ' False, the menu CheckedChanged handlers do not call deal_bg_img for these
                ' changes.
                Uc_property1.is_bg_out.Checked = False
                背景ToolStripMenuItem.Checked = False
                Uc_property1.is_img.Checked = False
                图片ToolStripMenuItem.Checked = False
                Uc_property1.is_bg_repert_x.Checked = False
                横向重复背景ToolStripMenuItem.Checked = False
                Uc_property1.is_bg_repert_y.Checked = False
                纵向重复背景ToolStripMenuItem1.Checked = False

                ' These four columns are used directly as Boolean conditions, unlike the flags
                ' elsewhere that are compared with "1", so they need Boolean-convertible values.
                If dt.Rows(s_i).Item("is_bg_out") Then
                    Uc_property1.is_bg_out.Checked = True
                    背景ToolStripMenuItem.Checked = True
                End If

                If dt.Rows(s_i).Item("is_img") Then
                    Uc_property1.is_img.Checked = True
                    图片ToolStripMenuItem.Checked = True
                End If

                If dt.Rows(s_i).Item("is_bg_repert_x") Then
                    Uc_property1.is_bg_repert_x.Checked = True
                    横向重复背景ToolStripMenuItem.Checked = True
                End If

                If dt.Rows(s_i).Item("is_bg_repert_y") Then
                    Uc_property1.is_bg_repert_y.Checked = True
                    纵向重复背景ToolStripMenuItem1.Checked = True
                End If
                ' url is assigned without ToString, so a DBNull url ends the fill in the Catch;
                ' url_target and most fields after it use ToString and show empty text instead.
                Uc_property1.url.Text = dt.Rows(s_i).Item("url")
                Uc_property1.url_target.Text = dt.Rows(s_i).Item("url_target").ToString

                Uc_property1.word.Text = dt.Rows(s_i).Item("word").ToString
                ' Refresh makes the word control repaint with the new text straight away.
                Uc_property1.word.Refresh()

                ' An empty font_size shows as 0. Any other text must parse as Decimal; otherwise
                ' the conversion throws and the rest of the panel is not filled.
                If dt.Rows(s_i).Item("font_size").ToString <> "" Then
                    Uc_property1.font_size.Value = CType(dt.Rows(s_i).Item("font_size").ToString, Decimal)
                Else
                    Uc_property1.font_size.Value = 0

                End If

                ' Colour pickers receive the stored colour text through their color property, and
                ' empty text is passed on unchanged.
                Uc_property1.font_color.color = dt.Rows(s_i).Item("font_color").ToString

                Uc_property1.back_ground_color.color = dt.Rows(s_i).Item("back_ground_color").ToString

                If dt.Rows(s_i).Item("cut_is_show").ToString = "1" Then
                    Uc_property1.cut_is_show.Checked = True
                Else
                    Uc_property1.cut_is_show.Checked = False
                End If
                If dt.Rows(s_i).Item("is_out_div").ToString = "1" Then
                    Uc_property1.is_out_div.Checked = True
                Else
                    Uc_property1.is_out_div.Checked = False
                End If

                ' Stored text_align values map to list positions: "" to 0, "Left" to 1, "Center"
                ' to 2, "Right" to 3. Matching is case-sensitive, so "left" falls to Case Else and
                ' also selects 0.
                Select Case dt.Rows(s_i).Item("text_align").ToString
                    Case ""
                        Uc_property1.text_align.SelectedIndex = 0

                    Case "Left"
                        Uc_property1.text_align.SelectedIndex = 1

                    Case "Center"
                        Uc_property1.text_align.SelectedIndex = 2

                    Case "Right"
                        Uc_property1.text_align.SelectedIndex = 3


                    Case Else '没有
                        Uc_property1.text_align.SelectedIndex = 0

                End Select

                Uc_property1.border_color.color = dt.Rows(s_i).Item("border_color").ToString
                Uc_property1.border_width.Text = dt.Rows(s_i).Item("border_width").ToString
                Uc_property1.border_style.Text = dt.Rows(s_i).Item("border_style").ToString

                ' The Include menu item is checked only as a marker that the row has an
                ' include_file; its Click handler opens the file dialog whatever this check shows.
                If dt.Rows(s_i).Item("include_file").ToString <> "" Then
                    IncludeToolStripMenuItem.Checked = True
                Else
                    IncludeToolStripMenuItem.Checked = False
                End If
                Uc_property1.data_table.Text = dt.Rows(s_i).Item("data_table").ToString
                Uc_property1.data_top_num.Text = dt.Rows(s_i).Item("data_top_num").ToString
                Uc_property1.data_link.Text = dt.Rows(s_i).Item("data_link").ToString
                Uc_property1.data_link_target.Text = dt.Rows(s_i).Item("data_link_target").ToString
                Uc_property1.data_tj.Text = dt.Rows(s_i).Item("data_tj").ToString

                ' The Tag of ten field-selection controls is set to "0" before any of their Text
                ' values are loaded from the row. isVedioField, ctl_bind_field and guanlian_field
                ' get their Text much further down.
                Uc_property1.template_item_field_id.Tag = "0"
                Uc_property1.template_item_field_title.Tag = "0"
                Uc_property1.link_field.Tag = "0"
                Uc_property1.img_field.Tag = "0"
                Uc_property1.data_order_field.Tag = "0"
                Uc_property1.isVedioField.Tag = "0"
                Uc_property1.title_field.Tag = "0"
                Uc_property1.alt_field.Tag = "0"
                Uc_property1.ctl_bind_field.Tag = "0"
                Uc_property1.guanlian_field.Tag = "0"
                

                Uc_property1.template_item_field_title.Text = dt.Rows(s_i).Item("template_item_field_title").ToString
                Uc_property1.template_item_field_id.Text = dt.Rows(s_i).Item("template_item_field_id").ToString
                Uc_property1.link_field.Text = dt.Rows(s_i).Item("link_field").ToString
                Uc_property1.img_field.Text = dt.Rows(s_i).Item("img_field").ToString
                Uc_property1.data_order_field.Text = dt.Rows(s_i).Item("data_order_field").ToString


                Uc_property1.title_field.Text = dt.Rows(s_i).Item("title_field").ToString
                Uc_property1.alt_field.Text = dt.Rows(s_i).Item("alt_field").ToString


                If dt.Rows(s_i).Item("is_swf_switch").ToString = "1" Then
                    Uc_property1.is_swf_switch.Checked = True
                Else
                    Uc_property1.is_swf_switch.Checked = False

                End If 
                ' Bcastr41 takes the is_swf_files text through its own is_swf_files property
                ' rather than through a text box.
                Uc_property1.Bcastr41.is_swf_files = dt.Rows(s_i).Item("is_swf_files").ToString
                Uc_property1.field_len.Text = dt.Rows(s_i).Item("field_len").ToString

                If dt.Rows(s_i).Item("is_menu").ToString = "1" Then
                    Uc_property1.is_menu.Checked = True
                Else
                    Uc_property1.is_menu.Checked = False
                End If
                Uc_property1.is_menu_content.Text = dt.Rows(s_i).Item("is_menu_content").ToString

                ' Only one of the two controls is set here: "1" checks is_menu_html_content1, and
                ' any other value checks is_menu_html_content. Neither is explicitly unchecked.
                If dt.Rows(s_i).Item("is_menu_html_content").ToString = "1" Then
                    Uc_property1.is_menu_html_content1.Checked = True
                Else
                    Uc_property1.is_menu_html_content.Checked = True
                End If

                Uc_property1.is_menu_height.Text = dt.Rows(s_i).Item("is_menu_height").ToString
                Uc_property1.is_menu_Direction.Text = dt.Rows(s_i).Item("is_menu_Direction").ToString
                Uc_property1.is_menu_bg.Text = dt.Rows(s_i).Item("is_menu_bg").ToString
                Uc_property1.control_caption.Text = dt.Rows(s_i).Item("control_caption").ToString

                If dt.Rows(s_i).Item("is_textbox").ToString = "1" Then
                    Uc_property1.is_textbox.Checked = True
                Else
                    Uc_property1.is_textbox.Checked = False
                End If
                Uc_property1.is_textbox_tip.Text = dt.Rows(s_i).Item("is_textbox_tip").ToString

                If dt.Rows(s_i).Item("is_textarea").ToString = "1" Then
                    Uc_property1.is_textarea.Checked = True
                Else
                    Uc_property1.is_textarea.Checked = False
                End If

                If dt.Rows(s_i).Item("is_combox").ToString = "1" Then
                    Uc_property1.is_combox.Checked = True
                Else
                    Uc_property1.is_combox.Checked = False
                End If

                If dt.Rows(s_i).Item("is_button_img").ToString = "1" Then
                    Uc_property1.is_button_img.Checked = True
                Else
                    Uc_property1.is_button_img.Checked = False
                End If

                If dt.Rows(s_i).Item("is_data_list").ToString = "1" Then
                    Uc_property1.is_data_list.Checked = True
                Else
                    Uc_property1.is_data_list.Checked = False
                End If
                If dt.Rows(s_i).Item("is_data_repeater").ToString = "1" Then
                    Uc_property1.is_data_repeater.Checked = True
                Else
                    Uc_property1.is_data_repeater.Checked = False
                End If
                If dt.Rows(s_i).Item("is_label").ToString = "1" Then
                    Uc_property1.is_label.Checked = True
                Else
                    Uc_property1.is_label.Checked = False
                End If
                If dt.Rows(s_i).Item("is_radio").ToString = "1" Then
                    Uc_property1.is_radio.Checked = True
                Else
                    Uc_property1.is_radio.Checked = False
                End If
                If dt.Rows(s_i).Item("is_checkbox").ToString = "1" Then
                    Uc_property1.is_checkbox.Checked = True
                Else
                    Uc_property1.is_checkbox.Checked = False
                End If
                Uc_property1.data_order_by.Text = dt.Rows(s_i).Item("data_order_by").ToString
                If dt.Rows(s_i).Item("is_bold").ToString = "1" Then
                    Uc_property1.is_bold.Checked = True
                Else
                    Uc_property1.is_bold.Checked = False
                End If
                If dt.Rows(s_i).Item("is_scroll").ToString = "1" Then
                    Uc_property1.is_scroll.Checked = True
                Else
                    Uc_property1.is_scroll.Checked = False
                End If

                Uc_property1.is_scroll_content.Text = dt.Rows(s_i).Item("is_scroll_content").ToString
                ' The stored style text is compared with the display text of each list item, and
                ' the first equal item is selected. If nothing matches, the previous selection
                ' stays in place; only an empty stored value clears the selection to -1.
                If dt.Rows(s_i).Item("is_scroll_style").ToString <> "" Then

                    Dim i_i As Integer
                    For i_i = 0 To Uc_property1.is_scroll_style.Items.Count - 1 Step 1
                        If CStr(Uc_property1.is_scroll_style.GetItemText(Uc_property1.is_scroll_style.Items(i_i))) = CStr(dt.Rows(s_i).Item("is_scroll_style")) Then
                            Uc_property1.is_scroll_style.SelectedItem = Uc_property1.is_scroll_style.Items(i_i)
                            Exit For
                        End If
                    Next
                Else
                    Uc_property1.is_scroll_style.SelectedIndex = -1

                End If


                Uc_property1.is_textbox_color.Text = dt.Rows(s_i).Item("is_textbox_color").ToString
                ' FromHtml parses the stored text as an HTML colour, such as "#FF0000" or a named
                ' colour. Text it cannot parse throws and ends the fill.
                Uc_property1.is_textbox_color.ForeColor = System.Drawing.ColorTranslator.FromHtml(dt.Rows(s_i).Item("is_textbox_color").ToString)

                Uc_property1.is_textbox_color.BackColor = convert_color(Uc_property1.is_textbox_color.ForeColor)
                Dim TextColor As Color = Uc_property1.is_textbox_color.ForeColor
                Dim nColor As Integer = (TextColor.R + TextColor.G + TextColor.B) \ 3


                ' The box's background ends as the RGB complement of its text colour. For example,
                ' fore colour (255, 0, 0) gives back colour (0, 255, 255), and (200, 200, 200)
                ' gives (55, 55, 55).
                Uc_property1.is_textbox_color.BackColor = Color.FromArgb(255 - TextColor.R, _
                    255 - TextColor.G, 255 - TextColor.B)

                Uc_property1.preWord.Text = dt.Rows(s_i).Item("preWord").ToString
                Uc_property1.lastWord.Text = dt.Rows(s_i).Item("lastWord").ToString
                If dt.Rows(s_i).Item("isVedio").ToString = "1" Then
                    Uc_property1.isVedio.Checked = True
                Else
                    Uc_property1.isVedio.Checked = False
                End If

                
                ' GroupBox14 is hidden by default and shown again below only when isVedioType is
                ' "4"; GroupBox1 is always shown.
                Uc_property1.GroupBox1.Visible = True
                Uc_property1.GroupBox14.Visible = False


                ' isVedioType holds one code: "1" checks isVedioType_flv, "2" isVedioType_wmv, "3"
                ' isVedioType_rm and "4" isVedioType_swf. Each box is tested separately, so any
                ' other value leaves all four unchecked.
                If dt.Rows(s_i).Item("isVedioType").ToString = "1" Then
                    Uc_property1.isVedioType_flv.Checked = True
                Else
                    Uc_property1.isVedioType_flv.Checked = False
                End If

                If dt.Rows(s_i).Item("isVedioType").ToString = "2" Then
                    Uc_property1.isVedioType_wmv.Checked = True
                Else
                    Uc_property1.isVedioType_wmv.Checked = False
                End If
                If dt.Rows(s_i).Item("isVedioType").ToString = "3" Then
                    Uc_property1.isVedioType_rm.Checked = True
                Else
                    Uc_property1.isVedioType_rm.Checked = False
                End If

                If dt.Rows(s_i).Item("isVedioType").ToString = "4" Then
                    Uc_property1.isVedioType_swf.Checked = True
                    Uc_property1.GroupBox14.Visible = True
                Else
                    Uc_property1.isVedioType_swf.Checked = False
                End If
                Uc_property1.isVedioFile.Text = dt.Rows(s_i).Item("isVedioFile").ToString
                Uc_property1.isVedioField.Text = dt.Rows(s_i).Item("isVedioField").ToString

                ' Each of the four border sides is loaded from its own colour, style and width
                ' columns into dlg_border. The width columns are converted to Decimal without an
                ' empty check, so an empty width ends the fill.
                Uc_property1.dlg_border.border_bottom_color.color = dt.Rows(s_i).Item("border_bottom_color").ToString
                Uc_property1.dlg_border.border_bottom_style.Text = dt.Rows(s_i).Item("border_bottom_style").ToString
                Uc_property1.dlg_border.border_bottom_width.Value = CType(dt.Rows(s_i).Item("border_bottom_width").ToString, Decimal)
                Uc_property1.dlg_border.border_top_color.color = dt.Rows(s_i).Item("border_top_color").ToString
                Uc_property1.dlg_border.border_top_style.Text = dt.Rows(s_i).Item("border_top_style").ToString
                Uc_property1.dlg_border.border_top_width.Value = CType(dt.Rows(s_i).Item("border_top_width").ToString, Decimal)
                Uc_property1.dlg_border.border_left_color.color = dt.Rows(s_i).Item("border_left_color").ToString
                Uc_property1.dlg_border.border_left_style.Text = dt.Rows(s_i).Item("border_left_style").ToString
                Uc_property1.dlg_border.border_left_width.Value = CType(dt.Rows(s_i).Item("border_left_width").ToString, Decimal)
                Uc_property1.dlg_border.border_right_color.color = dt.Rows(s_i).Item("border_right_color").ToString
                Uc_property1.dlg_border.border_right_style.Text = dt.Rows(s_i).Item("border_right_style").ToString
                Uc_property1.dlg_border.border_right_width.Value = CType(dt.Rows(s_i).Item("border_right_width").ToString, Decimal)

                If dt.Rows(s_i).Item("pre_load_pic").ToString = "1" Then
                    Uc_property1.pre_load_pic.Checked = True
                Else
                    Uc_property1.pre_load_pic.Checked = False
                End If

                Uc_property1.title.Text = dt.Rows(s_i).Item("title").ToString
                ' display "1" checks display_show; any other value checks display_hide.
                If dt.Rows(s_i).Item("display").ToString = "1" Then
                    Uc_property1.display_show.Checked = True
                Else
                    Uc_property1.display_hide.Checked = True
                End If
                
                ' The click, mouse-over and mouse-out action lists are each stored as one string
                ' of entries separated by ♣. The list is cleared whether or not the column has
                ' text, and each non-empty entry is passed to add_item. For example, "a♣b♣" yields
                ' "a" and "b", and the trailing empty piece is skipped.
                If dt.Rows(s_i).Item("action_click").ToString <> "" Then
                    Uc_property1.Uc_javascrpt_action1.action_click.Items.Clear()

                    Dim sss() As String
                    sss = dt.Rows(s_i).Item("action_click").ToString.Split("♣")
                    For i1 As Integer = 0 To sss.Length - 1 Step 1
                        If sss(i1) <> "" Then
                            Uc_property1.Uc_javascrpt_action1.add_item(sss(i1))
                        End If
                    Next
                Else
                    Uc_property1.Uc_javascrpt_action1.action_click.Items.Clear()
                End If
                ' Same decoding for the mouse-over list, into Uc_javascrpt_action2.
                If dt.Rows(s_i).Item("action_mouse_over").ToString <> "" Then
                    Uc_property1.Uc_javascrpt_action2.action_click.Items.Clear()

                    Dim sss() As String
                    sss = dt.Rows(s_i).Item("action_mouse_over").ToString.Split("♣")
                    For i1 As Integer = 0 To sss.Length - 1 Step 1
                        If sss(i1) <> "" Then
                            Uc_property1.Uc_javascrpt_action2.add_item(sss(i1))
                        End If
                    Next
                Else
                    Uc_property1.Uc_javascrpt_action2.action_click.Items.Clear()
                End If
                ' Same decoding for the mouse-out list, into Uc_javascrpt_action3.
                If dt.Rows(s_i).Item("action_mouse_out").ToString <> "" Then
                    Uc_property1.Uc_javascrpt_action3.action_click.Items.Clear()

                    Dim sss() As String
                    sss = dt.Rows(s_i).Item("action_mouse_out").ToString.Split("♣")
                    For i1 As Integer = 0 To sss.Length - 1 Step 1
                        If sss(i1) <> "" Then
                            Uc_property1.Uc_javascrpt_action3.add_item(sss(i1))
                        End If
                    Next
                Else
                    Uc_property1.Uc_javascrpt_action3.action_click.Items.Clear()
                End If


                If dt.Rows(s_i).Item("is_pages_num").ToString = "1" Then
                    Uc_property1.is_pages_num.Checked = True
                Else
                    Uc_property1.is_pages_num.Checked = False
                End If
                If dt.Rows(s_i).Item("is_pages_content").ToString = "1" Then
                    Uc_property1.is_pages_content.Checked = True
                Else
                    Uc_property1.is_pages_content.Checked = False
                End If
                ' Unlike font_size, is_menu_font_size has no empty check, so an empty value throws
                ' here.
                Uc_property1.is_menu_font_size.Value = CType(dt.Rows(s_i).Item("is_menu_font_size").ToString, Decimal)

                If dt.Rows(s_i).Item("is_menu_font_bold").ToString = "1" Then
                    Uc_property1.is_menu_font_bold.Checked = True
                Else
                    Uc_property1.is_menu_font_bold.Checked = False
                End If
                ' is_menu_bg_color and is_menu_text_align are assigned as raw column values
                ' without ToString, so DBNull in either column ends the fill.
                Uc_property1.is_menu_bg_color.color = dt.Rows(s_i).Item("is_menu_bg_color")
                Uc_property1.is_menu_text_align.Text = dt.Rows(s_i).Item("is_menu_text_align")
                Uc_property1.include_file.Text = dt.Rows(s_i).Item("include_file").ToString

                ' field_len is editable only while is_substring is "1".
                If dt.Rows(s_i).Item("is_substring").ToString = "1" Then
                    Uc_property1.field_len.Enabled = True
                    Uc_property1.is_substring.Checked = True
                Else
                    Uc_property1.field_len.Enabled = False
                    Uc_property1.is_substring.Checked = False
                End If

                Uc_property1.bg_width.Text = dt.Rows(s_i).Item("bg_width").ToString
                Uc_property1.bg_repeat.Text = dt.Rows(s_i).Item("bg_repeat").ToString
                Uc_property1.bg_postion.Text = dt.Rows(s_i).Item("bg_postion").ToString
                Uc_property1.FILTER_alpha.Value = CType(dt.Rows(s_i).Item("FILTER_alpha").ToString, Decimal)
                Uc_property1.position.Text = dt.Rows(s_i).Item("position").ToString
                Uc_property1.ajax_show_field.Text = dt.Rows(s_i).Item("ajax_show_field").ToString
                Uc_property1.ajax_update_show_field.Text = dt.Rows(s_i).Item("ajax_update_show_field").ToString
                If dt.Rows(s_i).Item("data_ajax_show_field").ToString = "1" Then
                    Uc_property1.data_ajax_show_field.Checked = True
                Else
                    Uc_property1.data_ajax_show_field.Checked = False
                End If
                If dt.Rows(s_i).Item("data_ajax_update_show_field").ToString = "1" Then
                    Uc_property1.data_ajax_update_show_field.Checked = True
                Else
                    Uc_property1.data_ajax_update_show_field.Checked = False


                End If
                If dt.Rows(s_i).Item("is_flash").ToString = "1" Then
                    Uc_property1.is_flash.Checked = True
                Else
                    Uc_property1.is_flash.Checked = False
                End If
                If dt.Rows(s_i).Item("is_flash_transparent").ToString = "1" Then
                    Uc_property1.is_flash_transparent.Checked = True
                Else
                    Uc_property1.is_flash_transparent.Checked = False
                End If
                Uc_property1.is_flash_file.Text = dt.Rows(s_i).Item("is_flash_file").ToString
                If dt.Rows(s_i).Item("is_insert_pic").ToString = "1" Then
                    Uc_property1.is_insert_pic.Checked = True
                Else
                    Uc_property1.is_insert_pic.Checked = False
                End If
                Uc_property1.is_insert_pic_url.Text = dt.Rows(s_i).Item("is_insert_pic_url").ToString
                ' float maps "left" to 1 and "right" to 2; anything else, including empty and
                ' "Left", selects 0.
                Select Case dt.Rows(s_i).Item("float").ToString
                    Case "left"
                        Uc_property1.float.SelectedIndex = 1
                    Case "right"
                        Uc_property1.float.SelectedIndex = 2
                    Case Else
                        Uc_property1.float.SelectedIndex = 0
                End Select
                Uc_property1.server_click.Text = dt.Rows(s_i).Item("server_click").ToString
                If dt.Rows(s_i).Item("is_insert_data_add_code").ToString = "1" Then
                    Uc_property1.is_insert_data_add_code.Checked = True
                Else
                    Uc_property1.is_insert_data_add_code.Checked = False

                End If
                If dt.Rows(s_i).Item("is_insert_data_edit_code").ToString = "1" Then
                    Uc_property1.is_insert_data_edit_code.Checked = True
                Else
                    Uc_property1.is_insert_data_edit_code.Checked = False
                End If
                If dt.Rows(s_i).Item("is_insert_data_add_edit_code").ToString = "1" Then
                    Uc_property1.is_insert_data_add_edit_code.Checked = True
                Else
                    Uc_property1.is_insert_data_add_edit_code.Checked = False
                End If
                Uc_property1.is_insert_data_add_edit_code_table.Text = dt.Rows(s_i).Item("is_insert_data_add_edit_code_table").ToString
                If dt.Rows(s_i).Item("is_password").ToString = "1" Then
                    Uc_property1.is_password.Checked = True
                Else
                    Uc_property1.is_password.Checked = False
                End If
                Uc_property1.text_decoration.Text = dt.Rows(s_i).Item("text_decoration").ToString
                Uc_property1.link_normal.color = dt.Rows(s_i).Item("link_normal").ToString
                Uc_property1.link_visited.color = dt.Rows(s_i).Item("link_visited").ToString
                Uc_property1.link_hover.color = dt.Rows(s_i).Item("link_hover").ToString
                Uc_property1.link_active.color = dt.Rows(s_i).Item("link_active").ToString
                Uc_property1.link_normal_other_css.Text = dt.Rows(s_i).Item("link_normal_other_css").ToString
                Uc_property1.link_visited_other_css.Text = dt.Rows(s_i).Item("link_visited_other_css").ToString
                Uc_property1.link_hover_other_css.Text = dt.Rows(s_i).Item("link_hover_other_css").ToString
                Uc_property1.link_active_other_css.Text = dt.Rows(s_i).Item("link_active_other_css").ToString
                ' Each padding value shows as 0 when empty and is otherwise parsed as Decimal.
                If dt.Rows(s_i).Item("padding").ToString <> "" Then
                    Uc_property1._padding.Value = CType(dt.Rows(s_i).Item("padding").ToString, Decimal)
                Else
                    Uc_property1._padding.Value = 0
                End If
                If dt.Rows(s_i).Item("padding_left").ToString <> "" Then
                    Uc_property1.padding_left.Value = CType(dt.Rows(s_i).Item("padding_left").ToString, Decimal)
                Else
                    Uc_property1.padding_left.Value = 0

                End If
                If dt.Rows(s_i).Item("padding_right").ToString <> "" Then
                    Uc_property1.padding_right.Value = CType(dt.Rows(s_i).Item("padding_right").ToString, Decimal)
                Else
                    Uc_property1.padding_right.Value = 0
                End If
                If dt.Rows(s_i).Item("padding_top").ToString <> "" Then
                    Uc_property1.padding_top.Value = CType(dt.Rows(s_i).Item("padding_top").ToString, Decimal)
                Else
                    Uc_property1.padding_top.Value = 0
                End If
                If dt.Rows(s_i).Item("padding_bottom").ToString <> "" Then
                    Uc_property1.padding_bottom.Value = CType(dt.Rows(s_i).Item("padding_bottom").ToString, Decimal)
                Else
                    Uc_property1.padding_bottom.Value = 0
                End If

                If dt.Rows(s_i).Item("is_swf_show_title").ToString = "1" Then
                    Uc_property1.Bcastr41.is_swf_show_title.Checked = True
                Else
                    Uc_property1.Bcastr41.is_swf_show_title.Checked = False
                End If

                If dt.Rows(s_i).Item("is_data_banner").ToString = "1" Then
                    Uc_property1.is_data_banner.Checked = True
                Else
                    Uc_property1.is_data_banner.Checked = False
                End If

                If dt.Rows(s_i).Item("is_html_tab").ToString = "1" Then
                    Uc_property1.Uc_property_tab1.is_html_tab.Checked = True
                Else
                    Uc_property1.Uc_property_tab1.is_html_tab.Checked = False
                End If

                Uc_property1.Uc_property_tab1.is_html_tab_bg.Text = dt.Rows(s_i).Item("is_html_tab_bg").ToString


                Uc_property1.Uc_property_tab1.is_html_tab_caption_bg.Text = dt.Rows(s_i).Item("is_html_tab_caption_bg").ToString


                ' is_html_tab_caption_padding_up and the caption font sizes below have no empty
                ' check, so an empty stored value throws.
                Uc_property1.Uc_property_tab1.is_html_tab_caption_padding_up.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_padding_up").ToString, Decimal)

                Uc_property1.Uc_property_tab1.is_html_tab_caption_not_selected_bg_img.Text = dt.Rows(s_i).Item("is_html_tab_caption_not_selected_bg_img").ToString


                Uc_property1.Uc_property_tab1.is_html_tab_caption_not_selected_font_color.color = dt.Rows(s_i).Item("is_html_tab_caption_not_selected_font_color").ToString


                Uc_property1.Uc_property_tab1.is_html_tab_caption_not_selected_font_size.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_not_selected_font_size").ToString, Decimal)

                If dt.Rows(s_i).Item("is_html_tab_caption_not_selected_font_bold").ToString = "1" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_caption_not_selected_font_bold.Checked = True
                Else
                    Uc_property1.Uc_property_tab1.is_html_tab_caption_not_selected_font_bold.Checked = False
                End If

                Uc_property1.Uc_property_tab1.is_html_tab_caption_selected_bg_img.Text = dt.Rows(s_i).Item("is_html_tab_caption_selected_bg_img").ToString


                Uc_property1.Uc_property_tab1.is_html_tab_caption_selected_font_color.color = dt.Rows(s_i).Item("is_html_tab_caption_selected_font_color").ToString


                Uc_property1.Uc_property_tab1.is_html_tab_caption_selected_font_size.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_selected_font_size").ToString, Decimal)

                If dt.Rows(s_i).Item("is_html_tab_caption_selected_font_bold").ToString = "1" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_caption_selected_font_bold.Checked = True
                Else
                    Uc_property1.Uc_property_tab1.is_html_tab_caption_selected_font_bold.Checked = False
                End If

                ' The four caption size fields are set only when their column has text. When it is
                ' empty, the control keeps the value it showed for the previous slice, unlike the
                ' padding fields above, which reset to 0.
                If dt.Rows(s_i).Item("is_html_tab_caption_pre_width").ToString <> "" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_caption_pre_width.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_pre_width").ToString, Decimal)

                End If
                If dt.Rows(s_i).Item("is_html_tab_caption_pre_height").ToString <> "" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_caption_pre_height.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_pre_height").ToString, Decimal)
                End If

                If dt.Rows(s_i).Item("is_html_tab_caption_space_width").ToString <> "" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_caption_space_width.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_space_width").ToString, Decimal)
                End If
                If dt.Rows(s_i).Item("is_html_tab_caption_space_height").ToString <> "" Then

                    Uc_property1.Uc_property_tab1.is_html_tab_caption_space_height.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_space_height").ToString, Decimal)
                End If

                Uc_property1.Uc_property_tab1.is_html_tab_caption_last_bg.Text = dt.Rows(s_i).Item("is_html_tab_caption_last_bg").ToString

                Uc_property1.Uc_property_tab1.is_html_tab_caption_space_bg.Text = dt.Rows(s_i).Item("is_html_tab_caption_space_bg").ToString


                Uc_property1.Uc_property_tab1.is_html_tab_caption_width.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_width").ToString, Decimal)
                Uc_property1.Uc_property_tab1.is_html_tab_caption_height.Value = CType(dt.Rows(s_i).Item("is_html_tab_caption_height").ToString, Decimal)

                If dt.Rows(s_i).Item("is_html_tab_content_have").ToString = "1" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_content_have.Checked = True

                Else
                    Uc_property1.Uc_property_tab1.is_html_tab_content_have.Checked = False

                End If

                Uc_property1.Uc_property_tab1.is_html_tab_content_bg.Text = dt.Rows(s_i).Item("is_html_tab_content_bg").ToString

                ' The content background colour and the two content margins follow the same rule:
                ' an empty value leaves the previous slice's setting in place.
                If dt.Rows(s_i).Item("is_html_tab_content_bg_color").ToString <> "" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_content_bg_color.color = dt.Rows(s_i).Item("is_html_tab_content_bg_color").ToString

                End If

                If dt.Rows(s_i).Item("is_html_tab_content_margin_top").ToString <> "" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_content_margin_top.Value = CType(dt.Rows(s_i).Item("is_html_tab_content_margin_top").ToString, Decimal)
                End If

                If dt.Rows(s_i).Item("is_html_tab_content_margin_left").ToString <> "" Then
                    Uc_property1.Uc_property_tab1.is_html_tab_content_margin_left.Value = CType(dt.Rows(s_i).Item("is_html_tab_content_margin_left").ToString, Decimal)

                End If


                Uc_property1.Uc_property_tab1.is_html_tab_caption_not_selected_bg_color.color = dt.Rows(s_i).Item("is_html_tab_caption_not_selected_bg_color").ToString

                Uc_property1.Uc_property_tab1.is_html_tab_caption_selected_bg_color.color = dt.Rows(s_i).Item("is_html_tab_caption_selected_bg_color").ToString
                Uc_property1.Uc_property_tab1.is_html_tab_caption_bg_color.color = dt.Rows(s_i).Item("is_html_tab_caption_bg_color").ToString

                Uc_property1.Uc_property_tab1.is_html_tab_caption_last_content.Text = dt.Rows(s_i).Item("is_html_tab_caption_last_content").ToString
                Uc_property1.Uc_property_tab1.is_html_tab_caption_last_align.Text = dt.Rows(s_i).Item("is_html_tab_caption_last_align").ToString

                Uc_property1.Uc_property_tab1.is_html_tab_caption_space_bg_color.color = dt.Rows(s_i).Item("is_html_tab_caption_space_bg_color").ToString

                Uc_property1.Uc_property_tab1.is_html_tab_caption_last_bg_color.color = dt.Rows(s_i).Item("is_html_tab_caption_last_bg_color").ToString


                Uc_property1.Uc_property_tab1.is_html_tab_captions_position.Text = dt.Rows(s_i).Item("is_html_tab_captions_position").ToString

                ' deal_show runs only after every tab property has been loaded, so it sees the
                ' complete set of values for this row.
                Uc_property1.Uc_property_tab1.deal_show()

                If dt.Rows(s_i).Item("is_txt_to_html").ToString = "1" Then
                    Uc_property1.is_txt_to_html.Checked = True
                Else
                    Uc_property1.is_txt_to_html.Checked = False
                End If
                Uc_property1.upload_path.Text = dt.Rows(s_i).Item("upload_path").ToString


                ' This block assigns raw column values without ToString. A DBNull in any of these
                ' columns ends the fill in the Catch, leaving later fields such as html_pre and
                ' ctl_name unloaded.
                Uc_property1.is_menu_width.Value = dt.Rows(s_i).Item("is_menu_width")
                Uc_property1.is_menu_color.color = dt.Rows(s_i).Item("is_menu_color")
                Uc_property1.is_menu_space_bg.Text = dt.Rows(s_i).Item("is_menu_space_bg")
                Uc_property1.is_menu_space_bg_height.Value = dt.Rows(s_i).Item("is_menu_space_bg_height")
                Uc_property1.is_menu_border_width.Value = dt.Rows(s_i).Item("is_menu_border_width")
                Uc_property1.is_menu_border_color.color = dt.Rows(s_i).Item("is_menu_border_color")

                Uc_property1.Bcastr41.is_swf_switch_bg_color.color = dt.Rows(s_i).Item("is_swf_switch_bg_color")
                Uc_property1.Bcastr41.is_swf_switch_color.color = dt.Rows(s_i).Item("is_swf_switch_color")
                Uc_property1.Bcastr41.is_swf_switch_button_color.color = dt.Rows(s_i).Item("is_swf_switch_button_color")
                Uc_property1.Bcastr41.is_swf_switch_content_type.Text = dt.Rows(s_i).Item("is_swf_switch_content_type")
                Uc_property1.is_swf_switch_type.Text = dt.Rows(s_i).Item("is_swf_switch_type")
                Uc_property1.is_data_banner_name.Text = dt.Rows(s_i).Item("is_data_banner_name")

                Uc_property1.html_pre.Text = dt.Rows(s_i).Item("html_pre")
                Uc_property1.html_last.Text = dt.Rows(s_i).Item("html_last")
                Uc_property1.ctl_name.Text = dt.Rows(s_i).Item("ctl_name").ToString

                Uc_property1.ctl_items.Text = dt.Rows(s_i).Item("ctl_items").ToString
                Uc_property1.scroll_style.Text = dt.Rows(s_i).Item("scroll_style").ToString

                Uc_property1.line_height.Text = dt.Rows(s_i).Item("line_height").ToString

                Uc_property1.font_family.Text = dt.Rows(s_i).Item("font_family").ToString


                Uc_property1.css_name_style.Text = dt.Rows(s_i).Item("css_name_style").ToString


                If dt.Rows(s_i).Item("no_html").ToString = "1" Then
                    Uc_property1.no_html.Checked = True
                Else
                    Uc_property1.no_html.Checked = False
                End If


                If dt.Rows(s_i).Item("img_auto_scale").ToString = "1" Then
                    Uc_property1.img_auto_scale.Checked = True
                Else
                    Uc_property1.img_auto_scale.Checked = False
                End If


                Uc_property1.form_action.Text = dt.Rows(s_i).Item("form_action").ToString

                Uc_property1.form_target.Text = dt.Rows(s_i).Item("form_target").ToString

                Uc_property1.form_method.Text = dt.Rows(s_i).Item("form_method").ToString

                Uc_property1.form_enctype.Text = dt.Rows(s_i).Item("form_enctype").ToString

                ' Client-side form submit entries are decoded like the action lists above, through
                ' add_item.
                If dt.Rows(s_i).Item("form_js_submit").ToString <> "" Then
                    Uc_property1.form_js_submit.action_click.Items.Clear()

                    Dim sss() As String
                    ' Form submit actions are stored as the click and mouse actions are: Text☂Tag♣.
                    sss = dt.Rows(s_i).Item("form_js_submit").ToString.Split("♣")
                    For i1 As Integer = 0 To sss.Length - 1 Step 1
                        If sss(i1) <> "" Then
                            Uc_property1.form_js_submit.add_item(sss(i1))
                        End If
                    Next
                Else
                    Uc_property1.form_js_submit.action_click.Items.Clear()
                End If

                ' The server-submit list is decoded inline. Each non-empty entry is split at its
                ' first ☂: the part before it becomes the item text and everything after it
                ' becomes the item's Tag. "Save☂save_handler" gives text "Save" and Tag
                ' "save_handler". An entry without ☂ gets the whole entry as both, because IndexOf
                ' returns -1 and Substring(0) keeps the whole string.
                If dt.Rows(s_i).Item("form_server_submit").ToString <> "" Then
                    Uc_property1.form_server_submit.action_click.Items.Clear()

                    Dim sss() As String
                    sss = dt.Rows(s_i).Item("form_server_submit").ToString.Split("♣")
                    For i1 As Integer = 0 To sss.Length - 1 Step 1
                        If sss(i1) <> "" Then
                            Uc_property1.form_server_submit.action_click.Items.Add(sss(i1).Split("☂")(0)).Tag = sss(i1).Substring(sss(i1).IndexOf("☂") + 1)
                        End If
                    Next
                Else
                    Uc_property1.form_server_submit.action_click.Items.Clear()
                End If

                Uc_property1.ctl_bind_field.Text = dt.Rows(s_i).Item("ctl_bind_field").ToString

                If dt.Rows(s_i).Item("is_hidden").ToString = "1" Then
                    Uc_property1.is_hidden.Checked = True
                Else
                    Uc_property1.is_hidden.Checked = False
                End If

                Uc_property1.ctl_value.Text = dt.Rows(s_i).Item("ctl_value").ToString

                Uc_property1.guanlian_field.Text = dt.Rows(s_i).Item("guanlian_field").ToString


                If dt.Rows(s_i).Item("is_control_move").ToString = "1" Then
                    Uc_property1.is_control_move.Checked = True
                Else
                    Uc_property1.is_control_move.Checked = False
                End If
                Uc_property1.is_control_left_id.Text = dt.Rows(s_i).Item("is_control_left_id").ToString
                Uc_property1.is_control_right_id.Text = dt.Rows(s_i).Item("is_control_right_id").ToString

                Uc_property1.is_now_link_style.Text = dt.Rows(s_i).Item("is_now_link_style").ToString


                Uc_property1.vedio_field_path.Text = dt.Rows(s_i).Item("vedio_field_path").ToString
                Uc_property1.Special_effects.Text = dt.Rows(s_i).Item("Special_effects").ToString


                ' Special_effects is shown as text and also picks one of two options: the exact
                ' value "组合框" checks Special_effects1, and any other value checks
                ' Special_effects0.
                Select Case dt.Rows(s_i).Item("Special_effects").ToString
                    Case "组合框"
                        Uc_property1.Special_effects1.Checked = True
                    Case Else
                        Uc_property1.Special_effects0.Checked = True

                End Select
                Uc_property1.Special_effects_content.Text = dt.Rows(s_i).Item("Special_effects_content").ToString


                If dt.Rows(s_i).Item("ajax_auto_refresh").ToString = "1" Then
                    Uc_property1.ajax_auto_refresh.Checked = True
                Else
                    Uc_property1.ajax_auto_refresh.Checked = False
                End If

                ' An empty refresh time shows as 0; any other text is parsed as Decimal.
                If dt.Rows(s_i).Item("ajax_auto_refresh_time").ToString <> "" Then
                    Uc_property1.ajax_auto_refresh_time.Value = CType(dt.Rows(s_i).Item("ajax_auto_refresh_time").ToString, Decimal)
                Else
                    Uc_property1.ajax_auto_refresh_time.Value = 0
                End If

                Uc_property1.css_other.Text = dt.Rows(s_i).Item("css_other").ToString


                ' When link_from_function is "1", data_link, template_item_field_id and link_field
                ' are disabled. Otherwise all three are enabled again, so a previous slice's
                ' disabled state is not carried over.
                If dt.Rows(s_i).Item("link_from_function").ToString = "1" Then
                    Uc_property1.link_from_function.Checked = True


                    Uc_property1.data_link.Enabled = False
                    Uc_property1.template_item_field_id.Enabled = False
                    Uc_property1.link_field.Enabled = False
                Else
                    Uc_property1.link_from_function.Checked = False


                    Uc_property1.data_link.Enabled = True
                    Uc_property1.template_item_field_id.Enabled = True
                    Uc_property1.link_field.Enabled = True
                End If
                If dt.Rows(s_i).Item("is_button").ToString = "1" Then
                    Uc_property1.is_button.Checked = True

                Else
                    Uc_property1.is_button.Checked = False

                End If
                If dt.Rows(s_i).Item("is_textbox_jsdate").ToString = "1" Then
                    Uc_property1.is_textbox_jsdate.Checked = True

                Else
                    Uc_property1.is_textbox_jsdate.Checked = False

                End If

                Uc_property1.is_menu_x.Text = dt.Rows(s_i).Item("is_menu_x").ToString
                Uc_property1.is_menu_y.Text = dt.Rows(s_i).Item("is_menu_y").ToString
                ' is_menu_FILTER_alpha takes the raw column value, so the column must hold
                ' something convertible to the control's Value type.
                Uc_property1.is_menu_FILTER_alpha.Value = dt.Rows(s_i).Item("is_menu_FILTER_alpha")

                If dt.Rows(s_i).Item("FILTER_alpha_sub_div_no").ToString = "1" Then
                    Uc_property1.FILTER_alpha_sub_div_no.Checked = True
                Else
                    Uc_property1.FILTER_alpha_sub_div_no.Checked = False
                End If


                If dt.Rows(s_i).Item("is_control_move_loop").ToString = "1" Then
                    Uc_property1.is_control_move_loop.Checked = True
                Else
                    Uc_property1.is_control_move_loop.Checked = False
                End If
                If dt.Rows(s_i).Item("is_control_move_auto").ToString = "1" Then
                    Uc_property1.is_control_move_auto.Checked = True
                Else
                    Uc_property1.is_control_move_auto.Checked = False
                End If

                Uc_property1.is_control_move_auto_time.Text = dt.Rows(s_i).Item("is_control_move_auto_time").ToString
                Uc_property1.vedio_source1.Text = dt.Rows(s_i).Item("vedio_source1").ToString
            End If
            ' Re-enables the guarded handlers after a complete fill.
            property_ok = True
            Exit Sub
        Catch ex As Exception
            ' Shows only the exception message. property_ok is reset here too; otherwise every
            ' guarded menu handler would stay disabled after one bad row.
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            property_ok = True

        End Try
    End Sub

    ''' <summary>
    ''' Deleting a slice in Ctl_cut1 rebuilds the tree from dt.
    ''' </summary>
    Private Sub Ctl_cut1__del_cut(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctl_cut1._del_cut
        refresh_tree()
    End Sub

    ''' <summary>
    ''' node_select_status is False while tree_node_select is applied to each top-level node. Any
    ''' AfterSelect raised meanwhile returns at once instead of reselecting rows and reloading the
    ''' panel, and the flag is set back to True afterwards.
    ''' </summary>
    Private Sub Ctl_cut1__select_cut(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctl_cut1._select_cut
        node_select_status = False
        For Each node As TreeNode In TreeView1.Nodes
            tree_node_select(TreeView1, node)
        Next
        node_select_status = True
    End Sub

    ''' <summary>
    ''' Ctl_cut1 asks for the panel to be reloaded from the current flag_select_index.
    ''' </summary>
    Private Sub Ctl_cut1__update_panel_property(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctl_cut1._update_panel_property
        update_property_panel()
    End Sub

    ''' <summary>
    ''' Rebuilds TreeView1 from dt under a single "Root Directory" node whose Tag is 0. A missing or
    ''' empty dt leaves the existing tree untouched rather than clearing it. In tab-item mode only
    ''' rows of Ctl_cut1's current tab item are shown; otherwise only rows that are not tab items.
    ''' </summary>
    Public Sub refresh_tree()
        If dt Is Nothing Then
            Exit Sub
        End If
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        TreeView1.Nodes.Clear()
        Dim root_node As New TreeNode
        root_node.Text = "Root Directory"
        root_node.Tag = 0
        Uc_property1.lbl_tip.Text = "Generating tree structure of slices"

        Dim dt_now As DataTable
        If Ctl_cut1._is_show_tab_item Then
            ' Filter for the current tab item. Single quotes in the caption are doubled, so a
            ' caption such as it's becomes 'it''s' inside the expression.
            dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item='1' and is_html_tab_item_father='" & Ctl_cut1._is_html_tab_item_father & "' and is_html_tab_item_caption='" & Ctl_cut1._is_html_tab_item_caption.Replace("'", "''") & "'", "")
        Else
            dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item<>'1'", "")
        End If

        ' "0" is passed as the starting id together with the root node, matching the root's Tag of
        ' 0; lbl_tip was set above to report that the tree is being generated.
        fillTree(dt_now, root_node, "0", Uc_property1.lbl_tip)
        TreeView1.Nodes.Add(root_node)
        ' ExpandAll runs after the root is added, so every generated level is visible at once.
        TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' Adding a slice also rebuilds the tree.
    ''' </summary>
    Private Sub Ctl_cut1__add_cut(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctl_cut1._add_cut
        refresh_tree()
    End Sub

    Private Sub uc_div_edit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub
    ''' <summary>
    ''' The tree is built first. Uc_property1 is then given references to this control's Ctl_cut1,
    ''' TreeView1 and the four background and image menu items, so it works with the same instances.
    ''' </summary>
    Private Sub uc_div_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        refresh_tree()
        Uc_property1.Ctl_cut1 = Ctl_cut1
        Uc_property1.TreeView1 = TreeView1
        Uc_property1.背景ToolStripMenuItem = 背景ToolStripMenuItem
        Uc_property1.图片ToolStripMenuItem = 图片ToolStripMenuItem
        Uc_property1.横向重复背景ToolStripMenuItem = 横向重复背景ToolStripMenuItem
        Uc_property1.纵向重复背景ToolStripMenuItem1 = 纵向重复背景ToolStripMenuItem1

    End Sub
    ''' <summary>
    ''' Turns a tree selection into the single selected row. Rows in the current view first lose
    ''' their select flag; then the row whose id equals the node's Tag gets it, in both dt_now and
    ''' dt. flag_select_id and flag_select_index are rewritten, the panel is reloaded, the drawing
    ''' is repainted and focus moves to it. A node whose Tag matches no row clears the selection but
    ''' leaves both flags at their old values.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect


        ' Suppresses this handler while Ctl_cut1__select_cut is changing the selection
        ' programmatically.
        If Not node_select_status Then
            Exit Sub
        End If

        If TreeView1.SelectedNode IsNot Nothing Then


            Dim b_i As Integer = 0
            Dim s_i As Integer = 0

            Dim dt_now As DataTable

            ' Uses the same filters as refresh_tree, so the rows searched match the nodes shown.
            If Ctl_cut1._is_show_tab_item Then
                dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item='1' and is_html_tab_item_father='" & Ctl_cut1._is_html_tab_item_father & "' and is_html_tab_item_caption='" & Ctl_cut1._is_html_tab_item_caption.Replace("'", "''") & "'", "")
            Else
                dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item<>'1'", "")
            End If

            For i As Integer = 0 To dt_now.Rows.Count - 1 Step 1
                ' Each cleared flag is written both to dt_now and, through update_dt keyed by id,
                ' to dt, because other handlers here read select from dt.
                If dt_now.Rows(i).Item("select") = True Then


                    dt_now.Rows(i).Item("select") = False
                    update_dt(dt, dt_now.Rows(i).Item("id"), "select", False)
                End If
            Next

            For i As Integer = 0 To dt_now.Rows.Count - 1 Step 1
                ' Node Tags and row ids are compared as strings; for example, Tag 42 and id 42
                ' both give "42".
                If TreeView1.SelectedNode.Tag.ToString = CStr(dt_now.Rows(i).Item("id").ToString) Then
                    b_i = i

                    '单元格选择状态
                    dt_now.Rows(b_i).Item("select") = True
                    update_dt(dt, dt_now.Rows(i).Item("id"), "select", True)
                    ' flag_select_id holds the row id wrapped in commas, for example ",42,".
                    flag_select_id = "," & dt_now.Rows(b_i).Item("id") & ","


                    ' The position must be found in dt itself because update_property_panel
                    ' indexes dt.Rows. A row with id 42 at position 7 of dt gives
                    ' flag_select_index ",7,", even if it is row 2 of dt_now.
                    For j As Integer = 0 To dt.Rows.Count - 1 Step 1
                        If dt.Rows(j).Item("id") = dt_now.Rows(b_i).Item("id") Then
                            flag_select_index = "," & j & ","
                            Exit For
                        End If
                    Next

                    Exit For
                End If
            Next
            ' Runs after both flags are written, so the panel loads the newly chosen row.
            update_property_panel()


            ' Sets the editing mode to "select" and clears flag_select before init_old_position is
            ' called.
            operation_flag = "select"
            flag_select = ""
            init_old_position()


            ' Repaints first so the new selection is drawn, then focuses the picture box so
            ' keyboard input goes to the drawing area.
            Ctl_cut1.PictureBox1.Refresh()
            Ctl_cut1.PictureBox1.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Applies the menu's lock state to every row of dt whose select is True, across all tab items,
    ''' then repaints and reloads the panel. The property_ok check stops this from running when
    ''' update_property_panel itself sets the menu's Checked value. That reload also runs with
    ''' property_ok False, so it cannot trigger this handler again.
    ''' </summary>
    Private Sub 锁定ToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 锁定ToolStripMenuItem.CheckedChanged


        If Not property_ok Then Exit Sub
        ' An empty flag_select_id means no node has been chosen, so nothing is changed.
        If flag_select_id <> "" Then


            For i2 As Integer = 0 To dt.Rows.Count - 1 Step 1
                '单元格选择状态
                If dt.Rows(i2).Item("select") = True Then
                    If 锁定ToolStripMenuItem.Checked Then
                        dt.Rows(i2).Item("lock") = True

                    Else
                        dt.Rows(i2).Item("lock") = False
                    End If

                End If
            Next


            Ctl_cut1.PictureBox1.Refresh()
            update_property_panel()
            ' Plays TT_NM.wav from the program folder in background mode, so the UI does not wait
            ' for the sound.
            My.Computer.Audio.Play(System.Windows.Forms.Application.StartupPath + "\TT_NM.wav", Microsoft.VisualBasic.AudioPlayMode.Background)
        End If
    End Sub

    Private Sub 锁定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 锁定ToolStripMenuItem.Click

    End Sub
 
    ''' <summary>
    ''' Opens _dlg_files non-modally with an empty select_path, handing it include_file's inner
    ''' TextBox1 as its obj. Ignored while the panel is being filled.
    ''' </summary>
    Private Sub IncludeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncludeToolStripMenuItem.Click
        If Not property_ok Then Exit Sub
        _dlg_files.select_path = ""
        _dlg_files.obj = Uc_property1.include_file.TextBox1

        _dlg_files.Show()
    End Sub

    ''' <summary>
    ''' Mirrors the menu item onto is_bg_out, then calls deal_bg_img with "is_bg_out". Skipped while
    ''' update_property_panel is setting the item.
    ''' </summary>
    Private Sub 背景ToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 背景ToolStripMenuItem.CheckedChanged

        If Not property_ok Then Exit Sub


        If 背景ToolStripMenuItem.Checked Then
            Uc_property1.is_bg_out.Checked = True
        Else
            Uc_property1.is_bg_out.Checked = False
        End If
        Uc_property1.deal_bg_img("is_bg_out")


    End Sub

    Private Sub 背景ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景ToolStripMenuItem.Click


    End Sub

    ''' <summary>
    ''' Same dialog setup as the Include item, but targeting is_flash_file's text box and without
    ''' the property_ok check.
    ''' </summary>
    Private Sub 插入FLASH动画ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 插入FLASH动画ToolStripMenuItem.Click


        _dlg_files.select_path = ""
        _dlg_files.obj = Uc_property1.is_flash_file.TextBox1

        _dlg_files.Show()
    End Sub

    Private Sub 插入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 插入ToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Same dialog setup, targeting is_insert_pic_url's text box.
    ''' </summary>
    Private Sub 插入图片ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 插入图片ToolStripMenuItem.Click
        _dlg_files.select_path = ""
        _dlg_files.obj = Uc_property1.is_insert_pic_url.TextBox1

        _dlg_files.Show()
    End Sub

    ''' <summary>
    ''' Exports only the rows of the current view, using the same filters as refresh_tree:
    ''' non-tab-item rows normally, or the active tab item's rows in tab-item mode. The last out_pic
    ''' argument is False here and True in 导出并编辑ToolStripMenuItem_Click; otherwise the two handlers
    ''' match.
    ''' </summary>
    Private Sub 导出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出ToolStripMenuItem.Click

        If Not Ctl_cut1._is_show_tab_item Then
            Dim dt_now As DataTable
            dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item<>'1'", "")
            out_pic(dt_now, Ctl_cut1, div_name, False)
        Else

            Dim dt_now As DataTable
            dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item='1' and is_html_tab_item_father='" & Ctl_cut1._is_html_tab_item_father & "' and is_html_tab_item_caption='" & Ctl_cut1._is_html_tab_item_caption.Replace("'", "''") & "'", "")
            out_pic(dt_now, Ctl_cut1, div_name, False)
        End If
    End Sub

    ''' <summary>
    ''' Same row selection as the plain export, with True as the last out_pic argument.
    ''' </summary>
    Private Sub 导出并编辑ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出并编辑ToolStripMenuItem.Click
        If Not Ctl_cut1._is_show_tab_item Then
            Dim dt_now As DataTable
            dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item<>'1'", "")
            out_pic(dt_now, Ctl_cut1, div_name, True)
        Else
            Dim dt_now As DataTable
            dt_now = GetDataTableFromDataTable(dt, "is_html_tab_item='1' and is_html_tab_item_father='" & Ctl_cut1._is_html_tab_item_father & "' and is_html_tab_item_caption='" & Ctl_cut1._is_html_tab_item_caption.Replace("'", "''") & "'", "")
            out_pic(dt_now, Ctl_cut1, div_name, True)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the menu item onto is_bg_repert_x and calls deal_bg_img with that column name.
    ''' Unlike the 背景 and 图片 items, it reacts to Click and reads Checked at that moment.
    ''' </summary>
    Private Sub 横向重复背景ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 横向重复背景ToolStripMenuItem.Click
        If Not property_ok Then Exit Sub


        If 横向重复背景ToolStripMenuItem.Checked Then
            Uc_property1.is_bg_repert_x.Checked = True
        Else
            Uc_property1.is_bg_repert_x.Checked = False
        End If
        Uc_property1.deal_bg_img("is_bg_repert_x")

    End Sub

    ''' <summary>
    ''' Deletes every selected row in the current scope; in tab-item mode, selected rows of other
    ''' tab items are kept.
    ''' </summary>
    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除ToolStripMenuItem.Click

        Dim b_j As Boolean

' Removing a row shifts the indices of the rows after it, so each pass removes at most one row and
' jumps back here to rescan from the start. With selected rows at positions 2 and 5, the first
' pass removes row 2, the second finds the old row 5 at position 4 and removes it, and a third
' pass finds none and ends.
Du:
        b_j = False
        '留下要删除的情况

        For i As Integer = 0 To dt.Rows.Count - 1 Step 1

            If Ctl_cut1._is_show_tab_item Then
                ' Rows that are not tab items of the current father and caption are passed over,
                ' so only selections inside the open tab item are deleted.
                If Not (dt.Rows(i).Item("is_html_tab_item") = "1" And Ctl_cut1._is_html_tab_item_father = dt.Rows(i).Item("is_html_tab_item_father") And Ctl_cut1._is_html_tab_item_caption = dt.Rows(i).Item("is_html_tab_item_caption")) Then
                    Continue For
                End If


            End If
            If dt.Rows(i).Item("select") = True Then
                dt.Rows.Remove(dt.Rows(i))
                b_j = True
                Exit For
            End If
        Next

        If b_j = True Then
            GoTo Du
        End If

        ' When flag_select_all is set, every row of dt is cleared afterwards regardless of
        ' tab-item scope, and the flag is reset.
        If flag_select_all Then
            dt.Rows.Clear()
            flag_select_all = False
        End If

    End Sub

    ''' <summary>
    ''' Opens dlg_scale_set modally and repaints the drawing only when it returns OK.
    ''' </summary>
    Private Sub 缩放效果图和设计区_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 缩放效果图和设计区.Click

        Dim dlg As New dlg_scale_set
        If dlg.ShowDialog() = DialogResult.OK Then
            Ctl_cut1.PictureBox1.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Same as the 背景 item, for is_img.
    ''' </summary>
    Private Sub 图片ToolStripMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 图片ToolStripMenuItem.CheckedChanged

        If Not property_ok Then Exit Sub

        If 图片ToolStripMenuItem.Checked Then
            Uc_property1.is_img.Checked = True
        Else
            Uc_property1.is_img.Checked = False
        End If
        Uc_property1.deal_bg_img("is_img")
    End Sub

    Private Sub 图片ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 图片ToolStripMenuItem.Click

    End Sub


    ''' <summary>
    ''' For each selected slice, copies its region of Ctl_cut1.pic_image into a bitmap and stores
    ''' the result of pic_d.word_ocr in the row's word column. Leftover .tif files in the program
    ''' folder are deleted first, and a file that cannot be deleted is skipped silently.
    ''' </summary>
    Private Sub 文字识别ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 文字识别ToolStripMenuItem.Click
        For Each pFILE As String In IO.Directory.GetFiles(Application.StartupPath, "*.tif")
            Try
                System.IO.File.Delete(pFILE)
            Catch ex As Exception

            End Try

        Next

        ' A value of exactly "," means nothing is selected; the .tif cleanup above has still run.
        If CStr(flag_select_index) = "," Then
            Exit Sub
        End If

        Dim select_ids() As String
        ' Unlike update_property_panel, this processes every entry of flag_select_index; the empty
        ' pieces from the leading and trailing commas are skipped below.
        select_ids = CStr(flag_select_index).Split(",")

        Dim s_i As Integer
        Dim pic_d As New pic_Distinguish

        pic_d.dlg_progress.Show()

        ' The progress dialog is shown before any slice is processed and hidden once all of them
        ' are done.
        pic_d.dlg_progress.Label1.Text = "正在初始化..."

        '当前选中的图片要识别
        s_i = 0



        For i As Integer = 0 To select_ids.Length - 1 Step 1

            If select_ids(i).Trim() = "" Then
                Continue For
            End If
            Dim w, h As Integer
            Dim _width As Integer
            ' Each entry is a position in dt, so the slice's w, h, x and y are read from dt
            ' directly.
            w = dt.Rows(CType(select_ids(i), Integer))("w")
            h = dt.Rows(CType(select_ids(i), Integer))("h")

            ' Bitmaps are at least 120 pixels wide and 25 pixels taller than the slice, with the
            ' slice drawn at the top left on white. An 80 by 30 slice gives a 120 by 55 bitmap
            ' with the image in its top-left 80 by 30.
            If w < 120 Then
                _width = 120
            Else
                _width = w
            End If
            Dim Bitmap1 As New System.Drawing.Bitmap(_width, h + 25)
            Dim Graphics1 As System.Drawing.Graphics
            Graphics1 = System.Drawing.Graphics.FromImage(Bitmap1)
            Dim d1 As Rectangle = New Rectangle(0, 0, w, h)
            Dim s1 As Rectangle = New Rectangle(dt.Rows(CType(select_ids(i), Integer))("x"), dt.Rows(CType(select_ids(i), Integer))("y"), w, h)

            Graphics1.Clear(Color.White)
            Graphics1.DrawImage(Ctl_cut1.pic_image, d1, s1, GraphicsUnit.Pixel)
            ' For ",3,5," the pieces are "", "3", "5", "", so Length - 2 is 2. The real entries
            ' are at i = 1 and 2, giving labels 1/2 and 2/2.
            pic_d.dlg_progress.Label1.Text = "开始识别文字" & i & "/" & select_ids.Length - 2 & "..."

            ' word_ocr is called before the graphics object and bitmap are disposed, so it must
            ' finish with the bitmap before it returns.
            dt.Rows(CType(select_ids(i), Integer)).Item("word") = pic_d.word_ocr(Bitmap1)
            Graphics1.Dispose()
            Bitmap1.Dispose()

        Next
        pic_d.dlg_progress.Hide()


        ' dlg_tip_ok is shown modally after the progress dialog is hidden.
        Dim dlg As New dlg_tip_ok

        dlg.ShowDialog()


    End Sub

    ''' <summary>
    ''' Sets type to 0 on every selected row of dt, across all tab items, then shows dlg_tip_ok
    ''' non-modally.
    ''' </summary>
    Private Sub 转换为DIVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为DIVToolStripMenuItem.Click

        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 0
            End If
        Next

        Dim dlg As New dlg_tip_ok
        dlg.Show()
    End Sub

    ''' <summary>
    ''' Same as the DIV conversion, with type 2.
    ''' </summary>
    Private Sub 转换为LIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为LIToolStripMenuItem.Click

        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 2
            End If
        Next

        Dim dlg As New dlg_tip_ok
        dlg.Show()

    End Sub

    ''' <summary>
    ''' Same as the DIV conversion, with type 1.
    ''' </summary>
    Private Sub 转换为ULToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为ULToolStripMenuItem.Click

        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 1
            End If

        Next

        Dim dlg As New dlg_tip_ok
        dlg.Show()

    End Sub

    ''' <summary>
    ''' Passes the first selected slice's image region to autoDraw. flag_select_id ",12," becomes
    ''' "12" and ",12,15," becomes "12,15", giving the filter "id in (12,15)"; only the first row
    ''' returned is used. A value of exactly "," means nothing is selected.
    ''' </summary>
    Private Sub 自动规划当前切片ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自动规划当前切片ToolStripMenuItem.Click

        If CStr(flag_select_id) = "," Then
            Exit Sub
        End If

        Dim s_i As Integer
        Dim dt_new As DataTable
        Dim id As String = flag_select_id.Substring(1, flag_select_id.Length - 2)

        dt_new = GetDataTableFromDataTable(dt, "id in (" & id & ")", "")

        Dim w As Integer
        w = dt_new.Rows(0)("w")
        s_i = dt_new.Rows(0)("h")

        ' The bitmap is exactly the slice's size and holds the region of pic_image at the slice's
        ' x and y, so pixel (0,0) of the bitmap is pixel (x,y) of the full image.
        Dim Bitmap1 As New System.Drawing.Bitmap(w, s_i)
        Dim Graphics1 As System.Drawing.Graphics
        Graphics1 = System.Drawing.Graphics.FromImage(Bitmap1)
        Dim d1 As Rectangle = New Rectangle(0, 0, w, s_i)
        Dim s1 As Rectangle = New Rectangle(dt_new.Rows(0)("x"), dt_new.Rows(0)("y"), w, s_i)
        Graphics1.DrawImage(Ctl_cut1.pic_image, d1, s1, GraphicsUnit.Pixel)


        Graphics1.Dispose()
        ' autoDraw receives the slice's x and y along with the bitmap, and the bitmap is disposed
        ' as soon as autoDraw returns.
        autoDraw(Ctl_cut1, Bitmap1, dt_new.Rows(0)("x"), dt_new.Rows(0)("y"))
        Bitmap1.Dispose()

    End Sub

    ''' <summary>
    ''' Same as the 横向 item, for is_bg_repert_y.
    ''' </summary>
    Private Sub 纵向重复背景ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 纵向重复背景ToolStripMenuItem1.Click
        If Not property_ok Then Exit Sub
        If 纵向重复背景ToolStripMenuItem1.Checked Then
            Uc_property1.is_bg_repert_y.Checked = True
        Else
            Uc_property1.is_bg_repert_y.Checked = False
        End If
        Uc_property1.deal_bg_img("is_bg_repert_y")
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        copyDiv()

    End Sub

    ''' <summary>
    ''' Calls PasteDiv with the current tab caption and father. Only when it returns False is the
    ''' tree rebuilt, through power.refresh_tree with the tab-item filter for that caption and
    ''' father.
    ''' </summary>
    Private Sub 粘贴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 粘贴ToolStripMenuItem.Click
        If Not PasteDiv(Ctl_cut1._is_html_tab_item_caption, Ctl_cut1._is_html_tab_item_father) Then
            Dim dt_new As DataTable
            dt_new = GetDataTableFromDataTable(dt, "is_html_tab_item='1' and is_html_tab_item_father='" & Ctl_cut1._is_html_tab_item_father & "' and is_html_tab_item_caption='" & Ctl_cut1._is_html_tab_item_caption.Replace("'", "''") & "'", "")

            power.refresh_tree(dt_new, Uc_property1.lbl_tip, TreeView1, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Sets type 4 on every selected row; this conversion and the ones after it show no
    ''' confirmation dialog.
    ''' </summary>
    Private Sub 转换为FROMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为FROMToolStripMenuItem.Click

        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 4
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 12 on every selected row.
    ''' </summary>
    Private Sub AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 12
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 11 on every selected row.
    ''' </summary>
    Private Sub 转换为PToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为PToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 11
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 5; the h1 to h6 items use 5 to 10 in order.
    ''' </summary>
    Private Sub 转换为H1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为H1ToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 5
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 6 on every selected row.
    ''' </summary>
    Private Sub 转换为h2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为h2ToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 6
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 7 on every selected row.
    ''' </summary>
    Private Sub 转换为h3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为h3ToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 7
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 8 on every selected row.
    ''' </summary>
    Private Sub 转换为h4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为h4ToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 8
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 9 on every selected row.
    ''' </summary>
    Private Sub 转换为h5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为h5ToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 9
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 10 on every selected row.
    ''' </summary>
    Private Sub 转换为h6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 转换为h6ToolStripMenuItem.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 10
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets type 3 on every selected row, the one code between the UL and FROM conversions.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If CBool(dt.Rows(i).Item("select")) Then
                dt.Rows(i).Item("type") = 3
            End If
        Next

    End Sub

    Private Sub Ctl_cut1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ctl_cut1.Load
       
    End Sub
End Class
