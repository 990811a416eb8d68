' Keeps a page-design document as a DataSet (`ds`) and moves it between disk, module-level state
' and the editor UI. `set_data_structure_default` declares the default fields of the settings
' table `dt_system_set` and the slice table `dt`. `save_dt1`, `save_dt2` and `save_design` write
' the DataSet as XML with its schema and then pass the file to `XMLEncrypt`. `open_design1` runs
' `init_con` on a file, copies the settings row into module variables and controls through
' `get_system_set`, then rebuilds the slice tree. `new_design` clears back to a blank document.
' `_is_Save` is shared by all of these: saving and resetting set it, and opening checks it before
' discarding slices.
Partial Module power

    'dataset
    '主要内容的表
    '辅助线的表
    '系统设置
    'DIV

    Public Sub set_data_structure_default()
        ' Each call below passes a table, a column name, a type text and a default value text;
        ' settings fields for `dt_system_set` come first, then slice fields for `dt`. Defaults are
        ' always text, including numbers and colours, and on/off options are stored as "0" or "1".
        Dim t As Boolean = False

        'dt_system_set (全局系统设置)
        set_new_data_field(dt_system_set, "title", "", "Untitled Document")
        set_new_data_field(dt_system_set, "keyword", "", "")
        set_new_data_field(dt_system_set, "description", "", "")
        set_new_data_field(dt_system_set, "js_file", "", "")
        set_new_data_field(dt_system_set, "pre_load_pics", "", "")
        set_new_data_field(dt_system_set, "font_size", "", "12")
        set_new_data_field(dt_system_set, "font_family", "", "Arial, Helvetica;")
        set_new_data_field(dt_system_set, "static_html_path", "", "")
        set_new_data_field(dt_system_set, "code_path", "", "")
        set_new_data_field(dt_system_set, "copy_to_path", "", "")
        set_new_data_field(dt_system_set, "img_auto_size_bg_color", "", "#ffffff")
        set_new_data_field(dt_system_set, "color_ul", "", "#ff0000")
        set_new_data_field(dt_system_set, "color_li", "", "#ff00ff")
        set_new_data_field(dt_system_set, "color_span", "", "#ff00ff")
        set_new_data_field(dt_system_set, "pic_edit_tool", "", "")
        ' `get_system_set` turns this text into a Boolean, so the default "0" leaves
        ' `all_path_is_absolute` empty and "1" makes it derive a relative path from `out_path`.
        set_new_data_field(dt_system_set, "path_is_absolute", "", "0")
        ' `out_path` is cleared by `new_design` and is the source string that `get_system_set`
        ' strips of `site_path` when `path_is_absolute` is on.
        set_new_data_field(dt_system_set, "out_path", "", "")
        set_new_data_field(dt_system_set, "site_url", "", "")
        set_new_data_field(dt_system_set, "css_sprite", "", "1")
        set_new_data_field(dt_system_set, "ul_li_no_name", "", "0")
        set_new_data_field(dt_system_set, "html_include", "", "1")
        set_new_data_field(dt_system_set, "ie6_png", "", "1")
        set_new_data_field(dt_system_set, "body_start", "", "")
        set_new_data_field(dt_system_set, "body_end", "", "")
        set_new_data_field(dt_system_set, "body_start_include", "", "")
        set_new_data_field(dt_system_set, "body_end_include", "", "")


        'dt (切片)
        set_new_data_field(dt, "border_style", "", "")
        ' Border settings are stored per side (bottom, top, left, right), each with its own
        ' colour, style and width; the widths default to "0".
        set_new_data_field(dt, "border_bottom_color", "", "")
        set_new_data_field(dt, "border_bottom_style", "", "")
        set_new_data_field(dt, "border_bottom_width", "", "0")
        set_new_data_field(dt, "border_top_color", "", "")
        set_new_data_field(dt, "border_top_style", "", "")
        set_new_data_field(dt, "border_top_width", "", "0")
        set_new_data_field(dt, "border_left_color", "", "")
        set_new_data_field(dt, "border_left_style", "", "")
        set_new_data_field(dt, "border_left_width", "", "0")
        set_new_data_field(dt, "border_right_color", "", "")
        set_new_data_field(dt, "border_right_style", "", "")
        set_new_data_field(dt, "border_right_width", "", "0")
        set_new_data_field(dt, "pre_load_pic", "", "0")
        set_new_data_field(dt, "overflow", "", "")
        set_new_data_field(dt, "height_auto", "", "")
        set_new_data_field(dt, "title", "", "")

        set_new_data_field(dt, "w_100", "", "0")
        set_new_data_field(dt, "w_auto", "", "0")
        set_new_data_field(dt, "h_auto", "", "0")
        set_new_data_field(dt, "display", "", "1")
        ' The type "Memo" is passed only for the event, script and HTML fields (here and at
        ' html_text, js_condition, server_click, html_pre and html_last); every other field passes
        ' an empty type.
        set_new_data_field(dt, "action_click", "Memo", "")
        set_new_data_field(dt, "action_mouse_over", "Memo", "")
        set_new_data_field(dt, "action_mouse_out", "Memo", "")
        set_new_data_field(dt, "is_pages_num", "", "0")
        set_new_data_field(dt, "is_textarea", "", "0")
        set_new_data_field(dt, "is_pages_content", "", "0")
        set_new_data_field(dt, "is_radio", "", "0")
        set_new_data_field(dt, "is_checkbox", "", "0")
        set_new_data_field(dt, "is_label", "", "0")
        set_new_data_field(dt, "is_hidden", "", "0")
        set_new_data_field(dt, "is_scroll", "", "0")
        set_new_data_field(dt, "is_menu_font_size", "", "14")
        set_new_data_field(dt, "is_menu_font_bold", "", "1")
        set_new_data_field(dt, "is_menu_bg_color", "", "#ff0000")
        set_new_data_field(dt, "is_menu_bg_color", "", "#ff0000")
        set_new_data_field(dt, "is_menu_html_content", "", "0")
        set_new_data_field(dt, "is_menu_height", "", "")
        set_new_data_field(dt, "is_menu_Direction", "", "Horizontal Direction")
        set_new_data_field(dt, "is_menu_bg", "", "")
        set_new_data_field(dt, "is_menu_text_align", "", "")
        set_new_data_field(dt, "position", "", "")
        set_new_data_field(dt, "is_substring", "", "1")
        set_new_data_field(dt, "html_text", "Memo", "")

        ' These two repeat flags are the only fields declared with type "Boolean" and default text
        ' "False"; all other flags use "0"/"1" text.
        set_new_data_field(dt, "is_bg_repert_x", "Boolean", "False")
        set_new_data_field(dt, "is_bg_repert_y", "Boolean", "False")
        set_new_data_field(dt, "control_caption", "", "")
        set_new_data_field(dt, "bg_width", "", "1")
        set_new_data_field(dt, "bg_repeat", "", "")
        set_new_data_field(dt, "bg_postion", "", "")
        set_new_data_field(dt, "js_condition", "Memo", "")
        set_new_data_field(dt, "FILTER_alpha", "", "100")
        set_new_data_field(dt, "title_field", "", "")
        set_new_data_field(dt, "alt_field", "", "")

        set_new_data_field(dt, "ajax_show_field", "", "")
        set_new_data_field(dt, "ajax_update_show_field", "", "")

        set_new_data_field(dt, "data_ajax_show_field", "", "0")
        set_new_data_field(dt, "data_ajax_update_show_field", "", "0")


        set_new_data_field(dt, "is_flash", "", "0")
        set_new_data_field(dt, "is_flash_transparent", "", "0")
        set_new_data_field(dt, "is_flash_file", "", "")
        set_new_data_field(dt, "is_insert_pic", "", "0")
        set_new_data_field(dt, "is_insert_pic_url", "", "")
        set_new_data_field(dt, "is_insert_data_add_code", "", "0")
        set_new_data_field(dt, "is_insert_data_edit_code", "", "0")
        set_new_data_field(dt, "is_insert_data_add_edit_code", "", "0")
        set_new_data_field(dt, "is_insert_data_add_edit_code_table", "", "")

        set_new_data_field(dt, "float", "", "")
        set_new_data_field(dt, "type", "", "0")
        set_new_data_field(dt, "server_click", "Memo", "")

        set_new_data_field(dt, "is_password", "", "0")
        set_new_data_field(dt, "link_normal", "", "")
        set_new_data_field(dt, "link_visited", "", "")
        set_new_data_field(dt, "link_hover", "", "")
        set_new_data_field(dt, "link_active", "", "")
        set_new_data_field(dt, "text_decoration", "", "")

        set_new_data_field(dt, "link_normal_other_css", "", "")
        set_new_data_field(dt, "link_visited_other_css", "", "")
        set_new_data_field(dt, "link_hover_other_css", "", "")
        set_new_data_field(dt, "link_active_other_css", "", "")

        set_new_data_field(dt, "padding", "", "0")
        set_new_data_field(dt, "padding_left", "", "0")
        set_new_data_field(dt, "padding_right", "", "0")
        set_new_data_field(dt, "padding_top", "", "0")
        set_new_data_field(dt, "padding_bottom", "", "0")
        set_new_data_field(dt, "is_li_list", "", "0")

        set_new_data_field(dt, "is_data_banner", "", "0")
        set_new_data_field(dt, "is_html_tab", "", "0")
        ' Some defaults, like this one and is_menu_Direction, are display captions rather than
        ' codes, so code that compares against them must use the exact same text.
        set_new_data_field(dt, "is_html_tab_captions_position", "", "Title Bar on the Top")
        set_new_data_field(dt, "is_html_tab_bg", "", "")
        set_new_data_field(dt, "is_html_tab_captions", "", "")
        set_new_data_field(dt, "is_html_tab_captions_link", "", "")
        set_new_data_field(dt, "is_html_tab_captions_link_target", "", "")
        set_new_data_field(dt, "is_html_tab_captions_width", "", "")
        set_new_data_field(dt, "is_html_tab_captions_select_bgs", "", "")
        set_new_data_field(dt, "is_html_tab_captions_not_select_bgs", "", "")
        set_new_data_field(dt, "is_html_tab_captions_total_width", "", "0")
        set_new_data_field(dt, "is_html_tab_captions_selected_condition", "", "")

        set_new_data_field(dt, "is_html_tab_captions_menu", "", "")

        set_new_data_field(dt, "is_html_tab_caption_bg", "", "")
        set_new_data_field(dt, "is_html_tab_caption_bg_color", "", "")
        set_new_data_field(dt, "is_html_tab_caption_pre_width", "", "1")
        set_new_data_field(dt, "is_html_tab_caption_pre_height", "", "1")
        set_new_data_field(dt, "is_html_tab_caption_pre_content", "", "")
        set_new_data_field(dt, "is_html_tab_caption_width", "", "90")
        set_new_data_field(dt, "is_html_tab_caption_height", "", "30")
        set_new_data_field(dt, "is_html_tab_caption_padding_up", "", "0")
        set_new_data_field(dt, "is_html_tab_caption_not_selected_bg_img", "", "")
        set_new_data_field(dt, "is_html_tab_caption_not_selected_font_color", "", "")
        set_new_data_field(dt, "is_html_tab_caption_not_selected_font_size", "", "12")
        set_new_data_field(dt, "is_html_tab_caption_not_selected_font_bold", "", "0")
        set_new_data_field(dt, "is_html_tab_caption_not_selected_bg_color", "", "")
        set_new_data_field(dt, "is_html_tab_caption_selected_bg_img", "", "")
        set_new_data_field(dt, "is_html_tab_caption_selected_font_color", "", "")
        set_new_data_field(dt, "is_html_tab_caption_selected_font_size", "", "12")
        set_new_data_field(dt, "is_html_tab_caption_selected_font_bold", "", "0")
        set_new_data_field(dt, "is_html_tab_caption_selected_bg_color", "", "")

        set_new_data_field(dt, "is_html_tab_caption_space_bg", "", "")
        set_new_data_field(dt, "is_html_tab_caption_space_bg_color", "", "")
        set_new_data_field(dt, "is_html_tab_caption_space_width", "", "1")
        set_new_data_field(dt, "is_html_tab_caption_space_height", "", "1")
        set_new_data_field(dt, "is_html_tab_caption_space_content", "", "")
        set_new_data_field(dt, "is_html_tab_caption_space_align", "", "")

        set_new_data_field(dt, "is_html_tab_content_space_margin_top", "", "0")

        set_new_data_field(dt, "is_html_tab_caption_last_bg", "", "")
        set_new_data_field(dt, "is_html_tab_caption_last_bg_color", "", "")
        set_new_data_field(dt, "is_html_tab_caption_last_content", "", "")
        set_new_data_field(dt, "is_html_tab_caption_last_align", "", "")


        set_new_data_field(dt, "is_html_tab_content_have", "", "0")
        set_new_data_field(dt, "is_html_tab_content_bg", "", "")
        set_new_data_field(dt, "is_html_tab_content_bg_color", "", "")
        set_new_data_field(dt, "is_html_tab_content_margin_top", "", "0")
        set_new_data_field(dt, "is_html_tab_content_margin_left", "", "0")
        ' Rows with `is_html_tab_item` set to "1" are left out of the slice tree that
        ' `open_design1` builds, so the default "0" makes a new slice appear in the tree.
        set_new_data_field(dt, "is_html_tab_item", "", "0")
        set_new_data_field(dt, "is_html_tab_item_father", "", "")
        set_new_data_field(dt, "is_html_tab_item_caption", "", "")

        set_new_data_field(dt, "is_txt_to_html", "", "0")
        ' The default upload folder carries a slash at both ends, so a file name can be appended
        ' directly.
        set_new_data_field(dt, "upload_path", "", "/uppic/")
        set_new_data_field(dt, "is_menu_width", "", "100")
        set_new_data_field(dt, "is_menu_color", "", "#000000")

        set_new_data_field(dt, "is_menu_space_bg", "", "")
        set_new_data_field(dt, "is_menu_space_bg_height", "", "2")

        set_new_data_field(dt, "is_menu_border_width", "", "1")
        set_new_data_field(dt, "is_menu_border_color", "", "#000000")

        set_new_data_field(dt, "is_swf_show_title", "", "1")
        set_new_data_field(dt, "is_swf_switch_bg_color", "", "#ff0000")
        set_new_data_field(dt, "is_swf_switch_color", "", "#ffffff")
        set_new_data_field(dt, "is_swf_switch_button_color", "", "#ffffff")
        ' The Flash switcher settings default to a five-unit switch interval and content read
        ' "From File".
        set_new_data_field(dt, "is_swf_switch_type", "", "Bcastr3")
        set_new_data_field(dt, "is_swf_switch_content_type", "", "From File")
        set_new_data_field(dt, "is_swf_switch_time", "", "5")
        set_new_data_field(dt, "is_data_banner_name", "", "")
        set_new_data_field(dt, "html_pre", "Memo", "")
        set_new_data_field(dt, "html_last", "Memo", "")
        set_new_data_field(dt, "ctl_name", "", "")
        set_new_data_field(dt, "ctl_items", "", "")
        set_new_data_field(dt, "scroll_style", "", "")
        set_new_data_field(dt, "line_height", "", "")
        set_new_data_field(dt, "font_family", "", "")
        set_new_data_field(dt, "ctl_html_type", "", "")
        set_new_data_field(dt, "ctl_net_html_type", "", "")
        ' `css_name_style` defaults to "ID" for every slice.
        set_new_data_field(dt, "css_name_style", "", "ID")
        set_new_data_field(dt, "no_html", "", "0")
        set_new_data_field(dt, "img_auto_scale", "", "1")

        set_new_data_field(dt, "form_action", "", "")
        set_new_data_field(dt, "form_js_submit", "", "")
        set_new_data_field(dt, "form_target", "", "")
        set_new_data_field(dt, "form_method", "", "")
        set_new_data_field(dt, "form_enctype", "", "")
        set_new_data_field(dt, "form_server_submit", "", "")
        set_new_data_field(dt, "form_AJAX", "", "0")
        set_new_data_field(dt, "ctl_bind_field", "", "")
        set_new_data_field(dt, "ctl_value", "", "")

        set_new_data_field(dt, "guanlian_field", "", "")
        set_new_data_field(dt, "is_control_move", "", "")
        set_new_data_field(dt, "is_control_left_id", "", "")
        set_new_data_field(dt, "is_control_right_id", "", "")
        set_new_data_field(dt, "is_now_link_style", "", "")
        set_new_data_field(dt, "vedio_field_path", "", "")
        set_new_data_field(dt, "Special_effects", "", "")
        set_new_data_field(dt, "Special_effects_content", "", "")
        set_new_data_field(dt, "ajax_auto_refresh", "", "0")
        set_new_data_field(dt, "ajax_auto_refresh_time", "", "")
        set_new_data_field(dt, "css_other", "", "")
        set_new_data_field(dt, "link_from_function", "", "")
        set_new_data_field(dt, "is_button", "", "0")
        set_new_data_field(dt, "is_textbox_jsdate", "", "0")
        set_new_data_field(dt, "css", "", "")
        set_new_data_field(dt, "is_menu_x", "", "")
        set_new_data_field(dt, "is_menu_y", "", "")
        set_new_data_field(dt, "is_menu_FILTER_alpha", "", "100")
        set_new_data_field(dt, "FILTER_alpha_sub_div_no", "", "1")
        set_new_data_field(dt, "is_control_move_loop", "", "1")
        set_new_data_field(dt, "is_control_move_auto", "", "0")
        set_new_data_field(dt, "is_control_move_auto_time", "", "1")
        set_new_data_field(dt, "bg_img", "", "")
        set_new_data_field(dt, "is_textbox_net", "", "0")
        set_new_data_field(dt, "is_password_net", "", "0")
        set_new_data_field(dt, "is_textarea_net", "", "0")
        set_new_data_field(dt, "is_combox_net", "", "0")
        set_new_data_field(dt, "is_radio_net", "", "0")
        set_new_data_field(dt, "is_checkbox_net", "", "0")
        set_new_data_field(dt, "is_button_img_net", "", "0")
        set_new_data_field(dt, "is_button_net", "", "0")
        set_new_data_field(dt, "design_div_pre", "", "")
        set_new_data_field(dt, "design_div_end", "", "")
        set_new_data_field(dt, "design_css", "", "")
        set_new_data_field(dt, "is_menu_item_w", "", "100")
        set_new_data_field(dt, "is_menu_item_h", "", "20")
        set_new_data_field(dt, "is_menu_content_margin_left", "", "5")
        set_new_data_field(dt, "is_menu_content_margin_right", "", "5")
        set_new_data_field(dt, "is_menu_content_margin_top", "", "5")
        set_new_data_field(dt, "css_name", "", "")
    End Sub

    ''' <summary>
    ''' Saves the DataSet to the current `design_file_name` and marks the document as saved.
    ''' </summary>
    Public Sub save_dt1()
        ' Writing the schema inline keeps column types such as the Boolean fields, so a reload
        ' gets back the same structure and not just strings.
        ds.WriteXml(design_file_name, XmlWriteMode.WriteSchema)
        ' Encryption works on the file just written, so it must come after `WriteXml`;
        ' "NewDataSet" is passed as the element name to process.
        XMLEncrypt.EncryptFile(design_file_name, "NewDataSet")
        ' `open_design1` reads this flag to decide whether to ask before replacing the current
        ' slices.
        _is_Save = True
    End Sub
    ''' <summary>
    ''' Writes the same encrypted XML to any path, without changing `design_file_name` or
    ''' `_is_Save`. Exceptions from delete, write or encrypt are caught and dropped, so the caller
    ''' gets no sign of failure.
    ''' </summary>
    Public Sub save_dt2(ByVal fn As String)
        Try
            ' An existing file at the target is removed first, so the new XML never lands on top
            ' of old content.
            If IO.File.Exists(fn) Then
                IO.File.Delete(fn)
            End If
            ds.WriteXml(fn, XmlWriteMode.WriteSchema)
            XMLEncrypt.EncryptFile(fn, "NewDataSet")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the RGB complement of a colour; the parameter is untyped, so `R`, `G`, `B` and
    ''' `FromArgb` are resolved at run time.
    ''' </summary>
    Public Function convert_color(ByVal color) As System.Drawing.Color
        ' Each channel becomes 255 minus itself and alpha is fully opaque; for example, (255, 0,
        ' 0) red becomes (0, 255, 255) cyan, and (128, 128, 128) becomes (127, 127, 127).
        Return color.FromArgb(255 - color.R, 255 - color.G, 255 - color.B)
    End Function

    ''' <summary>
    ''' Copies the first settings row into module-level variables, dialog start folders and the
    ''' editor controls. `open_design1` calls it right after `init_con`, so it sees the newly loaded
    ''' tables. Every column named here must exist in `dt_system_set`, or the by-name lookup throws.
    ''' </summary>
    Public Sub get_system_set(ByVal file_name As ToolStripTextBox, ByVal file_ext As ToolStripComboBox, _
                              ByVal Ctl_cut1 As ctl_cut, _
                              ByVal SaveFileDialog1 As SaveFileDialog, _
                              ByVal SaveFileDialog2 As SaveFileDialog, _
                              ByVal FolderBrowserDialog1 As FolderBrowserDialog, _
                              ByVal rtb_div As ScintillaNet.Scintilla, _
                              ByVal rtb_css As ScintillaNet.Scintilla)
        ' With no settings row nothing is read, and the module variables keep their previous
        ' values.
        If dt_system_set.Rows.Count > 0 Then
            file_name.Text = dt_system_set.Rows(0).Item("div_name")

            ' The source picture is imported into the cut control only when its file still exists,
            ' so a moved image leaves the canvas empty without raising an error.
            If IO.File.Exists(dt_system_set.Rows(0).Item("source_pic").ToString) Then
                Ctl_cut1.import_pic(dt_system_set.Rows(0).Item("source_pic").ToString, Ctl_cut1)
            End If

            file_ext.Text = dt_system_set.Rows(0).Item("file_ext").ToString
            out_file_encode = dt_system_set.Rows(0).Item("out_file_encode").ToString

            ' Writing the column back as its own `ToString` turns a `DBNull` into an empty string
            ' in the table.
            dt_system_set.Rows(0).Item("file_ext") = dt_system_set.Rows(0).Item("file_ext").ToString
            out_format = dt_system_set.Rows(0).Item("out_format").ToString
            out_css_in = dt_system_set.Rows(0).Item("out_css_in").ToString

            txt_bgcolor = dt_system_set.Rows(0).Item("txt_bgcolor").ToString
            txt_fontcolor = dt_system_set.Rows(0).Item("txt_fontcolor").ToString
            site_path = dt_system_set.Rows(0).Item("site_path").ToString

            background_image = dt_system_set.Rows(0).Item("background_image").ToString
            background_repeat = dt_system_set.Rows(0).Item("background_repeat").ToString
            background_position = dt_system_set.Rows(0).Item("background_position").ToString
            css_name_model = dt_system_set.Rows(0).Item("css_name_model").ToString

            css_file = dt_system_set.Rows(0).Item("css_file").ToString
            css_link_create = dt_system_set.Rows(0).Item("css_link_create").ToString
            css_link_normal = dt_system_set.Rows(0).Item("css_link_normal").ToString
            css_link_visited = dt_system_set.Rows(0).Item("css_link_visited").ToString
            css_link_hover = dt_system_set.Rows(0).Item("css_link_hover").ToString
            css_link_active = dt_system_set.Rows(0).Item("css_link_active").ToString

            css_text_decoration = dt_system_set.Rows(0).Item("css_text_decoration").ToString
            css_links = dt_system_set.Rows(0).Item("css_links").ToString


            _color_cut = dt_system_set.Rows(0).Item("color_cut").ToString
            _color_help_line = dt_system_set.Rows(0).Item("color_help_line").ToString

            _color_area_select = dt_system_set.Rows(0).Item("color_area_select").ToString
            _color_cut_selected = dt_system_set.Rows(0).Item("color_cut_selected").ToString
            _color_cut_normal = dt_system_set.Rows(0).Item("color_cut_normal").ToString

            _color_ul = dt_system_set.Rows(0).Item("color_ul").ToString
            _color_li = dt_system_set.Rows(0).Item("color_li").ToString
            show_news = dt_system_set.Rows(0).Item("show_news").ToString
            open_new = dt_system_set.Rows(0).Item("open_new").ToString
            css_body_create = dt_system_set.Rows(0).Item("css_body_create").ToString
            css_body = dt_system_set.Rows(0).Item("css_body").ToString

            ' The module-level `fb` and the three dialogs passed in all start in `site_path`, so
            ' browsing begins in the site folder.
            fb.SelectedPath = site_path
            SaveFileDialog1.InitialDirectory = site_path
            SaveFileDialog2.InitialDirectory = site_path
            FolderBrowserDialog1.SelectedPath = site_path
            ' The stored "0"/"1" text is converted to Boolean by VB, so "1" takes this branch and
            ' "0" clears `all_path_is_absolute`.
            If dt_system_set.Rows(0).Item("path_is_absolute").ToString Then

                Dim sp As String
                ' Removes every occurrence of site_path from out_path, then turns backslashes into
                ' slashes and adds a trailing slash. For example, out_path "D:\site\out\img" with
                ' site_path "D:\site" gives "/out/img/". An empty site_path removes nothing.
                sp = dt_system_set.Rows(0).Item("out_path").ToString
                If dt_system_set.Rows(0).Item("site_path").ToString <> "" Then sp = sp.Replace(dt_system_set.Rows(0).Item("site_path").ToString, "")
                all_path_is_absolute = sp.Replace("\", "/") & "/"

            Else
                all_path_is_absolute = ""
            End If

        End If
        ' The DIV and CSS text lives in the first row of `dt_div_css` and is pushed into both
        ' editors; with no row, the editors keep their current text.
        If dt_div_css.Rows.Count > 0 Then
            div_content = dt_div_css.Rows(0).Item("div")
            css = dt_div_css.Rows(0).Item("css")
            rtb_div.Text = div_content
            rtb_css.Text = css
        End If

    End Sub

    ''' <summary>
    ''' Resets the editor to a blank design: clears slices and help lines, the canvas position and
    ''' image, the source picture and output path settings, the selection flags and the tree.
    ''' `dt_system_set` must already hold a row, since row 0 is written directly.
    ''' </summary>
    Public Sub new_design(ByVal Ctl_cut1 As ctl_cut, _
                           ByVal TreeView1 As TreeView)

        ' A new document gets a fixed file name in the application folder, so `save_design` sees a
        ' different chosen name and updates the window caption.
        design_file_name = Application.StartupPath & "\resouce.gl.xml"
        dt_help_line.Rows.Clear()
        dt.Rows.Clear()
        ' Scroll bars are zeroed before being hidden, so a later image starts at the top-left,
        ' with the drawing origin at 40, 40.
        Ctl_cut1.VScrollBar1.Value = 0
        Ctl_cut1.HScrollBar1.Value = 0
        Ctl_cut1.VScrollBar1.Visible = False
        Ctl_cut1.HScrollBar1.Visible = False
        Ctl_cut1._x = 40
        Ctl_cut1._y = 40
        pic_file = ""
        site_path = ""
        newImage = Nothing
        ' `source_pic` is emptied together with `pic_file`, so a later `get_system_set` finds no
        ' existing file and skips the image import.
        dt_system_set.Rows(0).Item("source_pic") = pic_file
        dt_system_set.Rows(0).Item("out_path") = ""
        Ctl_cut1.pic_image = Nothing

        ' The selection flags go back to a single comma, the same empty state that `open_design1`
        ' sets.
        flag_select_id = ","
        flag_select_index = ","
        TreeView1.Nodes.Clear()
        Ctl_cut1.PictureBox1.Refresh()
        ' The two init calls run after the tables are cleared, so they start from empty rows.
        init_dt_start_num()
        init_dt_rp()
        ' A blank design counts as saved, so opening a file next does not prompt.
        _is_Save = True

    End Sub

    ''' <summary>
    ''' Shows a save dialog suggesting `div_name` and returns the user's choice, so callers can tell
    ''' whether the save was cancelled.
    ''' </summary>
    Public Function save_design(ByVal frm As Form) As System.Windows.Forms.DialogResult
        Dim f As New System.Windows.Forms.SaveFileDialog
        f.InitialDirectory = "D:\Documents and Settings\Administrator\My Documents"
        ' Both filters end in .gl; FilterIndex 1 selects the first, "*.gl", by default.
        f.Filter = "Design Document (*.gl)|*.gl|Design Document (*.gl.xml)|*.gl.xml"
        f.FilterIndex = 1
        f.RestoreDirectory = True
        f.Title = "Save"
        f.FileName = div_name
        Dim d As System.Windows.Forms.DialogResult = f.ShowDialog
        If d = Windows.Forms.DialogResult.OK Then
            ' Saving under the current name only rewrites the file; a new name first becomes
            ' `design_file_name`, and the form caption follows it.
            If f.FileName = design_file_name Then
                save_dt1()
            Else
                design_file_name = f.FileName
                save_dt1()
                frm.Text = design_file_name
            End If
            ' The saved path is always passed to `rc.add`, whether or not the name changed.
            rc.add(f.FileName)
            MessageBox.Show("Save successfully!", "Informations", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The dialog is disposed before the result returns; `d` was captured earlier, so the
        ' return value is unaffected.
        f.Dispose()
        f = Nothing
        Return d
    End Function

    ''' <summary>
    ''' Saves the data-connection settings to an XML file, asking for a path only the first time.
    ''' `dsfile` keeps the chosen path, so later calls write silently to the same file.
    ''' </summary>
    Public Sub autoSave()
        Dim f As New System.Windows.Forms.SaveFileDialog

        ' Cancelling the first dialog leaves `dsfile` empty and exits, so the next call asks
        ' again.
        If dsfile = "" Then
            f.Filter = "xml|*.xml"
            If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                dsfile = f.FileName
            Else
                Exit Sub
            End If
        End If

        ' The connection values are written into row 0 of the "dataset" table, which must already
        ' exist in `ds_data`.
        ds_data.Tables("dataset").Rows(0)("dataType") = _data_type

        ds_data.Tables("dataset").Rows(0)("ip") = _data_ip
        ds_data.Tables("dataset").Rows(0)("port") = _data_port

        ds_data.Tables("dataset").Rows(0)("username") = _data_username
        ds_data.Tables("dataset").Rows(0)("password") = _data_password
        ds_data.Tables("dataset").Rows(0)("database") = _data_base
        ds_data.Tables("dataset").Rows(0)("codeType") = _data_codeType

        ' Unlike `save_dt1`, this XML is written with its schema but is not passed to
        ' `XMLEncrypt`.
        ds_data.WriteXml(dsfile, XmlWriteMode.WriteSchema)

        ' The confirmation tip is shown modeless, so the caller continues without waiting.
        Dim dlg As New dlg_tip_ok
        dlg.Show()
    End Sub

    ''' <summary>
    ''' Opens a design file by running `init_con` on it, applying its settings to the UI, building
    ''' the slice tree and keeping a .bak copy. Any exception stops the remaining steps and is shown
    ''' in a message box.
    ''' </summary>
    Public Sub open_design1(ByVal fn As String, ByVal frm As Form, ByVal tv As TreeView, ByVal Ctl_cut1 As ctl_cut, ByVal lbl_tip As Label, ByVal SaveFileDialog1 As SaveFileDialog, ByVal SaveFileDialog2 As SaveFileDialog, ByVal FolderBrowserDialog1 As FolderBrowserDialog, ByVal textbox1 As ScintillaNet.Scintilla, ByVal rtb_css As ScintillaNet.Scintilla, ByVal file_name As ToolStripTextBox, ByVal file_ext As ToolStripComboBox)
        Try
            ' Only a document with slices and unsaved changes triggers the prompt; answering No
            ' leaves the current design untouched.
            If dt.Rows.Count > 0 And _is_Save = False Then
                If MessageBox.Show("Do you want to abort the changes to the current document?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            design_file_name = fn
            ' The file enters `rc` before loading, so a file that then fails to load is still
            ' recorded.
            rc.add(design_file_name)

            init_con(design_file_name)
            ' `get_system_set` reads `dt_system_set` and `dt_div_css`, so it must run after
            ' `init_con` has been given the file.
            get_system_set(file_name, file_ext, Ctl_cut1, SaveFileDialog1, SaveFileDialog2, FolderBrowserDialog1, textbox1, rtb_css)

            frm.Text = "" & design_file_name
            flag_select_index = ","
            ' Both selection flags are reset to the empty "," state, since indexes from the
            ' previous document no longer apply.
            flag_select_id = ","

            Ctl_cut1.PictureBox1.Refresh()
            Ctl_cut1.PictureBox1.Focus()

            tv.Nodes.Clear()
            Dim tn As New TreeNode
            tn.Text = "Root Directory"
            tn.Tag = 0
            lbl_tip.Text = "Generating tree structure of slices"
            ' The tree is built from a filtered copy of `dt` that drops tab-item rows; `fillTree`
            ' starts at parent "0", matching the root node's tag 0.
            Dim dt1 As DataTable = GetDataTableFromDataTable(dt, "is_html_tab_item<>'1'", "")
            fillTree(dt1, tn, "0", lbl_tip)
            tv.Nodes.Add(tn)
            tv.ExpandAll()
            ' `File.Copy` without overwrite throws if the target exists, so an old .bak is deleted
            ' first; the copy is taken from the file just opened.
            If IO.File.Exists(design_file_name & ".bak") Then
                IO.File.Delete(design_file_name & ".bak")
            End If
            IO.File.Copy(design_file_name, design_file_name & ".bak")

            ' Clearing `is_load` on both output-settings dialogs marks them as not loaded for the
            ' newly opened document.
            _dlg_out_set.is_load = False
            _dlg_out_set1.is_load = False

            init_ofd_img()
        Catch ex As Exception
            ' Any failure is shown as an information box and the rest of the open is skipped, so
            ' parts of the UI may already reflect the new file.
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub


End Module
