Partial Public Class uc_property
    Inherits System.Windows.Forms.UserControl

#Region "Members the panel and uc_div_edit call"

    ''' <summary>
    ''' The background and image modes of a slice exclude each other: when the box named by flag
    ''' is checked, the other three are cleared (without their own handlers) and saved, then flag
    ''' is saved. uc_div_edit calls this after setting the box from its menu.
    ''' </summary>
    Public Sub deal_bg_img(ByVal flag As String)
        Dim names() As String = {"is_bg_out", "is_img", "is_bg_repert_x", "is_bg_repert_y"}
        Dim boxes() As CheckBox = {is_bg_out, is_img, is_bg_repert_x, is_bg_repert_y}
        Dim k As Integer = Array.IndexOf(names, flag), ok As Boolean = power.property_ok, i As Integer
        If k >= 0 AndAlso boxes(k).Checked Then
            power.property_ok = False
            For i = 0 To 3
                If i <> k Then boxes(i).Checked = False
            Next
            power.property_ok = ok
            For i = 0 To 3
                If i <> k Then save_property(names(i))
            Next
        End If
        save_property(flag)
    End Sub

    ''' <summary>
    ''' A slice with automatic height makes its ancestors grow with it: h_auto becomes "1" on the
    ''' row id = upid and on each row above it through upid (at most 30 levels, the limit the
    ''' generators use when they climb the same chain).
    ''' </summary>
    Sub update_up_h_auto(ByVal upid As String)
        Dim id As String = upid
        For level As Integer = 1 To 30
            Dim r() As DataRow = power.dt.Select("id=" & id)
            If r.Length = 0 Then Exit For
            r(0)("h_auto") = "1" : id = r(0)("upid").ToString
        Next
    End Sub

    ''' <summary>
    ''' Fills cb with the fields of the table that the data design relates to field (its combox
    ''' table), field being a column of the selected slice's data table.
    ''' </summary>
    Sub init_gl_field(ByVal cb As ComboBox, ByVal field As String)
        Dim t As String = select_data_table(), gl As String = ""
        If data_all.ds_data.Tables.Contains(t) Then
            For Each r As DataRow In data_all.ds_data.Tables(t).Rows
                If r("field").ToString = field Then gl = r("comboxTable").ToString : Exit For
            Next
        End If
        fill_fields(cb, gl)
    End Sub

    ''' <summary>
    ''' Fills a data-field box (sender) with the fields of the selected slice's data table. Tag
    ''' keeps the table it was filled from; uc_div_edit sets it to "0" on each load, so the list is
    ''' rebuilt after a load or a change of table and kept otherwise.
    ''' </summary>
    Sub init_combox_table_field(ByVal sender As Object)
        Dim cb As ComboBox = sender, t As String = select_data_table()
        If cb.Tag IsNot Nothing AndAlso cb.Tag.ToString = t Then Exit Sub
        fill_fields(cb, t)
        cb.Tag = t
    End Sub

    ''' <summary>"-Select-" plus the fields of table; the text is kept and nothing is saved meanwhile.</summary>
    Private Sub fill_fields(ByVal cb As ComboBox, ByVal table As String)
        Dim v As String = cb.Text, ok As Boolean = power.property_ok
        power.property_ok = False
        cb.Items.Clear() : cb.Items.Add("-Select-")
        If data_all.ds_data.Tables.Contains(table) Then
            For Each r As DataRow In data_all.ds_data.Tables(table).Rows
                cb.Items.Add(r("field"))
            Next
        End If
        cb.Text = v : power.property_ok = ok
    End Sub

    ''' <summary>The first selected row of power.dt, or Nothing.</summary>
    Private Function select_row() As DataRow
        For Each s As String In power.flag_select_index.Split(","c)
            If s <> "" Then Return power.dt.Rows(CInt(s))
        Next
        Return Nothing
    End Function

    ''' <summary>The data table the selected slice takes its fields from (its own or an ancestor's).</summary>
    Private Function select_data_table() As String
        Dim a As DataRow = select_row()
        If a Is Nothing Then Return ""
        Return cut.get_up_data_table(power.dt, a).ToString
    End Function

#End Region

#Region "Saving the property controls"

    ''' <summary>
    ''' Each of these controls is saved under its own name (the designer gives every one the name of
    ''' its design column).
    ''' </summary>
    Private Sub property_changed(ByVal sender As Object, ByVal e As EventArgs) Handles _
        FILTER_alpha.ValueChanged, border_width.ValueChanged, data_top_num.ValueChanged, field_len.ValueChanged,
        is_menu_border_width.ValueChanged, is_menu_font_size.ValueChanged, is_menu_space_bg_height.ValueChanged,
        is_menu_width.ValueChanged, padding_bottom.ValueChanged, padding_left.ValueChanged,
        padding_right.ValueChanged, padding_top.ValueChanged,
        ajax_show_field.TextChanged, ajax_update_show_field.TextChanged, alt_field.TextChanged, bg_width.TextChanged,
        control_caption.TextChanged, ctl_items.TextChanged, ctl_name.TextChanged, data_link_target.TextChanged,
        data_order_by.TextChanged, data_order_field.TextChanged, data_table.TextChanged, data_tj.TextChanged,
        form_action.TextChanged, html_last.TextChanged, html_pre.TextChanged, img_field.TextChanged,
        isVedioField.TextChanged, is_data_banner_name.TextChanged, is_insert_data_add_edit_code_table.TextChanged,
        is_menu_content.TextChanged, is_menu_height.TextChanged, is_scroll_content.TextChanged,
        is_textbox_tip.TextChanged, line_height.TextChanged, position.TextChanged, scroll_style.TextChanged,
        server_click.TextChanged, template_item_field_id.TextChanged, template_item_field_title.TextChanged,
        title.TextChanged, title_field.TextChanged, upload_path.TextChanged,
        alt_field.SelectedIndexChanged, bg_postion.SelectedIndexChanged, bg_repeat.SelectedIndexChanged,
        border_style.SelectedIndexChanged, css_name_style.SelectedIndexChanged, data_link_target.SelectedIndexChanged,
        float.SelectedIndexChanged, font_family.SelectedIndexChanged, form_method.SelectedIndexChanged,
        form_target.SelectedIndexChanged, is_menu_Direction.SelectedIndexChanged, is_menu_text_align.SelectedIndexChanged,
        is_swf_switch_type.SelectedIndexChanged, position.SelectedIndexChanged, scroll_style.SelectedIndexChanged,
        template_item_field_id.SelectedIndexChanged, template_item_field_title.SelectedIndexChanged,
        template_item_field_title.SelectedValueChanged, text_align.SelectedIndexChanged,
        text_decoration.SelectedIndexChanged, title_field.SelectedIndexChanged, upload_path.SelectedIndexChanged,
        url_target.SelectedIndexChanged,
        cut_is_show.CheckedChanged, data_ajax_show_field.CheckedChanged, data_ajax_update_show_field.CheckedChanged,
        h_auto.CheckedChanged, img_auto_scale.CheckedChanged, is_button_img.CheckedChanged, is_checkbox.CheckedChanged,
        is_combox.CheckedChanged, is_data_banner.CheckedChanged, is_flash.CheckedChanged,
        is_flash_transparent.CheckedChanged, is_insert_data_add_code.CheckedChanged,
        is_insert_data_add_edit_code.CheckedChanged, is_insert_data_edit_code.CheckedChanged,
        is_insert_pic.CheckedChanged, is_menu.CheckedChanged, is_menu_font_bold.CheckedChanged,
        is_out_div.CheckedChanged, is_pages_content.CheckedChanged, is_pages_num.CheckedChanged,
        is_password.CheckedChanged, is_radio.CheckedChanged, is_substring.CheckedChanged,
        is_swf_switch.CheckedChanged, is_textarea.CheckedChanged, is_textbox.CheckedChanged,
        is_txt_to_html.CheckedChanged, no_html.CheckedChanged, pre_load_pic.CheckedChanged,
        w_100.CheckedChanged, w_auto.CheckedChanged, is_menu_space_bg_height.MouseUp,
        link_normal.ColorChange, link_visited.ColorChange, link_hover.ColorChange, link_active.ColorChange
        If Not power.property_ok Then Exit Sub
        save_property(CType(sender, Control).Name)
    End Sub

    ''' <summary>Digit keys typed into these number boxes save at once, as font_size_KeyUp does.</summary>
    Private Sub number_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _
        data_top_num.KeyUp, field_len.KeyUp, is_menu_border_width.KeyUp, is_menu_font_size.KeyUp, is_menu_width.KeyUp
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Or e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            save_property(CType(sender, Control).Name)
        End If
    End Sub

    ''' <summary>
    ''' Under Mono a number box raises no KeyUp of its own and keeps a typed number in its Text
    ''' until Return. Each number box of the panel makes the typed number its Value as it is typed,
    ''' so that its ValueChanged saves it, as the spin arrows do.
    ''' </summary>
    Private Sub uc_property_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        add_number_typed(Me)
    End Sub

    Private Sub add_number_typed(ByVal c As Control)
        For Each x As Control In c.Controls
            If TypeOf x Is NumericUpDown Then AddHandler x.TextChanged, AddressOf number_TextChanged
            add_number_typed(x)
        Next
    End Sub

    Private Sub number_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim n As NumericUpDown = CType(sender, NumericUpDown)
        Dim v As Decimal
        If Not Decimal.TryParse(n.Text, v) Then Exit Sub
        ' A number above the Maximum ends as the Maximum, shown and saved.
        If v > n.Maximum Then v = n.Maximum : n.Text = v.ToString()
        If v >= n.Minimum AndAlso v <> n.Value Then n.Value = v
    End Sub

    ''' <summary>The data-field boxes get their lists when they are opened.</summary>
    Private Sub field_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _
        alt_field.MouseDown, data_order_field.MouseDown, img_field.MouseDown, isVedioField.MouseDown,
        link_field.MouseDown, template_item_field_id.MouseDown, template_item_field_title.MouseDown, title_field.MouseDown
        init_combox_table_field(sender)
    End Sub

    Private Sub bg_mode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        is_bg_out.CheckedChanged, is_bg_repert_x.CheckedChanged, is_bg_repert_y.CheckedChanged, is_img.CheckedChanged
        If Not power.property_ok Then Exit Sub
        deal_bg_img(CType(sender, Control).Name)
    End Sub

    Private Sub tx_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tx.TextChanged
        If power.property_ok Then save_property("x")
    End Sub
    Private Sub ty_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ty.TextChanged
        If power.property_ok Then save_property("y")
    End Sub
    Private Sub tw_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tw.TextChanged
        If power.property_ok Then save_property("w")
    End Sub
    Private Sub th_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles th.TextChanged
        If power.property_ok Then save_property("h")
    End Sub
    Private Sub tname_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tname.TextChanged
        If power.property_ok Then save_property("name")
    End Sub
    Private Sub tlock_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tlock.CheckedChanged
        If power.property_ok Then save_property("lock")
    End Sub
    Private Sub _padding_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _padding.ValueChanged
        If power.property_ok Then save_property("padding")
    End Sub
    Private Sub display_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles display_show.CheckedChanged, display_hide.CheckedChanged
        If power.property_ok Then save_property("display")
    End Sub
    Private Sub is_menu_html_content_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles is_menu_html_content.CheckedChanged, is_menu_html_content1.CheckedChanged
        If power.property_ok Then save_property("is_menu_html_content")
    End Sub
    Private Sub border_color_ColorChange(ByVal sender As Object, ByVal e As EventArgs) Handles border_color.ColorChange
        If power.property_ok Then save_property("border_color")
    End Sub
    Private Sub is_menu_bg_color_ColorChange(ByVal sender As Object, ByVal e As EventArgs) Handles is_menu_bg_color.ColorChange
        If power.property_ok Then save_property("is_menu_bg_color")
    End Sub
    Private Sub is_menu_border_color_ColorChange(ByVal sender As Object, ByVal e As EventArgs) Handles is_menu_border_color.ColorChange
        If power.property_ok Then save_property("is_menu_border_color")
    End Sub
    Private Sub is_menu_color_ColorChange(ByVal sender As Object, ByVal e As EventArgs) Handles is_menu_color.ColorChange
        If power.property_ok Then save_property("is_menu_color")
    End Sub
    Private Sub is_menu_bg_imgSelected(ByVal sender As Object, ByVal e As EventArgs) Handles is_menu_bg.imgSelected
        If power.property_ok Then save_property("is_menu_bg")
    End Sub
    Private Sub is_menu_space_bg_imgSelected(ByVal sender As Object, ByVal e As EventArgs) Handles is_menu_space_bg.imgSelected
        If power.property_ok Then save_property("is_menu_space_bg")
    End Sub
    Private Sub Uc_javascrpt_action1_SelectChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Uc_javascrpt_action1.SelectChanged
        If power.property_ok Then save_property("action_click")
    End Sub
    Private Sub Uc_javascrpt_action2_SelectChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Uc_javascrpt_action2.SelectChanged
        If power.property_ok Then save_property("action_mouse_over")
    End Sub
    Private Sub Uc_javascrpt_action3_SelectChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Uc_javascrpt_action3.SelectChanged
        If power.property_ok Then save_property("action_mouse_out")
    End Sub
    Private Sub form_js_submit_SelectChanged(ByVal sender As Object, ByVal e As EventArgs) Handles form_js_submit.SelectChanged
        If power.property_ok Then save_property("form_js_submit")
    End Sub

    ''' <summary>The page shown is remembered; dlg_tab opens the panel on it again.</summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl2.SelectedIndexChanged
        power._property_select_tab_index = TabControl2.SelectedIndex
    End Sub

#End Region

#Region "Buttons"

    ''' <summary>Table and condition from the shared data-condition dialog (as uc_menu's Button10/15).</summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click, Button15.Click
        If data_all.ds_data.Tables.Count = 0 Then
            MessageBox.Show("Please firstly open database file or connect to database!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        power._dlg_data_tj.data_table.Text = data_table.Text
        If power._dlg_data_tj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            data_table.Text = power._dlg_data_tj.data_table.Text
            data_tj.Text = power._dlg_data_tj.TextBox1.Text
        End If
    End Sub
    Private Sub Button46_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button46.Click
        power._dlg_data_tj.data_table.Text = is_insert_data_add_edit_code_table.Text
        If power._dlg_data_tj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            is_insert_data_add_edit_code_table.Text = power._dlg_data_tj.data_table.Text
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        data_table.Text = ""
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        data_tj.Text = ""
    End Sub
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        word.Text = ""
    End Sub
    Private Sub Button23_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button23.Click
        html_pre.Text = ""
    End Sub
    Private Sub Button25_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button25.Click
        html_last.Text = ""
    End Sub
    Private Sub Button30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button30.Click
        ctl_items.Text = ""
    End Sub
    Private Sub Button27_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button27.Click
        ajax_show_field.Text = ""
    End Sub
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        ajax_update_show_field.Text = ""
    End Sub
    Private Sub Button45_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button45.Click
        server_click.Text = ""
    End Sub
    Private Sub Button47_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button47.Click
        is_insert_data_add_edit_code_table.Text = ""
    End Sub

    ''' <summary>HTML buttons: the WYSIWYG editor; each paragraph end becomes p_end.</summary>
    Private Sub edit_html(ByVal c As Control, ByVal p_end As String)
        Dim d As New dlg_text_edit : d.htmlText = c.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            c.Text = d.htmlText.Replace("<p>", "").Replace("<P>", "").Replace("</p>", p_end).Replace("</P>", p_end)
        End If
    End Sub
    Private Sub Button34_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button34.Click
        edit_html(word, "<br>")
    End Sub
    Private Sub Button24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button24.Click
        edit_html(html_pre, "<br>")
    End Sub
    Private Sub Button26_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button26.Click
        edit_html(html_last, "<br>")
    End Sub
    Private Sub bt_menu_content_html_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_menu_content_html.Click
        edit_html(is_menu_content, "")
    End Sub

    ''' <summary>Source editor for a text that the panel shows read-only or plain.</summary>
    Private Sub edit_source(ByVal c As Control)
        Dim d As New dlg_text_eidt1 : d.htmlText = c.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then c.Text = d.htmlText
    End Sub
    Private Sub Button28_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button28.Click
        edit_source(ctl_items)
    End Sub
    Private Sub Button48_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button48.Click
        edit_source(server_click)
    End Sub

    Private Sub bt_menu_content_item_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_menu_content_item.Click
        Dim dd As New dlg_menu : dd.filenames = is_menu_content.Text
        If dd.ShowDialog() = Windows.Forms.DialogResult.OK Then is_menu_content.Text = dd.filenames
    End Sub

    ''' <summary>Menu content from the database, written as uc_ctrl_menu writes it.</summary>
    Private Sub bt_menu_content_data_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_menu_content_data.Click
        Dim d As dlg_set_subject = power._dlg_set_subject
        If d.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim tj As String = d.data_tj.Text
        If d.data_order_field.Text <> "" Then
            If d.data_order_by.SelectedIndex = 0 Then tj &= " order by  " & d.data_order_field.Text & " asc"
            If d.data_order_by.SelectedIndex = 1 Then tj &= " order by  " & d.data_order_field.Text & " desc"
        End If
        Dim call_str As String = "getSubject(""" & d.data_table.Text & """,""" & d.template_item_field_title.Text & """,""" & tj & """)%>"
        Select Case power.dt_system_set.Rows(0).Item("file_ext")
            Case ".asp", ".asp(Include)" : is_menu_content.Text = "<%=" & call_str
            Case ".aspx", ".ascx" : is_menu_content.Text = "<%=cls_db." & call_str
        End Select
    End Sub

    ''' <summary>The ids of the layers picked in dlg_select_layer ("3,7,"), or Nothing.</summary>
    Private Function pick_layers() As String
        Dim dlg As New dlg_select_layer()
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then Return dlg._select_ids
        Return Nothing
    End Function
    Private Sub Button33_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button33.Click
        Dim ids As String = pick_layers()
        If ids IsNot Nothing Then ajax_show_field.Text = ids.TrimEnd(","c)
    End Sub
    Private Sub Button36_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button36.Click
        Dim ids As String = pick_layers()
        If ids IsNot Nothing Then ajax_update_show_field.Text = ids.TrimEnd(","c)
    End Sub
    ''' <summary>Scrolling content taken from the text of the picked layers (as Button20 does for the caption).</summary>
    Private Sub Button16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button16.Click
        Dim ids As String = pick_layers()
        If ids IsNot Nothing Then is_scroll_content.Text = getSubject(dt, "word", "id in (" & ids & "0)")
    End Sub

    ''' <summary>More border settings: the four sides (uc_div_edit loads them into this dialog).</summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        dlg_border.ShowDialog()
    End Sub

    ''' <summary>The ads name the admin pages use for this slice: div name and slice name.</summary>
    Private Sub Button22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button22.Click
        Dim a As DataRow = select_row()
        If a IsNot Nothing Then is_data_banner_name.Text = cut.get_div_name(a) & "_" & a("name")
    End Sub

    ''' <summary>
    ''' Call quantity: how many times the first sub-slice fits into the selected slice, across for
    ''' a horizontal row (direct "1"), down otherwise.
    ''' </summary>
    Private Sub bt_算出调用条数_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_算出调用条数.Click
        Dim a As DataRow = select_row()
        If a Is Nothing Then Exit Sub
        Dim c() As DataRow = power.dt.Select("upid=" & a("id"), "y, x")
        If c.Length = 0 Then Exit Sub
        If c(0)("direct").ToString = "1" Then
            data_top_num.Value = Int(a("w") / c(0)("w"))
        Else
            data_top_num.Value = Int(a("h") / c(0)("h"))
        End If
    End Sub

#End Region

End Class
