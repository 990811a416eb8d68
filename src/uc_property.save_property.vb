Imports System.Windows.Forms
Imports System.Drawing
Imports ScintillaNet
Imports System.IO
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client
Imports Microsoft.Win32

Imports y_industry_tool.cls
Imports System.Web.HttpUtility

Partial Public Class uc_property
    Inherits System.Windows.Forms.UserControl

#Region "保存属性"

    ''' <summary>
    ''' Writes the setting named by field from the panel to the records of the selected elements.
    ''' Each control's change handler calls this with that control's field name. The explicit blocks
    ''' act only when field matches. Every other setting is handed to save_property_item together
    ''' with field.
    ''' </summary>
    Public Sub save_property(ByVal field As String)
        ' Nothing is written while power.flag_select holds any text or power.property_ok is False.
        If power.flag_select <> "" Then Exit Sub
        If power.property_ok = False Then Exit Sub
        ' This is set before the empty-selection check below. Any call that gets past the two
        ' guards above marks the page unsaved, even when no element is selected.
        all._is_Save = False
        '比较:就是获取选中的选项
        If power.flag_select_index = "," Then Exit Sub
        ' Blank or non-numeric text is not written here. The same rule holds for x, y, w and h.
        If field = "x" And tx.Text.Trim <> "" Then
            ' IsNumeric runs on the trimmed text, so a value such as "12.5" reaches
            ' save_property_item and "12px" does not. When the text fails the test, no x is
            ' written on this call and the selected records keep the x they had.
            If tx.Text.Trim <> "" Then
                If IsNumeric(tx.Text.Trim) Then
                    ' The text box control is passed here, not its trimmed string.
                    save_property_item(field, "x", tx)
                End If
            End If
        End If

        ' This follows the same three-step check as x: the field name matches, the text is not
        ' blank after Trim, and IsNumeric passes. Only then is the tb control handed on for key y.
        If field = "y" And ty.Text.Trim <> "" Then
            If ty.Text.Trim <> "" Then
                If IsNumeric(ty.Text.Trim) Then
                    save_property_item(field, "y", ty)
                End If
            End If
        End If
        ' Width uses the same check as x and y. A value such as "0" is numeric and is passed on,
        ' because nothing here sets a lower bound.
        If field = "w" And tw.Text.Trim <> "" Then
            If tw.Text.Trim <> "" Then
                If IsNumeric(tw.Text.Trim) Then
                    save_property_item(field, "w", tw)
                End If
            End If
        End If
        ' w_100 and w_auto have no text or numeric check. Each is passed with False as the fourth
        ' argument, as most check-type settings below are.
        If field = "w_100" Then
            save_property_item(field, "w_100", w_100, False)
        End If
        If field = "w_auto" Then
            save_property_item(field, "w_auto", w_auto, False)
        End If
        ' Height takes the same blank and IsNumeric tests as x, y and w before th is passed on.
        If field = "h" And th.Text.Trim <> "" Then
            If th.Text.Trim <> "" Then
                If IsNumeric(th.Text.Trim) Then
                    save_property_item(field, "h", th)
                End If
            End If
        End If
        ' update_up_h_auto runs only when the box is checked. Clearing the box saves the flag and
        ' calls nothing further here.
        If field = "h_auto" Then
            ' The flag is saved before the loop below, so the records already carry the new h_auto
            ' value when update_up_h_auto runs.
            save_property_item(field, "h_auto", h_auto, False)
            '执行一个向上长语句,h增高上面的项目auto_y上等于它们+高
            If h_auto.Checked = True Then
                ' i indexes the parts of the split string, not rows of power.dt. The row number is
                ' v_i.
                Dim i As Integer
                ' flag_select_index is a comma-separated list of row indexes into power.dt. For a
                ' value such as ",3,7," the split gives "", "3", "7", "", and only rows 3 and 7
                ' are used.
                Dim tmp() As String = power.flag_select_index.Split(CChar(","))
                ' The loop runs once per split part. Empty parts from leading, trailing or doubled
                ' commas are skipped by the test below.
                For i = 0 To tmp.Length - 1
                    If tmp(i) <> "" Then
                        Dim v_i As Integer
                        ' For the part "7", v_i is 7, and power.dt.Rows(7) is read directly. No
                        ' check here makes sure 7 is less than power.dt.Rows.Count.
                        v_i = CInt(tmp(i))
                        ' CInt throws if a part is not a number, and every index must still be a
                        ' row of power.dt. The upid value of each listed row is passed to
                        ' update_up_h_auto.
                        update_up_h_auto(CStr(power.dt.Rows(v_i).Item("upid")))
                    End If
                Next
            End If
        End If


        ' lock does not go through save_property_item. The Boolean is written straight into the
        ' lock column of each selected row.
        If field = "lock" Then
            Dim checked_v As Boolean = False
            ' checked_v mirrors tlock.Checked: a checked box stores True and a cleared box stores
            ' False on every selected row.
            If tlock.Checked = True Then
                checked_v = True
            End If
            Dim i As Integer
            ' Every row of power.dt is visited, so the time spent grows with the whole table, not
            ' with the number of selected rows.
            For i = 0 To power.dt.Rows.Count - 1
                ' Selection is read here from each row's select column, while the h_auto block
                ' reads flag_select_index. Both must name the same rows, or lock and h_auto will
                ' act on different elements. Every row's select must hold a Boolean for this
                ' comparison.
                If power.dt.Rows(i).Item("select") = True Then
                    power.dt.Rows(i).Item("lock") = checked_v
                End If
            Next
        End If


        ' These four hand over the Boolean from Checked, while the later check-type settings pass
        ' the control itself and False.
        save_property_item(field, "is_bg_out", is_bg_out.Checked)
        save_property_item(field, "is_bg_repert_x", is_bg_repert_x.Checked)
        save_property_item(field, "is_bg_repert_y", is_bg_repert_y.Checked)
        save_property_item(field, "is_img", is_img.Checked)
        ' Like all the plain save_property_item calls, this one is made on every pass, whatever
        ' field names. field is passed along with the key.
        save_property_item(field, "url", url)

        If field = "name" Then
            ' The name goes through filterHtml before it is stored on every selected row. The text
            ' box keeps what the user typed.
            Dim v_name As String = filterHtml(tname.Text.Trim)

            ' Unlike x, y, w and h, name has no blank or format check before it is written to the
            ' selected rows.
            Dim i As Integer
            For i = 0 To power.dt.Rows.Count - 1
                If power.dt.Rows(i).Item("select") = True Then
                    power.dt.Rows(i).Item("name") = v_name
                End If
            Next
        End If
        ' The same field value reaches each of these calls. A single keystroke in one text box
        ' therefore walks the whole list below.
        save_property_item(field, "url_target", url_target)
        save_property_item(field, "word", word)
        save_property_item(field, "font_size", font_size)
        save_property_item(field, "font_color", font_color)
        save_property_item(field, "data_table", data_table)
        save_property_item(field, "data_top_num", data_top_num)
        save_property_item(field, "data_link", data_link)
        save_property_item(field, "data_link_target", data_link_target)
        save_property_item(field, "template_item_field_id", template_item_field_id)
        save_property_item(field, "template_item_field_title", template_item_field_title)
        save_property_item(field, "data_tj", data_tj)
        ' cut_is_show passes the control and False, as w_100 and the other check-type settings do.
        save_property_item(field, "cut_is_show", cut_is_show, False)
        save_property_item(field, "is_out_div", is_out_div, False)
        save_property_item(field, "back_ground_color", back_ground_color)
        save_property_item(field, "text_align", text_align)
        save_property_item(field, "border_color", border_color)
        save_property_item(field, "border_width", border_width)
        save_property_item(field, "border_style", border_style)
        If field = "is_swf_switch" Then
            ' Both branches below set this to "1" or "0" before any row is written, so the empty
            ' start value is never stored.
            Dim v_is_swf_switch As String = ""
            ' Turning the switch on also clears is_img and is_bg_out, both in the panel and in
            ' every selected record. The records are written here directly as well. The stored
            ' value is the string "1", not a Boolean.
            If is_swf_switch.Checked = True Then
                v_is_swf_switch = "1"
                ' The panel boxes are cleared first, then the records, so the panel and the
                ' selected rows agree once the loop ends.
                is_img.Checked = False
                is_bg_out.Checked = False
                Dim i As Integer
                ' Only rows whose select column is True are changed. With nothing selected the
                ' loop writes nothing, but the unsaved mark set at the top stays.
                For i = 0 To power.dt.Rows.Count - 1
                    If power.dt.Rows(i).Item("select") = True Then
                        power.dt.Rows(i).Item("is_img") = False
                        power.dt.Rows(i).Item("is_bg_out") = False
                        power.dt.Rows(i).Item("is_swf_switch") = v_is_swf_switch
                    End If
                Next


            Else
                ' Turning the switch off stores "0" and leaves is_img and is_bg_out as they are.
                ' Nothing here sets them back.
                v_is_swf_switch = "0"
                ' This loop writes only is_swf_switch, so is_img and is_bg_out keep whatever the
                ' records already held.
                Dim i As Integer
                For i = 0 To power.dt.Rows.Count - 1
                    If power.dt.Rows(i).Item("select") = True Then
                        power.dt.Rows(i).Item("is_swf_switch") = v_is_swf_switch
                    End If
                Next
            End If
        End If
        ' field_len, is_menu and the control-type options below are all handed over whole, with no
        ' checks in this method.
        save_property_item(field, "field_len", field_len)
        save_property_item(field, "is_menu", is_menu, False)
        save_property_item(field, "is_menu_content", is_menu_content)
        save_property_item(field, "control_caption", control_caption)
        save_property_item(field, "is_textarea", is_textarea)
        save_property_item(field, "is_textbox", is_textbox)
        save_property_item(field, "is_combox", is_combox)
        save_property_item(field, "is_button_img", is_button_img)
        save_property_item(field, "is_textbox_tip", is_textbox_tip)
        save_property_item(field, "is_radio", is_radio)
        save_property_item(field, "is_checkbox", is_checkbox)
        save_property_item(field, "link_field", link_field)
        save_property_item(field, "img_field", img_field)
        save_property_item(field, "data_order_field", data_order_field)
        save_property_item(field, "data_order_by", data_order_by)
        save_property_item(field, "is_data_list", is_data_list)
        save_property_item(field, "is_data_list", is_data_list)
        save_property_item(field, "is_data_list_column_num", is_data_list_column_num)
        save_property_item(field, "is_data_repeater", is_data_repeater)
        ' is_bold and is_scroll pass False as the fourth argument, and each has its own
        ' CheckedChanged handler below that calls save_property.
        save_property_item(field, "is_bold", is_bold, False)
        save_property_item(field, "is_scroll", is_scroll, False)
        If field = "is_scroll_style" Then
            ' The empty start value is replaced right away by GetItemText, which returns the empty
            ' string when nothing is selected.
            Dim v_is_scroll_style As String = ""
            ' Stores the display text of the selected item, not its index.
            v_is_scroll_style = is_scroll_style.GetItemText(is_scroll_style.SelectedItem)

            ' Every selected row gets the same style text, whatever style each row had before.
            Dim i As Integer
            For i = 0 To power.dt.Rows.Count - 1
                If power.dt.Rows(i).Item("select") = True Then
                    power.dt.Rows(i).Item("is_scroll_style") = v_is_scroll_style
                End If
            Next
        End If
        ' is_textbox_color is saved when its ColorChange event fires, through the handler below
        ' that is named TextChanged.
        save_property_item(field, "is_textbox_color", is_textbox_color)
        save_property_item(field, "is_label", is_label)
        save_property_item(field, "preWord", preWord)
        save_property_item(field, "lastWord", lastWord)
        ' isVedio is the on/off flag, and isVedioType below holds the format code. Each is saved
        ' by its own field name.
        save_property_item(field, "isVedio", isVedio, False)
        If field = "isVedioType" Then
            Dim v_isVedioType As String = ""
            ' The buttons are tested in this order, so if more than one is checked the last one
            ' wins: flv 1, wmv 2, rm 3, swf 4. With none checked, the empty string is stored.
            If isVedioType_flv.Checked = True Then
                v_isVedioType = "1"
            End If
            If isVedioType_wmv.Checked = True Then
                v_isVedioType = "2"
            End If
            If isVedioType_rm.Checked = True Then
                v_isVedioType = "3"
            End If
            If isVedioType_swf.Checked = True Then
                v_isVedioType = "4"
            End If
            ' All selected rows receive the single code worked out above, so mixed selections are
            ' brought to one format.
            Dim i As Integer
            For i = 0 To power.dt.Rows.Count - 1
                If power.dt.Rows(i).Item("select") = True Then
                    power.dt.Rows(i).Item("isVedioType") = v_isVedioType
                End If
            Next
        End If
        ' isVedioFile is passed as a control. Button3_Click_2 below points the file dialog at its
        ' inner TextBox1.
        save_property_item(field, "isVedioFile", isVedioFile)
        save_property_item(field, "isVedioField", isVedioField)
        save_property_item(field, "pre_load_pic", pre_load_pic, False)
        save_property_item(field, "title", title)
        save_property_item(field, "is_scroll_content", is_scroll_content)
        ' Here the record key and the control name differ: the key is display and the control is
        ' display_show.
        save_property_item(field, "display", display_show)
        ' Three separate action controls supply the click, mouse-over and mouse-out scripts. Each
        ' one is read through its action_click member.
        save_property_item(field, "action_click", Uc_javascrpt_action1.action_click)
        save_property_item(field, "action_mouse_over", Uc_javascrpt_action2.action_click)
        save_property_item(field, "action_mouse_out", Uc_javascrpt_action3.action_click)

        ' The paging flags pass the control and False. include_file and the menu font settings
        ' that follow pass only the control, except is_menu_font_bold.
        save_property_item(field, "is_pages_num", is_pages_num, False)
        save_property_item(field, "is_pages_content", is_pages_content, False)
        save_property_item(field, "include_file", include_file)
        save_property_item(field, "is_menu_font_size", is_menu_font_size)
        save_property_item(field, "is_menu_font_bold", is_menu_font_bold, False)
        save_property_item(field, "is_menu_bg_color", is_menu_bg_color)
        save_property_item(field, "is_menu_Direction", is_menu_Direction)
        save_property_item(field, "is_menu_bg", is_menu_bg)
        save_property_item(field, "is_menu_text_align", is_menu_text_align)
        save_property_item(field, "is_substring", is_substring, False)
        ' The background keys bg_width, bg_repeat and bg_postion are used exactly as spelled. Each
        ' is paired with the control of the same name.
        save_property_item(field, "bg_width", bg_width)
        save_property_item(field, "bg_repeat", bg_repeat)
        save_property_item(field, "bg_postion", bg_postion)
        save_property_item(field, "FILTER_alpha", FILTER_alpha)
        save_property_item(field, "title_field", title_field)
        save_property_item(field, "alt_field", alt_field)
        save_property_item(field, "position", position)
        save_property_item(field, "ajax_show_field", ajax_show_field)
        save_property_item(field, "ajax_update_show_field", ajax_update_show_field)
        ' The two data_ajax flags pass False, while the two ajax fields just above them pass only
        ' the control.
        save_property_item(field, "data_ajax_show_field", data_ajax_show_field, False)
        save_property_item(field, "data_ajax_update_show_field", data_ajax_update_show_field, False)
        save_property_item(field, "is_flash", is_flash, False)
        save_property_item(field, "is_flash_transparent", is_flash_transparent, False)
        save_property_item(field, "is_flash_file", is_flash_file)

        ' is_insert_pic takes False as a flag, and its URL in is_insert_pic_url is passed as a
        ' plain control.
        save_property_item(field, "is_insert_pic", is_insert_pic, False)
        save_property_item(field, "is_insert_pic_url", is_insert_pic_url)
        save_property_item(field, "float", float)
        save_property_item(field, "server_click", server_click)

        ' The three insert-code flags pass False. The table they use comes from
        ' is_insert_data_add_edit_code_table, which is passed without the flag.
        save_property_item(field, "is_insert_data_add_code", is_insert_data_add_code, False)
        save_property_item(field, "is_insert_data_edit_code", is_insert_data_edit_code, False)
        save_property_item(field, "is_insert_data_add_edit_code", is_insert_data_add_edit_code, False)
        save_property_item(field, "is_insert_data_add_edit_code_table", is_insert_data_add_edit_code_table)
        save_property_item(field, "is_password", is_password)

        ' There is one key for each link state, and the matching *_other_css keys further down
        ' carry the extra CSS for the same four states.
        save_property_item(field, "link_normal", link_normal)
        save_property_item(field, "link_visited", link_visited)
        save_property_item(field, "link_hover", link_hover)
        save_property_item(field, "link_active", link_active)
        save_property_item(field, "text_decoration", text_decoration)

        ' The key padding is paired with the _padding control. The four side paddings below use
        ' controls named exactly like their keys.
        save_property_item(field, "padding", _padding)

        save_property_item(field, "padding_left", padding_left)
        save_property_item(field, "padding_right", padding_right)
        save_property_item(field, "padding_top", padding_top)
        save_property_item(field, "padding_bottom", padding_bottom)

        save_property_item(field, "is_data_banner", is_data_banner, False)
        ' All tab settings from here on are read from the Uc_property_tab1 sub-panel.
        save_property_item(field, "is_html_tab", Uc_property_tab1.is_html_tab, False)
        save_property_item(field, "is_html_tab_bg", Uc_property_tab1.is_html_tab_bg)
        save_property_item(field, "is_html_tab_caption_padding_up", Uc_property_tab1.is_html_tab_caption_padding_up)
        save_property_item(field, "is_html_tab_caption_bg", Uc_property_tab1.is_html_tab_caption_bg)
        save_property_item(field, "is_html_tab_captions_total_width", Uc_property_tab1.is_html_tab_captions_total_width)
        save_property_item(field, "is_html_tab_caption_not_selected_bg_img", Uc_property_tab1.is_html_tab_caption_not_selected_bg_img)
        save_property_item(field, "is_html_tab_caption_not_selected_font_color", Uc_property_tab1.is_html_tab_caption_not_selected_font_color)
        save_property_item(field, "is_html_tab_caption_not_selected_font_size", Uc_property_tab1.is_html_tab_caption_not_selected_font_size)
        ' Among the tab caption settings, only the font-bold flags pass False. Image, color and
        ' size values pass just the control.
        save_property_item(field, "is_html_tab_caption_not_selected_font_bold", Uc_property_tab1.is_html_tab_caption_not_selected_font_bold, False)

        save_property_item(field, "is_html_tab_caption_selected_bg_img", Uc_property_tab1.is_html_tab_caption_selected_bg_img)
        save_property_item(field, "is_html_tab_caption_selected_font_color", Uc_property_tab1.is_html_tab_caption_selected_font_color)
        save_property_item(field, "is_html_tab_caption_selected_font_size", Uc_property_tab1.is_html_tab_caption_selected_font_size)
        save_property_item(field, "is_html_tab_caption_selected_font_bold", Uc_property_tab1.is_html_tab_caption_selected_font_bold, False)

        save_property_item(field, "is_html_tab_caption_last_bg", Uc_property_tab1.is_html_tab_caption_last_bg)
        save_property_item(field, "is_html_tab_caption_space_bg", Uc_property_tab1.is_html_tab_caption_space_bg)
        save_property_item(field, "is_html_tab_caption_width", Uc_property_tab1.is_html_tab_caption_width)
        save_property_item(field, "is_html_tab_caption_height", Uc_property_tab1.is_html_tab_caption_height)
        save_property_item(field, "is_html_tab_caption_pre_width", Uc_property_tab1.is_html_tab_caption_pre_width)
        save_property_item(field, "is_html_tab_caption_pre_height", Uc_property_tab1.is_html_tab_caption_pre_height)
        save_property_item(field, "is_html_tab_caption_space_width", Uc_property_tab1.is_html_tab_caption_space_width)
        save_property_item(field, "is_html_tab_caption_space_height", Uc_property_tab1.is_html_tab_caption_space_height)

        ' is_html_tab_content_have is the only content setting that passes False. The content
        ' background, color and margins follow as plain controls.
        save_property_item(field, "is_html_tab_content_have", Uc_property_tab1.is_html_tab_content_have, False)
        save_property_item(field, "is_html_tab_content_bg", Uc_property_tab1.is_html_tab_content_bg)
        save_property_item(field, "is_html_tab_content_bg_color", Uc_property_tab1.is_html_tab_content_bg_color)
        save_property_item(field, "is_html_tab_content_margin_top", Uc_property_tab1.is_html_tab_content_margin_top)
        save_property_item(field, "is_html_tab_content_margin_left", Uc_property_tab1.is_html_tab_content_margin_left)
        save_property_item(field, "is_html_tab_caption_not_selected_bg_color", Uc_property_tab1.is_html_tab_caption_not_selected_bg_color)
        save_property_item(field, "is_html_tab_caption_selected_bg_color", Uc_property_tab1.is_html_tab_caption_selected_bg_color)
        save_property_item(field, "is_html_tab_caption_bg_color", Uc_property_tab1.is_html_tab_caption_bg_color)
        save_property_item(field, "is_html_tab_caption_space_bg_color", Uc_property_tab1.is_html_tab_caption_space_bg_color)
        save_property_item(field, "is_html_tab_caption_last_bg_color", Uc_property_tab1.is_html_tab_caption_last_bg_color)
        save_property_item(field, "is_html_tab_captions_position", Uc_property_tab1.is_html_tab_captions_position)


        ' is_txt_to_html passes False, and upload_path is handed over as a plain control.
        save_property_item(field, "is_txt_to_html", is_txt_to_html, False)
        save_property_item(field, "upload_path", upload_path)

        save_property_item(field, "is_menu_width", is_menu_width)
        save_property_item(field, "is_menu_color", is_menu_color)
        save_property_item(field, "is_menu_space_bg", is_menu_space_bg)
        save_property_item(field, "is_menu_space_bg_height", is_menu_space_bg_height)
        save_property_item(field, "is_menu_border_width", is_menu_border_width)
        save_property_item(field, "is_menu_border_color", is_menu_border_color)
        ' The key is is_menu_html_content, while the control it reads is is_menu_html_content1.
        save_property_item(field, "is_menu_html_content", is_menu_html_content1)
        save_property_item(field, "is_menu_height", is_menu_height)
        ' is_data_banner_name comes right after the menu settings, while its flag is_data_banner
        ' is saved earlier, just before the tab settings.
        save_property_item(field, "is_data_banner_name", is_data_banner_name)

        save_property_item(field, "html_pre", html_pre)
        save_property_item(field, "html_last", html_last)
        save_property_item(field, "scroll_style", scroll_style)
        ' ctl_name and ctl_items are saved next to the style settings, and the bound field and
        ' value come later through ctl_bind_field and ctl_value.
        save_property_item(field, "ctl_name", ctl_name)
        save_property_item(field, "ctl_items", ctl_items)
        save_property_item(field, "line_height", line_height)
        save_property_item(field, "font_family", font_family)
        save_property_item(field, "css_name_style", css_name_style)
        ' no_html and img_auto_scale pass False, and is_swf_switch_type between them passes only
        ' the control.
        save_property_item(field, "no_html", no_html, False)
        save_property_item(field, "is_swf_switch_type", is_swf_switch_type)
        save_property_item(field, "img_auto_scale", img_auto_scale, False)
        save_property_item(field, "form_action", form_action)
        ' form_js_submit and form_server_submit are action controls as well, and are read through
        ' action_click.
        save_property_item(field, "form_js_submit", form_js_submit.action_click)
        save_property_item(field, "form_target", form_target)
        save_property_item(field, "form_method", form_method)
        save_property_item(field, "form_enctype", form_enctype)
        ' form_server_submit is read through action_click, the same member used by the three
        ' Uc_javascrpt_action controls.
        save_property_item(field, "form_server_submit", form_server_submit.action_click)
        save_property_item(field, "ctl_bind_field", ctl_bind_field)
        save_property_item(field, "is_hidden", is_hidden)
        save_property_item(field, "ctl_value", ctl_value)

        ' guanlian_field is also the control that img_field_SelectedIndexChanged hands to
        ' init_gl_field.
        save_property_item(field, "guanlian_field", guanlian_field)
        ' The control-move flags pass False, while the left and right id fields and the auto time
        ' pass the control alone.
        save_property_item(field, "is_control_move", is_control_move, False)
        save_property_item(field, "is_control_left_id", is_control_left_id)
        save_property_item(field, "is_control_right_id", is_control_right_id)
        save_property_item(field, "is_now_link_style", is_now_link_style)

        save_property_item(field, "vedio_field_path", vedio_field_path)
        save_property_item(field, "Special_effects", Special_effects)
        save_property_item(field, "Special_effects_content", Special_effects_content)

        ' ajax_auto_refresh passes False, and the refresh interval in ajax_auto_refresh_time is
        ' passed as a plain control with no numeric check here.
        save_property_item(field, "ajax_auto_refresh", ajax_auto_refresh, False)
        save_property_item(field, "ajax_auto_refresh_time", ajax_auto_refresh_time)
        save_property_item(field, "css_other", css_other)
        save_property_item(field, "link_from_function", link_from_function, False)
        save_property_item(field, "is_button", is_button)
        save_property_item(field, "is_textbox_jsdate", is_textbox_jsdate, False)

        ' There is one extra-CSS key for each link state, each paired with its own control.
        save_property_item(field, "link_normal_other_css", link_normal_other_css)
        save_property_item(field, "link_visited_other_css", link_visited_other_css)
        save_property_item(field, "link_hover_other_css", link_hover_other_css)
        save_property_item(field, "link_active_other_css", link_active_other_css)

        ' The menu position and alpha pass the control. FILTER_alpha_sub_div_no passes False.
        save_property_item(field, "is_menu_x", is_menu_x)
        save_property_item(field, "is_menu_y", is_menu_y)
        save_property_item(field, "is_menu_FILTER_alpha", is_menu_FILTER_alpha)
        save_property_item(field, "FILTER_alpha_sub_div_no", FILTER_alpha_sub_div_no, False)
        save_property_item(field, "is_control_move_loop", is_control_move_loop, False)
        save_property_item(field, "is_control_move_auto", is_control_move_auto, False)
        save_property_item(field, "is_control_move_auto_time", is_control_move_auto_time)

        ' vedio_source1 and bg_img are the last settings handed on before the shared steps below.
        save_property_item(field, "vedio_source1", vedio_source1)
        save_property_item(field, "bg_img", bg_img)
        ' Runs on every call that gets past the guards at the top, whether or not field matched
        ' any setting.
        repeater.put_operation()
        ' The status bar shows the raw field name, for example "保存:font_size".
        ToolStripStatusLabel1.Text = "保存:" & field

    End Sub

