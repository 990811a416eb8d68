''' <summary>
''' Sliding-door settings inside uc_property (TabPage滑动门). The controls carry the field names, and
''' uc_property.save_property reads them; uc_div_edit loads them and then calls deal_show.
''' </summary>
Public Class uc_property_tab

    ''' <summary>
    ''' Everything but is_html_tab follows is_html_tab; the content settings are off when the tabs
    ''' need no content (is_html_tab_content_have).
    ''' </summary>
    Public Sub deal_show()
        For Each c As Control In Me.Controls
            If c IsNot is_html_tab Then c.Enabled = is_html_tab.Checked
        Next
        For Each c As Control In GroupBox1.Controls
            If c IsNot is_html_tab_content_have Then c.Enabled = Not is_html_tab_content_have.Checked
        Next
    End Sub

    ' Each change is saved under the control's own name by the uc_property that holds this panel.
    Private Sub field_changed(ByVal sender As Object, ByVal e As EventArgs) Handles is_html_tab.CheckedChanged, _
        is_html_tab_caption_pre_height.ValueChanged, is_html_tab_captions_total_width.ValueChanged, _
        is_html_tab_caption_selected_bg_color.ColorChange, is_html_tab_caption_selected_bg_img.imgSelected, _
        is_html_tab_caption_selected_font_size.ValueChanged, is_html_tab_caption_selected_font_color.ColorChange, _
        is_html_tab_caption_selected_font_bold.CheckedChanged, is_html_tab_caption_bg_color.ColorChange, _
        is_html_tab_caption_bg.imgSelected, is_html_tab_caption_pre_width.ValueChanged, _
        is_html_tab_caption_not_selected_bg_color.ColorChange, is_html_tab_caption_not_selected_font_size.ValueChanged, _
        is_html_tab_caption_last_content.TextChanged, is_html_tab_caption_last_align.SelectedIndexChanged, _
        is_html_tab_caption_last_bg_color.ColorChange, is_html_tab_caption_last_bg.imgSelected, _
        is_html_tab_bg.imgSelected, is_html_tab_caption_height.ValueChanged, _
        is_html_tab_caption_padding_up.ValueChanged, is_html_tab_caption_width.ValueChanged, _
        is_html_tab_content_margin_top.ValueChanged, is_html_tab_content_margin_left.ValueChanged, _
        is_html_tab_caption_space_height.ValueChanged, is_html_tab_caption_space_width.ValueChanged, _
        is_html_tab_caption_not_selected_bg_img.imgSelected, is_html_tab_content_bg_color.ColorChange, _
        is_html_tab_content_bg.imgSelected, is_html_tab_caption_not_selected_font_color.ColorChange, _
        is_html_tab_caption_not_selected_font_bold.CheckedChanged, is_html_tab_captions_position.SelectedIndexChanged, _
        is_html_tab_caption_space_bg_color.ColorChange, is_html_tab_content_have.CheckedChanged, _
        is_html_tab_caption_space_bg.imgSelected
        If sender Is is_html_tab Or sender Is is_html_tab_content_have Then deal_show()
        If power.property_ok = False Then Exit Sub
        Dim p As Control = Me.Parent
        While p IsNot Nothing AndAlso Not TypeOf p Is uc_property
            p = p.Parent
        End While
        If p IsNot Nothing Then CType(p, uc_property).save_property(CType(sender, Control).Name)
    End Sub

    ' Content Management: the tab editor for the selected slice (the first one when several are selected).
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim ids() As String = power.flag_select_index.Split(","c)
        If ids.Length < 2 OrElse ids(1) = "" Then Exit Sub
        Dim dlg As New dlg_tab
        dlg.pic = power.newImage
        dlg.is_html_tab_item_father = power.dt.Rows(CInt(ids(1)))("id").ToString
        dlg.ShowDialog()
    End Sub
End Class
