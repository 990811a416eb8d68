' Holds the settings form: it loads stored settings into its controls and builds CSS text for
' links and the page body from the values in those controls. The load handler reads from cut,
' power, dt_system_set and several shared values, and it keeps init False until the last control
' is filled. create_links and create_body check init first, so any call made while loading is
' running returns without changing the CSS boxes. Once init is True, each of these methods
' rebuilds its text from the current controls and writes it to css_links or css_body. If the
' matching create checkbox is off, it clears that box instead.
Partial Public Class systemSet
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PictureBox38 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox37 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox36 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox34 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox33 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox31 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox39 As System.Windows.Forms.PictureBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' AutoGenerateColumns is set False in the load handler, so the grid shows only declared
    ''' columns like these, not one column for every field of the bound table.
    ''' </summary>
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 分类 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 值 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Builds the four anchor rules in link, visited, hover, active order. These selectors have
    ''' equal specificity, so a later rule overrides an earlier one, and hover and active only take
    ''' effect because they come last. Colours come from the four link pickers. The text_decoration
    ''' index picks the underline pattern: 0 leaves decoration out, 1 underlines every state, 2
    ''' underlines none, 3 underlines only on hover, and 4 underlines every state except hover.
    ''' </summary>
    Public Sub create_links()
        ' init is False while the load handler copies stored values into controls, so the saved
        ' css_links text is not replaced by text generated from controls that are only half
        ' filled.
        If Not init Then Return
        Dim str As String = ""
        ' When the checkbox is on but the decoration index is outside 0 to 4, for example -1 with
        ' nothing selected, no Case matches and str stays empty, so the box ends up cleared.
        If css_link_create.Checked = True Then
            Dim ul As String = ""
            Select Case text_decoration.SelectedIndex
                Case 0
                    str = ""
                    str += "a:link {" & NL
                    str += "	color: " & link_normal.color & ";" & NL
                    str += "}" & NL
                    str += "a:visited {" & NL
                    str += "	color: " & link_visited.color & ";" & NL
                    str += "}" & NL
                    str += "a:hover {" & NL
                    str += "	color: " & link_hover.color & ";" & NL
                    str += "}" & NL
                    str += "a:active {" & NL
                    str += "	color: " & link_active.color & ";" & NL
                    str += "}" & NL
                Case 1
                    str = ""
                    str += "a:link {" & NL
                    str += "	color: " & link_normal.color & ";" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "}" & NL
                    str += "a:visited {" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "	color: " & link_visited.color & ";" & NL
                    str += "}" & NL
                    str += "a:hover {" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "	color: " & link_hover.color & ";" & NL
                    str += "}" & NL
                    str += "a:active {" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "	color: " & link_active.color & ";" & NL
                    str += "}" & NL
                Case 2
                    str = ""
                    str += "a:link {" & NL
                    str += "	color: " & link_normal.color & ";" & NL
                    str += "	text-decoration: none;" & NL
                    str += "}" & NL
                    str += "a:visited {" & NL
                    str += "	text-decoration: none;" & NL
                    str += "	color: " & link_visited.color & ";" & NL
                    str += "}" & NL
                    str += "a:hover {" & NL
                    str += "	text-decoration: none;" & NL
                    str += "	color: " & link_hover.color & ";" & NL
                    str += "}" & NL
                    str += "a:active {" & NL
                    str += "	text-decoration: none;" & NL
                    str += "	color: " & link_active.color & ";" & NL
                    str += "}" & NL
                Case 3
                    str = ""
                    str += "a:link {" & NL
                    str += "	color: " & link_normal.color & ";" & NL
                    str += "	text-decoration: none;" & NL
                    str += "}" & NL
                    str += "a:visited {" & NL
                    str += "	text-decoration: none;" & NL
                    str += "	color: " & link_visited.color & ";" & NL
                    str += "}" & NL
                    str += "a:hover {" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "	color: " & link_hover.color & ";" & NL
                    str += "}" & NL
                    str += "a:active {" & NL
                    str += "	text-decoration: none;" & NL
                    str += "	color: " & link_active.color & ";" & NL
                    str += "}" & NL
                Case 4
                    str = ""
                    str += "a:link {" & NL
                    str += "	color: " & link_normal.color & ";" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "}" & NL
                    str += "a:visited {" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "	color: " & link_visited.color & ";" & NL
                    str += "}" & NL
                    str += "a:hover {" & NL
                    str += "	text-decoration: none;" & NL
                    str += "	color: " & link_hover.color & ";" & NL
                    str += "}" & NL
                    str += "a:active {" & NL
                    str += "	text-decoration: underline;" & NL
                    str += "	color: " & link_active.color & ";" & NL
                    str += "}" & NL
            End Select
            ' The generated text replaces the whole box, so any hand edits made in css_links are
            ' lost each time this runs.
            css_links.Text = str
        Else
            css_links.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Builds a body rule, a form rule and a shared font rule from the font, colour and background
    ''' controls, then writes them to css_body. It follows the same init guard and checkbox
    ''' behaviour as create_links.
    ''' </summary>
    Public Sub create_body()
        If Not init Then Return
        If css_body_create.Checked = True Then
            Dim str As String = ""
            str += "body{" & NL
            str += "      padding:0px;" & NL
            str += "      margin:0px;" & NL
            ' The numeric value is followed directly by px, so a value of 12 produces "font-size:
            ' 12px;".
            str += "      font-size: " & font_size.Value & "px;" & NL
            ' Trailing semicolons are trimmed before one is added back. A family typed as "Arial;"
            ' therefore becomes "font-family:Arial;" rather than ending in a doubled semicolon.
            str += "      font-family:" & font_family.Text.TrimEnd(";"c) & ";" & NL
            str += "      color:" & txt_fontcolor.color & ";" & NL
            str += "      line-height:150%;" & NL
            str += "      background-color:" & txt_bgcolor.color & ";" & NL
            ' The image path is written into url() unquoted and exactly as typed. An empty box
            ' leaves out background-image entirely.
            If background_image.Text <> "" Then
                str += "      background-image: url(" & background_image.Text & ");" & NL
            End If
            ' Matching is done on the displayed text. "--Select--" and any unlisted text add
            ' nothing, so the browser default position applies.
            Select Case background_position.Text
                Case "--Select--"
                Case "left"
                    str += "      background-position:left;" & NL
                Case "center"
                    str += "      background-position:center;" & NL
                Case "right"
                    str += "      background-position:right;" & NL
                Case "top"
                    str += "      background-position:top;" & NL
                Case "bottom"
                    str += "      background-position:bottom;" & NL
            End Select
            ' Works the same way as the position block: only the four listed repeat values produce
            ' a declaration.
            Select Case background_repeat.Text

                Case "--Select--"
                Case "no-repeat"
                    str += "      background-repeat: no-repeat;" & NL
                Case "repeat"
                    str += "      background-repeat: repeat;" & NL
                Case "repeat-x"
                    str += "      background-repeat: repeat-x;" & NL
                Case "repeat-y"
                    str += "      background-repeat: repeat-y;" & NL
            End Select
            str += "}" & NL
            str += "form{" & NL
            str += "	margin:0px;" & NL
            str += "	padding:0px;" & NL
            str += "}" & NL
            ' Repeats the size, family and line height on these elements so they get the same font
            ' settings as the body itself.
            str += "body, table, tr, td, div, span {" & NL
            str += "	font-size:" & font_size.Value & "px;" & NL
            str += "  font-family:" & font_family.Text.TrimEnd(";"c) & ";" & NL
            str += "	line-height:150%;	" & NL
            str += "}" & NL
            css_body.Text = str
        Else
            css_body.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Fills every control from stored settings. init is set False first and True only at the end,
    ''' so the text restored into css_links and css_body is the saved text, not regenerated text.
    ''' </summary>
    Private Sub systemSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DataGridView1.AutoGenerateColumns = False
        init = False
        ' The "normal" and "deluxe" values hide the same four buttons. Any other value leaves them
        ' as the designer set them.
        If copyright_type = "normal" Then
            Button17.Visible = False
            Button20.Visible = False
            Button22.Visible = False
            Button23.Visible = False
        End If
        If copyright_type = "deluxe" Then
            Button17.Visible = False
            Button20.Visible = False
            Button22.Visible = False
            Button23.Visible = False
        End If

        ' These defaults are set before the stored values are read. The Select blocks below then
        ' set them again, falling back to index 0 for unknown text.
        background_position.SelectedIndex = 0
        background_repeat.SelectedIndex = 0
        ' Any stored encoding other than "utf8", including an empty value, selects the gb2312
        ' option.
        If out_file_encode = "utf8" Then
            rb_utf8.Checked = True
        Else
            rb_gb2312.Checked = True
        End If
        ' Only the listed values check a radio button. An unrecognised value leaves the radio
        ' buttons in their designer state.
        If out_format = "jpg" Then rb_jpg.Checked = True
        If out_format = "gif" Then rb_gif.Checked = True
        If out_format = "png" Then rb_png.Checked = True
        If out_css_in = "1" Then rb_in_file.Checked = True
        If out_css_in = "2" Then rb_in_images.Checked = True
        If out_css_in = "3" Then rb_in_css.Checked = True
        If out_css_in = "4" Then rb_in_div.Checked = True
        txt_fontcolor.color = cut.txt_fontcolor
        txt_bgcolor.color = cut.txt_bgcolor
        background_image.Text = cut.background_image

        ' Turns the stored text into a combo index. Index 1 is left through 5 for bottom, so the
        ' combo items must stay in that order for create_body's text match to read back the same
        ' value.
        Select Case cut.background_position
            Case "--Select--"
                background_position.SelectedIndex = 0
            Case "left"
                background_position.SelectedIndex = 1
            Case "center"
                background_position.SelectedIndex = 2
            Case "right"
                background_position.SelectedIndex = 3
            Case "top"
                background_position.SelectedIndex = 4
            Case "bottom"
                background_position.SelectedIndex = 5
            Case Else
                background_position.SelectedIndex = 0
        End Select
        Select Case cut.background_repeat
            Case "--Select--"
                background_repeat.SelectedIndex = 0
            Case "no-repeat"
                background_repeat.SelectedIndex = 1
            Case "repeat"
                background_repeat.SelectedIndex = 2
            Case "repeat-x"
                background_repeat.SelectedIndex = 3
            Case "repeat-y"
                background_repeat.SelectedIndex = 4
            Case Else
                background_repeat.SelectedIndex = 0
        End Select

        txt_site_path.Text = site_path
        css_file.Text = cut.css_file
        name_type.SelectedIndex = 0
        DataGridView1.DataSource = names.dt_name
        ' Boolean settings are stored as the string "1". Any other value, empty included, unchecks
        ' the box.
        If cut.css_link_create = "1" Then
            css_link_create.Checked = True
        Else
            css_link_create.Checked = False
        End If
        link_normal.color = cut.css_link_normal
        link_visited.color = cut.css_link_visited
        link_hover.color = cut.css_link_hover
        link_active.color = cut.css_link_active
        ' The stored value sets the decoration index directly. An index outside the combo's item
        ' range makes SelectedIndex throw ArgumentOutOfRangeException.
        text_decoration.SelectedIndex = cut.css_text_decoration
        ' Restores the saved link CSS as it was stored, so hand edits survive reopening the form.
        css_links.Text = cut.css_links
        ' Every later read from dt_system_set uses Rows(0), so the table must have at least one
        ' row. If it is empty, Rows(0) throws.
        img_auto_size_bg_color.color = dt_system_set.Rows(0).Item("img_auto_size_bg_color")
        color_cut.color = power._color_cut
        color_help_line.color = power._color_help_line
        color_area_select.color = power._color_area_select
        color_cut_selected.color = power._color_cut_selected
        color_cut_normal.color = power._color_cut_normal
        color_ul.color = power._color_ul
        color_li.color = power._color_li

        css_body.Text = cut.css_body
        If cut.css_body_create = "1" Then
            css_body_create.Checked = True
        Else
            css_body_create.Checked = False
        End If
        ' These string assignments convert the cell value implicitly, so a DBNull cell would throw
        ' here. The flag checks below call ToString instead, which turns DBNull into an empty
        ' string and so an unchecked box.
        title.Text = dt_system_set.Rows(0).Item("title")
        keyword.Text = dt_system_set.Rows(0).Item("keyword")
        description.Text = dt_system_set.Rows(0).Item("description")
        font_size.Value = dt_system_set.Rows(0).Item("font_size")
        font_family.Text = dt_system_set.Rows(0).Item("font_family")
        js_file.Text = dt_system_set.Rows(0).Item("js_file")
        pre_load_pics.Text = dt_system_set.Rows(0).Item("pre_load_pics")

        ' A value of "1" checks the box. Anything else, including an empty or DBNull cell,
        ' unchecks it.
        If dt_system_set.Rows(0).Item("path_is_absolute").ToString = "1" Then
            path_is_absolute.Checked = True
        Else
            path_is_absolute.Checked = False
        End If

        out_path.Text = dt_system_set.Rows(0).Item("out_path")
        site_url.Text = dt_system_set.Rows(0).Item("site_url")

        If dt_system_set.Rows(0).Item("css_sprite").ToString = "1" Then
            css_sprite.Checked = True
        Else
            css_sprite.Checked = False
        End If

        edit_pic_software.Text = pic_edit_soft

        If dt_system_set.Rows(0).Item("ul_li_no_name").ToString = "1" Then
            ul_li_no_name.Checked = True
        Else
            ul_li_no_name.Checked = False
        End If


        ' The two html_include buttons act as a pair. "1" selects the first, and any other value
        ' selects the second.
        If dt_system_set.Rows(0).Item("html_include").ToString = "1" Then
            html_include1.Checked = True
        Else
            html_include2.Checked = True
        End If

        If dt_system_set.Rows(0).Item("ie6_png").ToString = "1" Then
            ie6_png.Checked = True
        Else
            ie6_png.Checked = False
        End If
        ' Set last, so that only later user changes trigger CSS regeneration.
        init = True

    End Sub
End Class