#End Region
    ''' <summary>
    ''' Although named TextChanged, this handles the ColorChange event of is_textbox_color.
    ''' </summary>
    Private Sub is_textbox_color_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_textbox_color.ColorChange
        ' The handlers check power.property_ok themselves, and save_property checks it again.
        ' Nothing is written while it is False.
        If power.property_ok = False Then Exit Sub
        ' The string passed must match the key used inside save_property. Here it is the same as
        ' the control name.
        save_property("is_textbox_color")
    End Sub

    ''' <summary>
    ''' Each CheckedChanged, whether checking or clearing, leads to one full save_property pass for
    ''' is_scroll.
    ''' </summary>
    Private Sub is_scroll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_scroll.CheckedChanged
        If power.property_ok = False Then Exit Sub
        save_property("is_scroll")
    End Sub

    ''' <summary>
    ''' save_property stores the selected item's text for this field, so changing the list order
    ''' does not change stored values.
    ''' </summary>
    Private Sub is_scroll_style_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_scroll_style.SelectedIndexChanged
        If power.property_ok = False Then Exit Sub
        save_property("is_scroll_style")
    End Sub
    ''' <summary>
    ''' Picking from the list changes the text as well, so this handler and link_field_TextChanged
    ''' below may both run for one choice. The second run finds the id box already filled.
    ''' </summary>
    Private Sub link_field_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_field.SelectedIndexChanged
        If power.property_ok = False Then Exit Sub
        ' An empty template_item_field_id is filled with the link field before the save, so the id
        ' field defaults to the link field. A value already there is kept. The TextChanged handler
        ' below does the same.
        If template_item_field_id.Text = "" Then
            ' For example, with the id box empty and "id" chosen as the link field, the id box
            ' becomes "id" and then link_field is saved.
            template_item_field_id.Text = link_field.Text
        End If
        save_property("link_field")


    End Sub

    ''' <summary>
    ''' Typing in link_field saves on every keystroke. The default for template_item_field_id is
    ''' taken only while that box is still empty, so it holds the text as it stood at that moment.
    ''' </summary>
    Private Sub link_field_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_field.TextChanged
        If power.property_ok = False Then Exit Sub
        If template_item_field_id.Text = "" Then
            template_item_field_id.Text = link_field.Text
        End If
        save_property("link_field")
    End Sub

    ''' <summary>
    ''' The order is guanlian_field refresh, then title and alt defaults, then the save of
    ''' img_field.
    ''' </summary>
    Private Sub img_field_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles img_field.SelectedIndexChanged
        If power.property_ok = False Then Exit Sub
        ' init_gl_field runs with the newly chosen image field, before the title and alt defaults
        ' below and before the save.
        init_gl_field(guanlian_field, img_field.Text)
        ' "subject" is tested after "title". When the field list holds both, title_field and
        ' alt_field end up as "subject". If neither is present, the current choices stay.
        If title_field.Items.Contains("title") Then
            ' title_field.Text is set only when "title" is one of its items, so a free-typed value
            ' stays unless the list offers one of the two names.
            title_field.Text = "title"
        End If
        If alt_field.Items.Contains("title") Then
            alt_field.Text = "title"
        End If
        If title_field.Items.Contains("subject") Then
            title_field.Text = "subject"
        End If
        If alt_field.Items.Contains("subject") Then
            alt_field.Text = "subject"
        End If
        ' Only img_field is named in this save, while the title and alt choices set above were
        ' changed in the panel.
        save_property("img_field")

    End Sub

    ''' <summary>
    ''' data_order_by and data_order_field each save under their own name. Both are read on every
    ''' save_property pass.
    ''' </summary>
    Private Sub data_order_by_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_order_by.SelectedIndexChanged
        If power.property_ok = False Then Exit Sub
        save_property("data_order_by")

    End Sub

    ''' <summary>
    ''' Each ValueChanged saves the current column count. No bound is applied here beyond whatever
    ''' the control itself allows.
    ''' </summary>
    Private Sub is_data_list_column_num_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_data_list_column_num.ValueChanged
        If power.property_ok = False Then Exit Sub
        save_property("is_data_list_column_num")

    End Sub
    ''' <summary>
    ''' is_data_list is also saved as part of the RadioButton1 sequence below.
    ''' </summary>
    Private Sub is_data_list_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_data_list.CheckedChanged
        If power.property_ok = False Then Exit Sub
        save_property("is_data_list")

    End Sub

    ''' <summary>
    ''' is_data_repeater is also in the RadioButton1 save sequence, so it can be saved from either
    ''' place.
    ''' </summary>
    Private Sub is_data_repeater_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_data_repeater.CheckedChanged
        If power.property_ok = False Then Exit Sub
        save_property("is_data_repeater")

    End Sub

    ''' <summary>
    ''' Choosing an order field saves at once, even if no order direction has been chosen yet.
    ''' </summary>
    Private Sub data_order_field_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_order_field.SelectedIndexChanged
        If power.property_ok = False Then Exit Sub
        save_property("data_order_field")

    End Sub
    ''' <summary>
    ''' ValueChanged saves font_size whenever the value changes, and the KeyUp handler below can
    ''' save it again for digit keys.
    ''' </summary>
    Private Sub font_size_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles font_size.ValueChanged
        If power.property_ok = False Then Exit Sub
        save_property("font_size")
    End Sub

    Private Sub font_size_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles font_size.KeyUp
        ' And binds tighter than Or, so this reads as (NumPad0 to NumPad9) Or (D0 to D9). Only
        ' digit keys save here, on top of the save that ValueChanged already makes. This handler
        ' has no property_ok check, but save_property returns at once while power.property_ok is
        ' False.
        If e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Or e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then
            ' For example, typing "1" then "4" gives two KeyUp saves, and each pass reads whatever
            ' value font_size holds at that moment.
            save_property("font_size")
        End If
    End Sub
    ''' <summary>
    ''' Clearing the box saves too, because the handler does not look at the new Checked value.
    ''' </summary>
    Private Sub is_bold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_bold.CheckedChanged
        If power.property_ok = False Then Exit Sub
        save_property("is_bold")
    End Sub

    ''' <summary>
    ''' The names are saved one after another, so the records are written in this order and the
    ''' status bar ends on "保存:is_button".
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If power.property_ok = False Then Exit Sub
        ' One radio change can alter several control-type options, so each one is saved in turn.
        ' Every call makes a full save_property pass, including repeater.put_operation.
        save_property("is_password")
        save_property("is_textbox")
        save_property("is_textarea")
        save_property("is_data_repeater")
        save_property("is_combox")
        save_property("is_radio")
        save_property("is_radio")
        save_property("is_data_list")
        save_property("is_button_img")
        save_property("is_label")
        save_property("is_hidden")
        save_property("is_button")

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' frm_name is given tname as its target and is shown modally, so this method waits until
        ' the dialog closes.
        frm_name.ctl = tname
        frm_name.ShowDialog()
    End Sub

    ''' <summary>
    ''' Names such as jsnull match none of the explicit blocks in save_property. The call still
    ''' marks the page unsaved, runs repeater.put_operation and updates the status bar.
    ''' </summary>
    Private Sub jsnull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub

        save_property("jsnull")
    End Sub

    ''' <summary>
    ''' This handler is named after CheckjsdateBox4 but saves under the field name jsdate.
    ''' </summary>
    Private Sub CheckjsdateBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("jsdate")
    End Sub

    ''' <summary>
    ''' jsemail, jsbank, jsnumber and jsurl follow the same pattern: a property_ok guard, then one
    ''' save under the field name.
    ''' </summary>
    Private Sub jsemail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("jsemail")
    End Sub

    Private Sub jsbank_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub

        save_property("jsbank")
    End Sub

    Private Sub jsnumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("jsnumber")
    End Sub

    Private Sub jsurl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub

        save_property("jsurl")
    End Sub

    Private Sub is_label_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_label.CheckedChanged
        If power.property_ok = False Then Exit Sub
        save_property("is_label")
    End Sub

    ''' <summary>
    ''' Only the panel boxes are cleared here. is_label, is_data_list and is_data_repeater have
    ''' handlers in this class that save if their Checked value actually changes, and setting a box
    ''' that is already False raises no change.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        ' This list leaves out is_password, is_hidden, is_button and is_textarea, which
        ' RadioButton1 saves.
        is_label.Checked = False
        is_textbox.Checked = False
        is_combox.Checked = False
        is_button_img.Checked = False
        is_data_list.Checked = False
        is_data_repeater.Checked = False


    End Sub

    ''' <summary>
    ''' jsChangeImgFile and jsChangeBgFile save on each text change under their own names.
    ''' </summary>
    Private Sub jsChangeImgFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("jsChangeImgFile")
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Picking an image needs the site directory. Without power.site_path the dialog is not
        ' opened.
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' FileName is cleared so the dialog opens without the last picked name.
        OpenFileDialog1.FileName = ""
        ' The first filter entry groups all six image types, so that list is what the dialog shows
        ' at first, and each later entry narrows it to one type.
        OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
        End If

    End Sub

    ''' <summary>
    ''' Each text change gives a full save_property pass under jsChangeBgFile.
    ''' </summary>
    Private Sub jsChangeBgFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("jsChangeBgFile")
    End Sub

    ''' <summary>
    ''' Both checking and clearing jsChangeRecovery lead to a save.
    ''' </summary>
    Private Sub jsChangeRecovery_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("jsChangeRecovery")
    End Sub

    ''' <summary>
    ''' The color controls raise ColorChange rather than a text event, and that event starts the
    ''' save.
    ''' </summary>
    Private Sub font_color_ColorChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles font_color.ColorChange
        If power.property_ok = False Then Exit Sub
        save_property("font_color")
    End Sub

    ''' <summary>
    ''' back_ground_color saves through the same ColorChange route as font_color.
    ''' </summary>
    Private Sub back_ground_color_ColorChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles back_ground_color.ColorChange
        If power.property_ok = False Then Exit Sub
        save_property("back_ground_color")
    End Sub

    ''' <summary>
    ''' preWord and lastWord save on every keystroke, so partly typed text reaches the records.
    ''' </summary>
    Private Sub preWord_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles preWord.TextChanged
        If power.property_ok = False Then Exit Sub
        save_property("preWord")
    End Sub

    Private Sub lastWord_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lastWord.TextChanged
        If power.property_ok = False Then Exit Sub
        save_property("lastWord")
    End Sub

    ''' <summary>
    ''' isVedio saves only the flag. The format code is saved separately by
    ''' isVedioType_SelectedIndexChanged.
    ''' </summary>
    Private Sub isVedio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles isVedio.CheckedChanged
        If power.property_ok = False Then Exit Sub
        save_property("isVedio")
    End Sub

    ''' <summary>
    ''' isVedioFile saves under its own name on each text change.
    ''' </summary>
    Private Sub isVedioFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("isVedioFile")
    End Sub

    ''' <summary>
    ''' isVedioTable is saved under that name, but save_property has no call for it.
    ''' </summary>
    Private Sub isVedioTable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.property_ok = False Then Exit Sub
        save_property("isVedioTable")
    End Sub

    ''' <summary>
    ''' A change of the selected video field saves isVedioField straight away.
    ''' </summary>
    Private Sub isVedioField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles isVedioField.SelectedIndexChanged
        If power.property_ok = False Then Exit Sub
        save_property("isVedioField")
    End Sub

    Private Sub Button3_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The file dialog is shown modeless, with the inner TextBox1 of isVedioFile as its target.
        ' This method returns before any file is picked.
        power._dlg_files.select_path = ""
        ' The dialog writes to the inner TextBox1, not to isVedioFile itself.
        power._dlg_files.obj = isVedioFile.TextBox1
        ' Show is used rather than ShowDialog, unlike Button19_Click, so the panel stays usable
        ' while the dialog is open.
        power._dlg_files.Show()

    End Sub

    ''' <summary>
    ''' This handler only clears the text and makes no save_property call itself.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        isVedioFile.Text = ""

    End Sub

    ''' <summary>
    ''' A single click can change Checked on two buttons, the one turned on and the one turned off,
    ''' so this may run twice. Each run reads all four buttons again.
    ''' </summary>
    Private Sub isVedioType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles isVedioType_flv.CheckedChanged, isVedioType_rm.CheckedChanged, isVedioType_swf.CheckedChanged, isVedioType_wmv.CheckedChanged
        If power.property_ok = False Then Exit Sub
        save_property("isVedioType")
    End Sub
End Class
