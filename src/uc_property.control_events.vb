' Event handlers for the uc_property panel, which edits the properties of the selected item. Most
' handlers do nothing while power.property_ok is false; otherwise they call save_property with the
' key of the field that changed. Other handlers open a dialog preloaded with a field's text and
' write the result back only on OK, which fires that field's own change handler and saves it. A
' few build code strings for ctl_items, limit size boxes to digits, run clipboard commands for
' context menus, or sample font settings from image regions. Shared state comes from class fields
' such as power, dt, dt_system_set, newImage and flag_select_index.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports welvidor.cls_page

Partial Public Class uc_property
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' While power.property_ok is false, changes to form_enctype are not saved, even ones made by
    ''' code; otherwise the value is stored under the key form_enctype.
    ''' </summary>
    Private Sub form_enctype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles form_enctype.SelectedIndexChanged
        If Not power.property_ok Then Exit Sub
        save_property("form_enctype")
    End Sub
    ''' <summary>
    ''' Same guard as above; each keystroke in form_target triggers its own save_property call.
    ''' </summary>
    Private Sub form_target_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles form_target.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("form_target")
    End Sub
    ''' <summary>
    ''' Clearing form_action.Text fires that control's own change handling, if it has any; nothing
    ''' here saves directly.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        form_action.Text = ""
    End Sub
    Private Sub Button14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' select_path is reset and form_action is handed to the shared file dialog before Show.
        ' Show is not modal, so this handler returns before any file is picked.
        power._dlg_files.select_path = "" : power._dlg_files.obj = form_action : power._dlg_files.Show()
    End Sub
    Private Sub Button20_Click_3(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim dlg As New dlg_select_layer()
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The picked ids get "0)" appended to close the list, so if _select_ids is "3,5," the
            ' filter is id in (3,5,0), and an empty selection gives id in (0). The filter goes to
            ' getSubject with dt and the word column, and the result becomes the caption.
            control_caption.Text = getSubject(dt, "word", "id in (" & dlg._select_ids & "0)")
        End If
    End Sub

    Private Sub Button21_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' frm_name gets ctl_name as its target before it is shown non-modally, so the form works
        ' on the same ctl_name instance.
        frm_name.ctl = ctl_name : frm_name.Show()
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        Dim d As New dlg_text_eidt1
        ' The editor dialog starts with the current text of word. Cancel leaves word as it was; OK
        ' writes back, which fires word_TextChanged and saves.
        d.htmlText = word.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            word.Text = d.htmlText
        End If
    End Sub


    Private Sub ToolStripMenuItem剪切_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem剪切.Click
        ' SourceControl is cast to RichTextBox, so cm_richtext must only be attached to
        ' RichTextBox controls, or the cast fails at run time. The three handlers below use the
        ' same cast.
        Dim a As RichTextBox : a = cm_richtext.SourceControl : a.Cut()
    End Sub
    Private Sub ToolStripMenuItem复制_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem复制.Click
        Dim a As RichTextBox : a = cm_richtext.SourceControl : a.Copy()
    End Sub

    Private Sub ToolStripMenuItem粘贴_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem粘贴.Click
        Dim a As RichTextBox : a = cm_richtext.SourceControl : a.Paste()
    End Sub

    Private Sub ToolStripMenuItem全选_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem全选.Click
        Dim a As RichTextBox : a = cm_richtext.SourceControl : a.SelectAll()
    End Sub
    ''' <summary>
    ''' form_server_submit raises SelectChanged rather than a standard WinForms event; the save
    ''' logic matches the other handlers.
    ''' </summary>
    Private Sub form_server_submit_SelectChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles form_server_submit.SelectChanged
        If Not power.property_ok Then Exit Sub
        save_property("form_server_submit")
    End Sub

    Private Sub ctl_bind_field_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctl_bind_field.SelectedIndexChanged
        If Not power.property_ok Then Exit Sub
        ' The bound field name is copied into ctl_name before saving. Both this handler and the
        ' TextChanged one below do this, so ctl_name follows the field whether it was picked from
        ' the list or typed.
        ctl_name.Text = ctl_bind_field.Text
        save_property("ctl_bind_field")
    End Sub

    Private Sub ctl_bind_field_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctl_bind_field.TextChanged
        If Not power.property_ok Then Exit Sub
        ctl_name.Text = ctl_bind_field.Text
        save_property("ctl_bind_field")
    End Sub

    Private Sub ctl_bind_field_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ctl_bind_field.MouseDown
        ' Each mouse press passes the combo itself to init_combox_table_field, so that work is
        ' done before the list opens.
        init_combox_table_field(sender)
    End Sub
    Private Sub is_hidden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_hidden.CheckedChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_hidden")
    End Sub

    Private Sub ctl_value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctl_value.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("ctl_value")
    End Sub
    Private Sub guanlian_field_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guanlian_field.SelectedIndexChanged
        If Not power.property_ok Then Exit Sub
        ' guanlian_field is saved both when an item is picked and when text is typed, under the
        ' same key.
        save_property("guanlian_field")
    End Sub
    Private Sub guanlian_field_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guanlian_field.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("guanlian_field")
    End Sub

    ''' <summary>
    ''' Empty: unlike ctl_bind_field, a mouse press here does not call init_combox_table_field.
    ''' </summary>
    Private Sub guanlian_field_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles guanlian_field.MouseDown

    End Sub

    Private Sub is_control_left_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_control_left_id.TextChanged
        If Not power.property_ok Then Exit Sub
        ' This id is usually set by Button35 below; a value typed by hand is saved the same way.
        save_property("is_control_left_id")
    End Sub

    Private Sub is_control_right_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_control_right_id.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_control_right_id")
    End Sub

    Private Sub is_control_move_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_control_move.CheckedChanged
        If Not power.property_ok Then Exit Sub
        ' Only the checkbox state is saved here; is_control_move_auto and is_control_move_loop are
        ' saved by their own handlers further down.
        save_property("is_control_move")
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Dim dlg As New dlg_select_layer()
        dlg.Text = "Select the left control area or layer"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim ids_ As String : ids_ = dlg._select_ids
            ' If nothing is selected, is_control_left_id keeps its old value. Otherwise only the
            ' first id is kept, so "4,7," gives "4". Setting the text fires
            ' is_control_left_id_TextChanged, which saves it.
            If ids_ <> "" Then
                Dim ids() As String = ids_.Split(",")
                is_control_left_id.Text = ids(0)
            End If
        End If
    End Sub
    Private Sub Button41_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        Dim dlg As New dlg_select_layer()
        dlg.Text = "Select the right control area or layer"
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim ids_ As String : ids_ = dlg._select_ids
            ' Mirrors Button35 for the right side: for "9,2" only "9" goes into
            ' is_control_right_id, and its TextChanged handler saves it.
            If ids_ <> "" Then
                Dim ids() As String = ids_.Split(",")
                is_control_right_id.Text = ids(0)
            End If
        End If
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click

        Dim frm As New dlg_set_subject1, order_by As String, only_str As String, text__order_by As String
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' All parts are reset on each OK, so values from an earlier run never carry over.
            order_by = "" : only_str = "" : text__order_by = "" : Dim data_tj As String = ""

            order_by = frm.data_order_field.Text
            ' Index 0 adds " asc" and index 1 adds " desc"; any other index leaves the direction
            ' empty.
            If frm.data_order_by.SelectedIndex = 0 Then only_str = " asc"
            If frm.data_order_by.SelectedIndex = 1 Then only_str = " desc"

            ' "-Select-" means no order field was chosen, so the order argument stays empty. For
            ' example, field sort with index 1 gives "sort desc".
            If order_by <> "-Select-" Then text__order_by = order_by & only_str

            ' When a condition is entered, " 1=1 " is put in front of it, so "and id>3" becomes "
            ' 1=1 and id>3"; an empty condition passes an empty string.
            If frm.data_tj.Text <> "" Then data_tj = " 1=1 "
            ' The target extension in the first row of dt_system_set picks the syntax. Extensions
            ' not listed leave ctl_items unchanged.
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                    ' ASP passes ctl_name bare as the last argument. With table news, fields id
                    ' and title, no condition or order, and ctl_name city, the result is
                    ' <%=createCombox("news","id","title","","",city)%>.
                    ctl_items.Text = "<%=createCombox(""" & frm.data_table.Text & """,""" & frm.template_item_field_value.Text & """,""" & frm.template_item_field_title.Text & """,""" & data_tj & frm.data_tj.Text & """,""" & text__order_by & """," & ctl_name.Text & ")%>"
                Case ".aspx", ".ascx"
                    ' ASPX and ASCX call cls_db.createCombox and pass ctl_name plus ".Text" as the
                    ' last argument, for example city.Text.
                    ctl_items.Text = "<%=cls_db.createCombox(""" & frm.data_table.Text & """,""" & frm.template_item_field_value.Text & """,""" & frm.template_item_field_title.Text & """,""" & data_tj & frm.data_tj.Text & """,""" & text__order_by & """," & ctl_name.Text & ".Text)%>"
                Case ".php", ".php(Include)"
                    ' PHP uses the <?= ?> tags and puts "$" in front of ctl_name, so city becomes
                    ' $city.
                    ctl_items.Text = "<?=createCombox(""" & frm.data_table.Text & """,""" & frm.template_item_field_value.Text & """,""" & frm.template_item_field_title.Text & """,""" & data_tj & frm.data_tj.Text & """,""" & text__order_by & """,$" & ctl_name.Text & ")?>"
                Case ".jsp", ".jsp(Include)"
                    ' JSP output has the same text as the ASPX branch.
                    ctl_items.Text = "<%=cls_db.createCombox(""" & frm.data_table.Text & """,""" & frm.template_item_field_value.Text & """,""" & frm.template_item_field_title.Text & """,""" & data_tj & frm.data_tj.Text & """,""" & text__order_by & """," & ctl_name.Text & ".Text)%>"
            End Select
        End If
    End Sub

    Private Sub Button43_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        ' Resets all four link states at once. Clearing the four *_other_css boxes fires their
        ' TextChanged handlers, which save the empty values.
        link_normal.color = "" : link_visited.color = "" : link_active.color = "" : link_hover.color = ""
        link_normal_other_css.Text = "" : link_visited_other_css.Text = "" : link_active_other_css.Text = "" : link_hover_other_css.Text = ""
    End Sub

    Private Sub font_family_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles font_family.TextChanged
        If Not power.property_ok Then Exit Sub
        ' Saved on every text change of font_family, including each typed character.
        save_property("font_family")
    End Sub
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clearing is_now_link_style fires is_now_link_style_TextChanged, which saves the empty
        ' value.
        is_now_link_style.Text = ""
    End Sub

    Private Sub is_now_link_style_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_now_link_style.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_now_link_style")
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Dim r As ICSharpCode.TextEditor.TextEditorControl
        ' SourceControl is cast to the ICSharpCode TextEditorControl, so ContextMenuStrip1 must
        ' only open on such editors. The four items call the editor's ClipboardHandler with that
        ' control and the menu's event args.
        r = ContextMenuStrip1.SourceControl
        r.ActiveTextAreaControl.TextArea.ClipboardHandler.Cut(r, e)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim r As ICSharpCode.TextEditor.TextEditorControl
        r = ContextMenuStrip1.SourceControl
        r.ActiveTextAreaControl.TextArea.ClipboardHandler.Copy(r, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim r As ICSharpCode.TextEditor.TextEditorControl
        r = ContextMenuStrip1.SourceControl
        r.ActiveTextAreaControl.TextArea.ClipboardHandler.Paste(r, e)
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim r As ICSharpCode.TextEditor.TextEditorControl
        r = ContextMenuStrip1.SourceControl
        r.ActiveTextAreaControl.TextArea.ClipboardHandler.SelectAll(r, e)
    End Sub


    Private Sub word_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles word.TextChanged
        If Not power.property_ok Then Exit Sub
        ' word is also filled from dlg_text_eidt1 by Button29; both typing and the dialog result
        ' are saved here.
        save_property("word")

    End Sub



    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click

        Dim d As New dlg_text_eidt1
        ' Same round trip as Button29, applied to html_pre.
        d.htmlText = html_pre.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            html_pre.Text = d.htmlText
        End If
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click

        Dim d As New dlg_text_eidt1
        ' Same round trip, applied to html_last.
        d.htmlText = html_last.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            html_last.Text = d.htmlText
        End If
    End Sub

    Private Sub th_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles th.KeyPress
        ' Only characters for which Char.IsDigit is true, plus Backspace (ChrW(Keys.Back),
        ' character 8), get through. Every other key press is marked handled and dropped. The
        ' handlers for tw, ty, tx and border_width below use the same rule.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub tw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tw.KeyPress
        ' Same digit-or-Backspace filter as th.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub ty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ty.KeyPress
        ' Same digit-or-Backspace filter as th.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub tx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tx.KeyPress
        ' Same digit-or-Backspace filter as th.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub border_width_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles border_width.KeyPress
        ' Same digit-or-Backspace filter, so border_width only receives digits typed one key at a
        ' time.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub vedio_field_path_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vedio_field_path.SelectedIndexChanged
        If Not power.property_ok Then Exit Sub
        ' vedio_field_path is saved on both selection and typing, under the same key.
        save_property("vedio_field_path")
    End Sub
    Private Sub vedio_field_path_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vedio_field_path.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("vedio_field_path")
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click

        ' A value of exactly "," means no region is selected, so nothing is sampled.
        If flag_select_index = "," Then Exit Sub
        ' flag_select_index holds dt row indexes separated by commas. Blank pieces are skipped, so
        ' ",3,5" samples rows 3 and 5.
        Dim Strings() As String = flag_select_index.Split(",")
        Dim ii As Integer = 0, w As Integer = 0, h As Integer = 0
        For ii = 0 To Strings.Length - 1
            If Strings(ii).Trim() = "" Then Continue For
            ' The row index is converted from the string piece. w and h set the size of the crop.
            w = dt.Rows(Strings(ii))("w") : h = dt.Rows(Strings(ii))("h")
            Dim new_bmp As New Bitmap(w, h)
            Dim g As Graphics = Graphics.FromImage(new_bmp)
            Dim rect1 As New Rectangle(0, 0, w, h) 'rect1 是目标绘图区域
            ' For a row with x=10, y=20, w=50, h=15, this takes the 50x15 area of newImage
            ' starting at pixel 10,20 and draws it at 0,0 on a white background.
            Dim rect2 As New Rectangle(dt.Rows(Strings(ii))("x"), dt.Rows(Strings(ii))("y"), w, h) '原图中要获取的区域
            g.Clear(Color.White) : g.DrawImage(newImage, rect1, rect2, GraphicsUnit.Pixel) : g.Dispose()

            ' Both values are read before new_bmp is disposed. Each loop pass overwrites
            ' font_color and font_size, so with several rows the last row's values remain.
            Dim istr As New pic_Distinguish() : istr.bmp = new_bmp : istr.init()
            font_color.color = istr.getMaxColor() : font_size.Value = istr.get_height() : new_bmp.Dispose()
        Next

        ' The tip is shown non-modally after all rows are processed, including when every piece
        ' was blank.
        Dim d As New dlg_tip_ok : d.Show()
    End Sub


    Private Sub url_target_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles url_target.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("url_target")
    End Sub

    Private Sub Uc_javascrpt_action1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uc_javascrpt_action1.Load

    End Sub

    Private Sub Button53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button53.Click

        ' The dialog with this name starts from the current Special_effects_content. On OK, the
        ' new value fires Special_effects_content_TextChanged and is saved.
        Dim dlg As New dlg_Special_effects_组合框 : dlg.values = Special_effects_content.Text
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Special_effects_content.Text = dlg.values
        End If

    End Sub

    Private Sub Special_effects1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Special_effects1.CheckedChanged
        If Not power.property_ok Then Exit Sub
        ' The text is written only if power.property_ok is true; Special_effects_TextChanged then
        ' saves it. This runs on every Checked change, not only when the box becomes checked.
        Special_effects.Text = "组合框"
    End Sub
    Private Sub Special_effects_content_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Special_effects_content.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("Special_effects_content")
    End Sub
    Private Sub Special_effects_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Special_effects.TextChanged
        If Not power.property_ok Then Exit Sub
        ' The save for both Special_effects1 and Special_effects0 happens here, because they only
        ' set this text.
        save_property("Special_effects")

    End Sub

    Private Sub Special_effects0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Special_effects0.CheckedChanged
        If Not power.property_ok Then Exit Sub
        ' Clears Special_effects on every Checked change of Special_effects0, and the TextChanged
        ' handler above then saves the empty value.
        Special_effects.Text = ""

    End Sub

    Private Sub ajax_auto_refresh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ajax_auto_refresh.CheckedChanged
        If Not power.property_ok Then Exit Sub
        save_property("ajax_auto_refresh")
    End Sub

    Private Sub ajax_auto_refresh_time_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ajax_auto_refresh_time.ValueChanged
        If Not power.property_ok Then Exit Sub
        ' The refresh interval is saved separately from the ajax_auto_refresh switch, whenever its
        ' value changes.
        save_property("ajax_auto_refresh_time")
    End Sub

    Private Sub css_other_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles css_other.Load

    End Sub

    Private Sub css_other_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles css_other.TextChanged
        If Not power.property_ok Then Exit Sub
        ' css_other is also set by Button11 and cleared by Button12; both go through this save.
        save_property("css_other")
    End Sub

    Private Sub link_from_function_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_from_function.CheckedChanged
        If Not power.property_ok Then Exit Sub
        ' The flag is saved first. While it is checked, data_link, template_item_field_id and
        ' link_field are disabled. When property_ok is false, the save and the Enabled update are
        ' both skipped.
        save_property("link_from_function")

        If link_from_function.Checked Then
            data_link.Enabled = False : template_item_field_id.Enabled = False : link_field.Enabled = False
        Else
            data_link.Enabled = True : template_item_field_id.Enabled = True : link_field.Enabled = True
        End If
    End Sub

    Private Sub is_button_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_button.CheckedChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_button")
    End Sub

    Private Sub is_textbox_jsdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_textbox_jsdate.CheckedChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_textbox_jsdate")
    End Sub

    Private Sub Bcastr41_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bcastr41.Load

    End Sub

    Private Sub Button55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button55.Click
        ' Copies the current font color into all four link states. The *_other_css texts are not
        ' changed.
        link_normal.color = font_color.color : link_visited.color = font_color.color
        link_active.color = font_color.color : link_hover.color = font_color.color
    End Sub

    Private Sub link_normal_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_normal_other_css.TextChanged
        If Not power.property_ok Then Exit Sub
        ' Each of the four link CSS boxes below is saved under its own key, whether typed or set
        ' by Button2.
        save_property("link_normal_other_css")
    End Sub

    Private Sub link_visited_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_visited_other_css.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("link_visited_other_css")
    End Sub

    Private Sub link_hover_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_hover_other_css.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("link_hover_other_css")
    End Sub

    Private Sub link_active_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_active_other_css.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("link_active_other_css")
    End Sub

    Private Sub Button60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button60.Click
        ' dlg_css starts from the current link style. On OK, is_now_link_style_TextChanged saves
        ' the result.
        Dim f As New dlg_css : f.RichTextBox1.Text = is_now_link_style.Text
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            is_now_link_style.Text = f.RichTextBox1.Text
        End If
    End Sub

    Private Sub include_file_fileSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles include_file.fileSelected
        If Not power.property_ok Then Exit Sub
        ' include_file raises fileSelected rather than a text event, so only a completed selection
        ' is saved.
        save_property("include_file")
    End Sub

    Private Sub data_link_fileSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_link.fileSelected
        If Not power.property_ok Then Exit Sub
        ' data_link raises fileSelected too; it can be disabled by link_from_function.
        save_property("data_link")
    End Sub

    Private Sub url_fileSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles url.fileSelected
        If Not power.property_ok Then Exit Sub
        ' Saved only when a file is picked through url's own selector.
        save_property("url")
    End Sub
    Private Sub isVedioFile_fileSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles isVedioFile.fileSelected
        If Not power.property_ok Then Exit Sub
        ' Same fileSelected save pattern, keyed isVedioFile.
        save_property("isVedioFile")
    End Sub


    Private Sub is_insert_pic_url_fileSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_insert_pic_url.fileSelected
        If Not power.property_ok Then Exit Sub
        ' Same fileSelected save pattern, keyed is_insert_pic_url.
        save_property("is_insert_pic_url")
    End Sub

    Private Sub is_flash_file_fileSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_flash_file.fileSelected
        If Not power.property_ok Then Exit Sub
        ' Same fileSelected save pattern, keyed is_flash_file.
        save_property("is_flash_file")

    End Sub

    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click

    End Sub

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' All four link CSS texts are edited in one dialog. On OK, each write-back fires its own
        ' TextChanged handler, so up to four separate saves follow.
        Dim dlg As New dlg_linkcss
        dlg.link_normal_other_css.Text = link_normal_other_css.Text
        dlg.link_visited_other_css.Text = link_visited_other_css.Text
        dlg.link_hover_other_css.Text = link_hover_other_css.Text
        dlg.link_active_other_css.Text = link_active_other_css.Text
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            link_normal_other_css.Text = dlg.link_normal_other_css.Text
            link_visited_other_css.Text = dlg.link_visited_other_css.Text
            link_hover_other_css.Text = dlg.link_hover_other_css.Text
            link_active_other_css.Text = dlg.link_active_other_css.Text
        End If
    End Sub

    Private Sub is_menu_x_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles is_menu_x.TextChanged
        If Not power.property_ok Then Exit Sub
        ' is_menu_x and is_menu_y are saved under separate keys on each text change.
        save_property("is_menu_x")
    End Sub
    Private Sub FILTER_alpha_sub_div_no_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FILTER_alpha_sub_div_no.CheckedChanged
        If Not power.property_ok Then Exit Sub
        save_property("FILTER_alpha_sub_div_no")
    End Sub

    Private Sub is_control_move_auto_time_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_control_move_auto_time.TextChanged
        If Not power.property_ok Then Exit Sub
        ' The auto-move interval text is saved on each change, apart from the is_control_move_auto
        ' checkbox.
        save_property("is_control_move_auto_time")
    End Sub

    Private Sub is_control_move_auto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_control_move_auto.CheckedChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_control_move_auto")
    End Sub

    Private Sub is_control_move_loop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_control_move_loop.CheckedChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_control_move_loop")
    End Sub

    Private Sub is_menu_y_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_menu_y.TextChanged
        If Not power.property_ok Then Exit Sub
        save_property("is_menu_y")
    End Sub
    Private Sub is_menu_FILTER_alpha_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_menu_FILTER_alpha.ValueChanged
        ' The alpha value is saved through ValueChanged rather than a text event.
        If Not power.property_ok Then Exit Sub
        save_property("is_menu_FILTER_alpha")
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to bt_menu_content_text and edits is_menu_content
    ''' with dlg_text_eidt1.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles bt_menu_content_text.Click
        Dim d As New dlg_text_eidt1
        d.htmlText = is_menu_content.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            is_menu_content.Text = d.htmlText
        End If
    End Sub

    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Wired to Button3; edits is_scroll_content with dlg_text_eidt1 and writes back only on
        ' OK.
        Dim d As New dlg_text_eidt1
        d.htmlText = is_scroll_content.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            is_scroll_content.Text = d.htmlText
        End If
    End Sub

    Private Sub Button9_Click_1(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        ' Uses dlg_text_edit rather than dlg_text_eidt1, and its output is post-processed before
        ' use.
        Dim d As New dlg_text_edit
        d.htmlText = is_scroll_content.Text
        If d.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Opening <p> and <P> tags are removed, and closing tags become <br>. For example,
            ' "<p>a</p><p>b</p>" becomes "a<br>b<br>".
            Dim s As String = d.htmlText : s = s.Replace("<p>", "") : s = s.Replace("</p>", "<br>") : s = s.Replace("<P>", "") : s = s.Replace("</P>", "<br>")
            is_scroll_content.Text = s
        End If
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        ' Empties is_scroll_content directly, without any dialog or confirmation.
        is_scroll_content.Text = ""
    End Sub

    Private Sub Button11_Click_1(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        ' Same dlg_css round trip as Button60, applied to css_other.
        Dim f As New dlg_css : f.RichTextBox1.Text = css_other.Text
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            css_other.Text = f.RichTextBox1.Text
        End If
    End Sub

    Private Sub Button12_Click_1(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        ' Clearing css_other fires css_other_TextChanged, which saves the empty value.
        css_other.Text = ""
    End Sub

    Private Sub Label120_Click(sender As System.Object, e As System.EventArgs) Handles Label120.Click

    End Sub

    Private Sub Uc_property_tab1_Load(sender As System.Object, e As System.EventArgs) Handles Uc_property_tab1.Load

    End Sub

    Private Sub Button17_Click_1(sender As System.Object, e As System.EventArgs) Handles Button17.Click

    End Sub

    Private Sub Button18_Click_1(sender As System.Object, e As System.EventArgs) Handles Button18.Click

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked

    End Sub

    Private Sub word_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles word.KeyUp
        ' On Ctrl+V key-up, the editor's clipboard paste is called on word with the key event
        ' args.
        If e.Control And e.KeyCode = Keys.V Then word.ActiveTextAreaControl.TextArea.ClipboardHandler.Paste(word, e)
    End Sub

    Private Sub vedio_source1_Text_Changed(sender As System.Object, e As System.EventArgs) Handles vedio_source1.Text_Changed
        If Not power.property_ok Then Exit Sub
        ' vedio_source1 raises Text_Changed, a custom event, rather than TextChanged.
        save_property("vedio_source1")
    End Sub

    Private Sub bg_img_imgSelected(sender As System.Object, e As System.EventArgs) Handles bg_img.imgSelected
        ' bg_img raises imgSelected, so the background is saved only after an image is chosen.
        If Not power.property_ok Then Exit Sub
        save_property("bg_img")
    End Sub
End Class
