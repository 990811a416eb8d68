Partial Public Class systemSet

    ''' <summary>
    ''' Confirm: the reverse of systemSet_Load. Each option goes back to the power/cut setting that
    ''' Load reads it from and to the row-0 column of dt_system_set that get_system_set reads that
    ''' setting from, so it is saved with the design and shows again the next time the form opens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any state other than rb_utf8 checked saves "gb2312", so the encoding always gets one of
        ' the two values.
        If rb_utf8.Checked Then cut.out_file_encode = "utf8" Else cut.out_file_encode = "gb2312"
        ' The three format checks run in order, so if several were checked the last one (png)
        ' would win. If none is checked, cut.out_format keeps its earlier value.
        If rb_jpg.Checked Then cut.out_format = "jpg"
        If rb_gif.Checked Then cut.out_format = "gif"
        If rb_png.Checked Then cut.out_format = "png"
        ' The CSS placement is stored as a code from "1" to "4". If no button is checked, the
        ' earlier power.out_css_in stays.
        If rb_in_file.Checked Then power.out_css_in = "1"
        If rb_in_images.Checked Then power.out_css_in = "2"
        If rb_in_css.Checked Then power.out_css_in = "3"
        If rb_in_div.Checked Then power.out_css_in = "4"
        cut.txt_fontcolor = txt_fontcolor.color
        cut.txt_bgcolor = txt_bgcolor.color
        cut.background_image = background_image.Text
        cut.background_position = background_position.Text
        cut.background_repeat = background_repeat.Text
        power.site_path = txt_site_path.Text
        cut.css_file = css_file.Text
        ' cut.css_link_create takes the Boolean, but the table gets "1" or "0" below.
        ' css_body_create, by contrast, is already stored as "1" or "0" in cut.
        cut.css_link_create = css_link_create.Checked
        cut.css_link_normal = link_normal.color
        cut.css_link_visited = link_visited.color
        cut.css_link_hover = link_hover.color
        cut.css_link_active = link_active.color
        ' SelectedIndex is stored as a number, so it is -1 when nothing is selected.
        cut.css_text_decoration = text_decoration.SelectedIndex
        cut.css_links = css_links.Text
        power._color_cut = color_cut.color
        power._color_help_line = color_help_line.color
        power._color_area_select = color_area_select.color
        power._color_cut_selected = color_cut_selected.color
        power._color_cut_normal = color_cut_normal.color
        power._color_ul = color_ul.color
        power._color_li = color_li.color
        cut.css_body = css_body.Text
        cut.css_body_create = IIf(css_body_create.Checked, "1", "0")
        ' lib.ini is written only when the text differs, so an unchanged choice leaves the file
        ' alone.
        If power.pic_edit_soft <> edit_pic_software.Text Then
            power.pic_edit_soft = edit_pic_software.Text
            ' Kept in lib.ini, as picEdit does when the software is first chosen.
            power.WriteINI("SYSTEM", "pic_edit_soft", power.pic_edit_soft, power.iniPath)
        End If

        ' Row 0 gets the same values just put into cut and power, so the in-memory settings and
        ' the saved table agree. Options from img_auto_size_bg_color onward have no cut or power
        ' copy and go straight from their controls into the table.
        set_system_set("out_file_encode", cut.out_file_encode)
        set_system_set("out_format", cut.out_format)
        set_system_set("out_css_in", power.out_css_in)
        set_system_set("txt_fontcolor", cut.txt_fontcolor)
        set_system_set("txt_bgcolor", cut.txt_bgcolor)
        set_system_set("background_image", cut.background_image)
        set_system_set("background_position", cut.background_position)
        set_system_set("background_repeat", cut.background_repeat)
        set_system_set("site_path", power.site_path)
        set_system_set("css_file", cut.css_file)
        set_system_set("css_link_create", IIf(css_link_create.Checked, "1", "0"))
        set_system_set("css_link_normal", cut.css_link_normal)
        set_system_set("css_link_visited", cut.css_link_visited)
        set_system_set("css_link_hover", cut.css_link_hover)
        set_system_set("css_link_active", cut.css_link_active)
        set_system_set("css_text_decoration", cut.css_text_decoration)
        set_system_set("css_links", cut.css_links)
        set_system_set("color_cut", power._color_cut)
        set_system_set("color_help_line", power._color_help_line)
        set_system_set("color_area_select", power._color_area_select)
        set_system_set("color_cut_selected", power._color_cut_selected)
        set_system_set("color_cut_normal", power._color_cut_normal)
        set_system_set("color_ul", power._color_ul)
        set_system_set("color_li", power._color_li)
        set_system_set("css_body", cut.css_body)
        set_system_set("css_body_create", cut.css_body_create)
        set_system_set("img_auto_size_bg_color", img_auto_size_bg_color.color)
        set_system_set("title", title.Text)
        set_system_set("keyword", keyword.Text)
        set_system_set("description", description.Text)
        ' The numeric value is stored as its string form, for example 12 becomes "12".
        set_system_set("font_size", font_size.Value.ToString)
        set_system_set("font_family", font_family.Text)
        set_system_set("js_file", js_file.Text)
        set_system_set("pre_load_pics", pre_load_pics.Text)
        set_system_set("path_is_absolute", IIf(path_is_absolute.Checked, "1", "0"))
        set_system_set("out_path", out_path.Text)
        set_system_set("site_url", site_url.Text)
        set_system_set("css_sprite", IIf(css_sprite.Checked, "1", "0"))
        set_system_set("ul_li_no_name", IIf(ul_li_no_name.Checked, "1", "0"))
        set_system_set("html_include", IIf(html_include1.Checked, "1", "0"))
        set_system_set("ie6_png", IIf(ie6_png.Checked, "1", "0"))
        ' The form closes only after every write above. Button2 closes without any of them, but
        ' options_changed may already have written out_format, css_body and css_links to the
        ' table.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes one option into row 0 of dt_system_set.
    ''' </summary>
    Private Sub set_system_set(ByVal field As String, ByVal value As Object)
        ' Row 0 must exist, and field must be a column of dt_system_set; otherwise the indexer
        ' throws and Confirm stops partway through its writes.
        dt_system_set.Rows(0).Item(field) = value
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' css_file has no TextChanged handler in this class, so clearing it only changes the box
        ' until Confirm.
        css_file.Text = ""
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Clearing the text raises background_image.TextChanged, so body_changed rebuilds the body
        ' CSS through create_body.
        background_image.Text = ""
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' With an empty site_path, the dialog keeps whatever SelectedPath it already had.
        If power.site_path <> "" Then FolderBrowserDialog1.SelectedPath = power.site_path
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the text box changes here; power.site_path is updated only by Confirm.
            txt_site_path.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Picks a file under the site folder and returns its address relative to the site root, as
    ''' dlg_js_action does for images: "C:\site\css\a.css" with site_path "C:\site" gives "css/a.css".
    ''' </summary>
    Private Function select_site_file(ByVal filter As String) As String
        ' FileName is cleared so an earlier pick is not offered again.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = filter
        OpenFileDialog1.InitialDirectory = power.site_path
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return OpenFileDialog1.FileName.Replace(os_path(power.site_path & "\"), "").Replace("\", "/")
        End If
        ' Nothing on cancel lets callers tell it apart from a chosen file and leave their box
        ' unchanged.
        Return Nothing
    End Function

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim f As String = select_site_file("CSS(*.css)|*.css")
        If f IsNot Nothing Then css_file.Text = f
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim f As String = select_site_file("All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png)|*.jpg;*.jpeg;*.bmp;*.gif;*.png")
        ' Setting the text also runs body_changed, so the body CSS follows the new image.
        If f IsNot Nothing Then background_image.Text = f
    End Sub

    ''' <summary>
    ''' Add: a common name of the chosen classification (DIV or Control) goes into names.dt_name;
    ''' Save writes the table to names.xml.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' The typed value is passed as both the second and third arguments. The row exists only in
        ' memory until Button9 saves.
        names.add(name_type.Text, name_value.Text, name_value.Text)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The check covers an empty grid. The deletion is made through the bound row view, so it
        ' reaches dt_name and is written only by Button9.
        If DataGridView1.CurrentRow IsNot Nothing Then CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Delete()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Cell edits still open in the grid are committed to dt_name first.
        DataGridView1.EndEdit()
        Me.BindingContext(names.dt_name).EndCurrentEdit()
        ' save_array runs after both commits, so an edit still being typed is included in the
        ' file.
        names.save_array()
    End Sub

    Private Sub links_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles css_link_create.CheckedChanged, text_decoration.SelectedIndexChanged, _
            link_normal.ColorChange, link_visited.ColorChange, link_hover.ColorChange, link_active.ColorChange
        ' Any of the six link controls re-runs create_links. This handler has no init check, so it
        ' also runs while Load fills those controls.
        create_links()
    End Sub

    Private Sub body_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles css_body_create.CheckedChanged, background_image.TextChanged, _
            background_position.SelectedIndexChanged, background_repeat.SelectedIndexChanged, txt_fontcolor.ColorChange, txt_bgcolor.ColorChange
        ' Any of these six controls re-runs create_body, again without an init check.
        create_body()
    End Sub

    ''' <summary>
    ''' The JPG output format and the hand-edited CSS texts go where Confirm writes them; while Load
    ''' fills the controls (init still False) nothing is written.
    ''' </summary>
    Private Sub options_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_jpg.CheckedChanged, css_body.TextChanged, css_links.TextChanged
        ' options_changed is also raised while Load fills the controls, and init keeps those fills
        ' from writing to the table.
        If Not init Then Return
        ' Only rb_jpg's CheckedChanged is wired here. Choosing gif or png reaches cut.out_format
        ' only on Confirm, and unchecking jpg leaves the format as it was.
        If rb_jpg.Checked Then cut.out_format = "jpg"
        ' Both CSS texts are copied whichever of the three controls raised the event.
        cut.css_body = css_body.Text
        cut.css_links = css_links.Text
        ' These three go into row 0 at once, so they are already in the table even if the form is
        ' closed with Button2.
        set_system_set("out_format", cut.out_format)
        set_system_set("css_body", cut.css_body)
        set_system_set("css_links", cut.css_links)
    End Sub

End Class
