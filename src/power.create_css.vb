' Turns a table of slice rows into stylesheet text: one rule per output slice, plus link-state,
' swf-switch and current-link rules. When sprites are enabled it also copies slice pixels into
' shared sprite images. create_css walks the rows in order and builds a selector for each one. It
' collects the declarations in CSS_css, writes a flattened copy back to dt through update_dt, and
' appends the finished blocks to out_css. It reads and writes module-level state, including
' is_out_cancel, repeat_level, div_name, dt, dt_system_set and out_bgs, so sprite offsets carry
' over from row to row and from call to call. out_bgs.dt_tj and out_bgs.out_img_array must already
' hold the sprite rows and images, because background rows index into them; tab containers recurse
' into create_css for their child items.
Partial Public Module power
    ''' <summary>
    ''' Returns the accumulated CSS text. It returns an empty string when a size check or an earlier
    ''' cancel stops output, and the message text "Not set sliding door content" when a tab row has
    ''' no captions. pic is the full source image that sprite pieces are cut from; lbl and pb only
    ''' report progress.
    ''' </summary>
    Public Function create_css(ByVal pic As Image, ByVal tmp_dt As DataTable, ByVal lbl As Label, ByVal pb As ProgressBar) As String
        '生成配置好的css代码
        Dim out_css As String
        ' out_css grows across the whole loop and is also what the duplicate-selector check
        ' searches, so it must start empty for each call.
        out_css = ""
        pb.Minimum = 0
        ' The bar's range equals the row count and Value is set to the zero-based index, so it
        ' stays below Maximum inside the loop; with 5 rows it shows 0 through 4.
        pb.Maximum = tmp_dt.Rows.Count
        For i = 0 To tmp_dt.Rows.Count - 1
            Dim sdr As DataRow
            ' Only rows with is_out_div "1" produce CSS; the loop still visits every other row but
            ' emits nothing for it.
            If tmp_dt.Rows(i).Item("is_out_div").ToString = "1" Then

                ' The label shows a one-based counter over all rows, including skipped ones; the
                ' third row of 10 reads "Now generating 3/10".
                lbl.Text = "Now generating " & (i + 1) & "/" & tmp_dt.Rows.Count
                Try
                    If i < pb.Maximum Then
                        pb.Value = i
                    End If
                Catch ex As Exception
                End Try
                ' DoEvents lets the form repaint the label and bar, because this loop runs on the
                ' UI thread and can take a long time when sprites are drawn.
                Application.DoEvents()
                ' A zero or negative width or height shows a message naming the slice and raises
                ' the module-level cancel flag. Both checks run, so a slice failing both shows two
                ' messages before returning.
                If tmp_dt.Rows(i).Item("w") <= 0 Then
                    MessageBox.Show("The width of slice is 0 or negative, please check the slice named as :" & tmp_dt.Rows(i).Item("name").ToString & "!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    is_out_cancel = True
                End If
                If tmp_dt.Rows(i).Item("h") <= 0 Then
                    MessageBox.Show("The height of slice is 0 or negative, please check the slice named as :" & tmp_dt.Rows(i).Item("name").ToString & "!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    is_out_cancel = True
                End If
                ' is_out_cancel is module state, so a flag raised here or by other code makes this
                ' call return an empty string at the first output row, discarding the CSS gathered
                ' so far.
                If is_out_cancel = True Then
                    Return ""
                End If
                Application.DoEvents()
                ' repeat_level is module-level and is reset to zero before each output row is
                ' processed.
                repeat_level = 0
                Dim classname As String
                classname = ""
                Dim up_data_top_num As Integer
                ' get_up_data_top_num decides the selector form: above 1 always gives a plain
                ' class selector; otherwise css_name_style chooses between an ID and a class.
                up_data_top_num = get_up_data_top_num(tmp_dt, tmp_dt.Rows(i))
                If up_data_top_num > 1 Then
                    ' Numeric names are prefixed with div_name and an underscore; for example,
                    ' name 7 with div_name top gives .top_7, while a name such as banner stays
                    ' .banner.
                    If Not IsNumeric(tmp_dt.Rows(i).Item("name")) Then
                        classname = classname & "." & tmp_dt.Rows(i).Item("name")
                    Else
                        classname = classname & "." & div_name & "_" & tmp_dt.Rows(i).Item("name")
                    End If
                Else
                    Dim name As String
                    name = ""
                    If IsNumeric(tmp_dt.Rows(i).Item("name").ToString) Then
                        name = div_name & "_" & tmp_dt.Rows(i).Item("name")
                    Else
                        name = tmp_dt.Rows(i).Item("name")
                    End If
                    ' css_name_style "ID" selects "#". Any other value, including empty, selects
                    ' "."; so numeric name 3 under div_name top with ID style becomes #top_3.
                    If tmp_dt.Rows(i).Item("css_name_style").ToString = "ID" Then
                        name = "#" & name
                    Else
                        name = "." & name
                    End If
                    ' When the system setting ul_li_no_name is "1", list rows drop their own name.
                    ' Type 1 uses the parent selector from get_ul_up_css_name plus " ul", and type
                    ' 2 uses get_li_up_css_name plus " ul li".
                    If dt_system_set.Rows(0).Item("ul_li_no_name") = "1" And (tmp_dt.Rows(i).Item("type").ToString = "1" Or tmp_dt.Rows(i).Item("type").ToString = "2") Then
                        If tmp_dt.Rows(i).Item("type").ToString = "1" Then
                            classname = classname & get_ul_up_css_name(tmp_dt.Rows(i)) & " ul"
                        End If
                        If tmp_dt.Rows(i).Item("type").ToString = "2" Then
                            classname = classname & get_li_up_css_name(tmp_dt.Rows(i)) & " ul li"
                        End If
                    Else
                        classname = classname & name
                    End If
                End If
                ' A rule is written only if out_css does not already contain the selector followed
                ' by "{", so when several rows share a selector only the first produces
                ' declarations.
                If out_css.IndexOf(classname & "{") = -1 Then

                    Dim up_width_and_height As String
                    ' get_up_width_and_height returns "flag|width|height". When the flag is "1",
                    ' the slice is clamped to those limits: "1|80|60" with w 100 and h 50 gives
                    ' width 80 and height 50.
                    up_width_and_height = get_up_width_and_height(dt, tmp_dt.Rows(i))
                    Dim up_width_and_height_data As String()
                    up_width_and_height_data = up_width_and_height.Split("|")
                    Dim this_width As Integer
                    this_width = tmp_dt.Rows(i).Item("w")
                    Dim this_height As Integer
                    this_height = tmp_dt.Rows(i).Item("h")
                    If up_width_and_height_data(0) = "1" Then
                        If this_width > up_width_and_height_data(1) Then
                            this_width = up_width_and_height_data(1)
                        End If
                        If this_height > up_width_and_height_data(2) Then
                            this_height = up_width_and_height_data(2)
                        End If
                    End If
                    ' Type 12 rows open no plain block here; their declarations are emitted later
                    ' under the :link, :visited, :hover and :active selectors.
                    If tmp_dt.Rows(i).Item("type").ToString <> "12" Then
                        out_css &= classname & "{" & NL
                    End If
                    Dim CSS_css As String
                    CSS_css = ""
                    ' A w_100 value other than "0" gives width:100%. With w_100 "0", w_auto "1"
                    ' emits no width at all; otherwise the pixel width is written.
                    If tmp_dt.Rows(i).Item("w_100") = "0" Then
                        If tmp_dt.Rows(i).Item("w_auto") = "1" Then
                        Else
                            ' A set border width is subtracted twice, once for each side, so the
                            ' box plus its borders keeps the slice size; w 100 with border 2 gives
                            ' width:96px.
                            If tmp_dt.Rows(i).Item("border_width").ToString <> "" And tmp_dt.Rows(i).Item("border_width").ToString > "0" Then
                                CSS_css = CSS_css & "    width:" & this_width - tmp_dt.Rows(i).Item("border_width") * 2 & "px;" & NL
                            Else
                                CSS_css = CSS_css & "    width:" & this_width & "px;" & NL
                            End If
                        End If
                    Else
                        CSS_css = CSS_css & "    width:100%;" & NL
                    End If
                    ' Height is written only for fixed-height rows that include no file and are
                    ' not data banners. Borders are subtracted the same way as for width, e.g. h
                    ' 40 with border 1 gives height:38px.
                    If tmp_dt.Rows(i).Item("h_auto") = "0" And tmp_dt.Rows(i).Item("include_file").ToString = "" And Not tmp_dt.Rows(i).Item("is_data_banner").ToString = "1" Then
                        If tmp_dt.Rows(i).Item("border_width").ToString <> "" And tmp_dt.Rows(i).Item("border_width").ToString <> "0" Then
                            CSS_css = CSS_css & "    height:" & this_height - tmp_dt.Rows(i).Item("border_width") * 2 & "px;" & NL
                        Else
                            CSS_css = CSS_css & "    height:" & this_height & "px;" & NL
                        End If
                        ' A slice shorter than its font size gets font-size:1px; for example, h 8
                        ' with font_size 12 adds it.
                        If tmp_dt.Rows(i).Item("h") < tmp_dt.Rows(i).Item("font_size").ToString Then
                            CSS_css = CSS_css & "    font-size:1px;" & NL
                        End If

                    End If
                    ' Each padding is written only when it is set and above zero. The shorthand
                    ' comes before the side-specific values, so a side value overrides the
                    ' shorthand for that side.
                    If tmp_dt.Rows(i).Item("padding").ToString <> "" AndAlso tmp_dt.Rows(i).Item("padding") > 0 Then
                        CSS_css = CSS_css & "    padding:" & tmp_dt.Rows(i).Item("padding") & "px;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("padding_left").ToString <> "" AndAlso tmp_dt.Rows(i).Item("padding_left") > 0 Then
                        CSS_css = CSS_css & "    padding-left:" & tmp_dt.Rows(i).Item("padding_left") & "px;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("padding_right").ToString <> "" AndAlso tmp_dt.Rows(i).Item("padding_right") > 0 Then
                        CSS_css = CSS_css & "    padding-right:" & tmp_dt.Rows(i).Item("padding_right") & "px;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("padding_top").ToString <> "" AndAlso tmp_dt.Rows(i).Item("padding_top") > 0 Then
                        CSS_css = CSS_css & "    padding-top:" & tmp_dt.Rows(i).Item("padding_top") & "px;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("padding_bottom").ToString <> "" AndAlso tmp_dt.Rows(i).Item("padding_bottom") > 0 Then
                        CSS_css = CSS_css & "    padding-bottom:" & tmp_dt.Rows(i).Item("padding_bottom") & "px;" & NL
                    End If
                    ' Form controls, data lists, repeaters, scroll rows and move rows clip their
                    ' content. Otherwise, a top-level auto-height row gets overflow:auto followed
                    ' by hidden on both axes, and the later axis rules take precedence.
                    If tmp_dt.Rows(i).Item("is_textbox").ToString = "1" Or tmp_dt.Rows(i).Item("is_combox").ToString = "1" Or tmp_dt.Rows(i).Item("is_button_img").ToString = "1" Or tmp_dt.Rows(i).Item("is_data_list").ToString = "1" Or tmp_dt.Rows(i).Item("is_data_repeater").ToString = "1" Or tmp_dt.Rows(i).Item("is_scroll").ToString = "1" Or tmp_dt.Rows(i).Item("is_control_move").ToString = "1" Then
                        CSS_css = CSS_css & "    overflow:hidden;" & NL
                    ElseIf tmp_dt.Rows(i).Item("level") = 1 And tmp_dt.Rows(i).Item("h_auto").ToString = "1" Then
                        CSS_css = CSS_css & "    overflow:auto;" & NL
                        CSS_css = CSS_css & "    overflow-y:hidden;" & NL
                        CSS_css = CSS_css & "    overflow-x:hidden;" & NL
                    End If
                    ' scroll_style rules are appended after the overflow rules above, so they
                    ' override them for the chosen axis; "Both" sets scroll on both axes.
                    If tmp_dt.Rows(i).Item("scroll_style") = "Horizontal" Then
                        CSS_css = CSS_css & "    overflow-x:scroll;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("scroll_style") = "Vertical" Then
                        CSS_css = CSS_css & "    overflow-y:scroll;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("scroll_style") = "Both" Then
                        CSS_css = CSS_css & "    overflow:scroll;" & NL
                    End If
                    ' Clearing applies to top-level rows and to direct "2" rows whose parent has
                    ' more cuts, as reported by check_up_have_more_cut, unless the row floats left
                    ' or right.
                    If (tmp_dt.Rows(i).Item("level").ToString = "1") Or (tmp_dt.Rows(i).Item("direct").ToString = "2" And check_up_have_more_cut(dt, tmp_dt.Rows(i)) = True And tmp_dt.Rows(i).Item("float") <> "left" And tmp_dt.Rows(i).Item("float") <> "right") Then
                        CSS_css = CSS_css & "    clear:both;" & NL
                    End If

                    ' Type 3 rows get the Mozilla inline-box display value before the general
                    ' display rules below.
                    If tmp_dt.Rows(i).Item("type").ToString = "3" Then
                        CSS_css = CSS_css & "     display:-moz-inline-box;" & NL
                    End If
                    ' get_margin builds the margin declarations from the row, its parent id upid
                    ' and its direct value; its text is appended as is.
                    CSS_css = CSS_css & get_margin(tmp_dt, tmp_dt.Rows(i), tmp_dt.Rows(i).Item("upid"), tmp_dt.Rows(i).Item("direct").ToString)
                    ' Only "left" and "right" produce a float here; any other non-empty float
                    ' value emits nothing.
                    If tmp_dt.Rows(i).Item("float") <> "" Then
                        Select Case tmp_dt.Rows(i).Item("float")
                            Case "left"
                                CSS_css = CSS_css & "    float:left;" & NL
                            Case "right"
                                CSS_css = CSS_css & "    float:right;" & NL
                        End Select
                    End If
                    ' Child rows laid out with direct "1", or whose parent passes
                    ' top_div_data_top_num_not_is_zero, float left unless a float is set and
                    ' display inline. Other child rows use inline-block. Top-level rows get
                    ' display:none only when hidden; display "1" means visible in every branch.
                    If tmp_dt.Rows(i).Item("level") > 1 And (tmp_dt.Rows(i).Item("direct").ToString = "1" Or top_div_data_top_num_not_is_zero(dt, tmp_dt.Rows(i).Item("upid"))) Then
                        If tmp_dt.Rows(i).Item("float").ToString = "" Then
                            CSS_css = CSS_css & "    float:left;" & NL
                        End If
                        If tmp_dt.Rows(i).Item("display") = "1" Then
                            CSS_css = CSS_css & "    display:inline;" & NL
                        Else
                            CSS_css = CSS_css & "    display:none;" & NL
                        End If
                    ElseIf tmp_dt.Rows(i).Item("level") > 1 Then
                        If tmp_dt.Rows(i).Item("display") = "1" Then
                            CSS_css = CSS_css & "    display:inline-block;" & NL
                        Else
                            CSS_css = CSS_css & "    display:none;" & NL
                        End If
                    Else
                        If tmp_dt.Rows(i).Item("display") <> "1" Then
                            CSS_css = CSS_css & "    display:none;" & NL
                        End If
                    End If
                    ' Ensures a top-level row carries a clear declaration. It checks the text
                    ' already built, so a clear written by the earlier rule is not repeated.
                    If tmp_dt.Rows(i).Item("level") = 1 And CSS_css.IndexOf("clear") = -1 Then
                        CSS_css = CSS_css & "    clear:both;" & NL
                    End If
                    ' Child rows with direct "0", or with position set to absolute, are taken out
                    ' of the flow.
                    If tmp_dt.Rows(i).Item("level") > 1 And (tmp_dt.Rows(i).Item("direct").ToString = "0" Or tmp_dt.Rows(i).Item("position") = "absolute") Then
                        CSS_css = CSS_css & "    position: absolute;" & NL
                    End If
                    ' Rows with special effects or menus get relative positioning.
                    If tmp_dt.Rows(i).Item("Special_effects").ToString.Trim <> "" Or tmp_dt.Rows(i).Item("is_menu").ToString.Trim = "1" Then
                        CSS_css = CSS_css & "    position: relative;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("back_ground_color").ToString <> "" Then
                        CSS_css = CSS_css & "    background-color:" & tmp_dt.Rows(i).Item("back_ground_color").ToString & ";" & NL
                    End If
                    ' Tab containers with a tab background use that value directly as the
                    ' background URL.
                    If tmp_dt.Rows(i).Item("is_html_tab") = "1" And tmp_dt.Rows(i).Item("is_html_tab_bg") <> "" Then
                        CSS_css = CSS_css & "    background-image: url(" & tmp_dt.Rows(i).Item("is_html_tab_bg") & ");" & NL
                    End If
                    ' This branch runs for rows whose background comes from the cut image:
                    ' exported, data banner, or repeated on an axis. It picks the file name,
                    ' writes the url and repeat/position rules and, in sprite mode, copies the
                    ' slice into a shared sprite image.
                    If tmp_dt.Rows(i).Item("is_bg_out") = True Or tmp_dt.Rows(i).Item("is_data_banner") = "1" Or tmp_dt.Rows(i).Item("is_bg_repert_x") = True Or tmp_dt.Rows(i).Item("is_bg_repert_y") = True Then
                        '排除不是背景的DIV
                        Dim out_bg_name As String
                        out_bg_name = ""
                        ' Finds the first out_bgs.dt_tj row whose w equals the slice's bg_width
                        ' and whose type literal pairs with x repetition. It sets
                        ' out_bgs.now_dt_tj_index, which the sprite drawing below reads.
                        If tmp_dt.Rows(i).Item("is_bg_repert_x") = True Then
                            For k = 0 To out_bgs.dt_tj.Rows.Count - 1
                                If out_bgs.dt_tj.Rows(k).Item("w") = tmp_dt.Rows(i).Item("bg_width") And out_bgs.dt_tj.Rows(k).Item("type") = "横向重复背景" Then
                                    out_bgs.now_dt_tj_index = k
                                    out_bg_name = out_bgs.dt_tj.Rows(k).Item("filename")
                                    Exit For
                                End If
                            Next
                        End If
                        ' Same lookup for y repetition, matched on bg_width and the type literal
                        ' that pairs with the y flag; a row with both flags ends up using the y
                        ' match.
                        If tmp_dt.Rows(i).Item("is_bg_repert_y") = True Then
                            For k = 0 To out_bgs.dt_tj.Rows.Count - 1
                                If out_bgs.dt_tj.Rows(k).Item("w") = tmp_dt.Rows(i).Item("bg_width") And out_bgs.dt_tj.Rows(k).Item("type") = "纵向重复背景" Then
                                    out_bgs.now_dt_tj_index = k
                                    out_bg_name = out_bgs.dt_tj.Rows(k).Item("filename")
                                    Exit For
                                End If
                            Next
                        End If
                        If tmp_dt.Rows(i).Item("is_bg_out") = True Then
                            ' Exported backgrounds 50 px or less in either dimension go into the
                            ' first dt_tj row with the small-background type literal. Larger ones
                            ' get their own file: div_name top and name banner give top_banner, a
                            ' dot and out_format.
                            If tmp_dt.Rows(i).Item("w") <= 50 Or tmp_dt.Rows(i).Item("h") <= 50 Then
                                For k = 0 To out_bgs.dt_tj.Rows.Count - 1
                                    If out_bgs.dt_tj.Rows(k).Item("type") = "不重复小背景" Then
                                        out_bgs.now_dt_tj_index = k
                                        out_bg_name = out_bgs.dt_tj.Rows(k).Item("filename")
                                        Exit For
                                    End If
                                Next
                            Else
                                out_bg_name = div_name & "_" & tmp_dt.Rows(i).Item("name") & "." & out_format
                            End If
                        End If
                        ' With sprites off, every background row uses its own per-slice file name,
                        ' replacing any sprite file chosen above.
                        If dt_system_set.Rows(0).Item("css_sprite").ToString <> "1" Then
                            '不启用css精灵
                            out_bg_name = div_name & "_" & tmp_dt.Rows(i).Item("name") & "." & out_format
                        End If
                        ' out_css_in selects the url prefix. Modes 1 and 4 write
                        ' all_path_is_absolute plus images/div_name/, and mode 2 writes
                        ' all_path_is_absolute alone. Mode 3 writes /images/div_name/ or
                        ' ../images/div_name/ depending on path_is_absolute; other values write no
                        ' background-image.
                        Select Case out_css_in
                            Case 1 '`生成的HTML中，图片路径完整
                                CSS_css = CSS_css & "    background-image: url(" & all_path_is_absolute & "images/" & div_name & "/" & out_bg_name & ");" & NL
                            Case 2 '`生成的HTML中，图片路径不含images/部分
                                CSS_css = CSS_css & "    background-image: url(" & all_path_is_absolute & "" & out_bg_name & ");" & NL
                            Case 3 '`生成的HTML中，图片按与SWF相关文件一样的路径（/images/swf_name/ 或 ../images/swf_name/)
                                If dt_system_set.Rows(0).Item("path_is_absolute").ToString = "1" Then
                                    CSS_css = CSS_css & "    background-image: url(/images/" & div_name & "/" & out_bg_name & ");" & NL
                                Else
                                    CSS_css = CSS_css & "    background-image: url(../images/" & div_name & "/" & out_bg_name & ");" & NL
                                End If
                            Case 4 '`生成的HTML中，图片按客户设置路径-设置的是protal地址
                                CSS_css = CSS_css & "    background-image: url(" & all_path_is_absolute & "images/" & div_name & "/" & out_bg_name & ");" & NL
                        End Select
                        ' "--Select--" is the unselected placeholder and emits nothing; unknown
                        ' values emit nothing as well.
                        If tmp_dt.Rows(i).Item("bg_repeat").ToString <> "" Then
                            Select Case tmp_dt.Rows(i).Item("bg_repeat").ToString
                                Case "--Select--"

                                Case "no-repeat"
                                    CSS_css = CSS_css & "    background-repeat: no-repeat;" & NL
                                Case "repeat"
                                    CSS_css = CSS_css & "    background-repeat: repeat;" & NL
                                Case "repeat-x"
                                    CSS_css = CSS_css & "    background-repeat: repeat-x;" & NL
                                Case "repeat-y"
                                    CSS_css = CSS_css & "    background-repeat: repeat-y;" & NL
                            End Select
                        End If
                        ' A non-empty bg_postion is written through the fixed list and skips
                        ' sprite placement. Only when it is empty do the flag-based repeat rules
                        ' and sprite offsets below apply.
                        If tmp_dt.Rows(i).Item("bg_postion").ToString <> "" Then
                            Select Case tmp_dt.Rows(i).Item("bg_postion").ToString
                                Case "--Select--"

                                Case "left"
                                    CSS_css = CSS_css & "    background-position:left;" & NL
                                Case "center"
                                    CSS_css = CSS_css & "    background-position:center;" & NL
                                Case "right"
                                    CSS_css = CSS_css & "    background-position:right;" & NL
                                Case "top"
                                    CSS_css = CSS_css & "    background-position:top;" & NL
                                Case "bottom"
                                    CSS_css = CSS_css & "    background-position:bottom;" & NL

                            End Select
                        Else
                            '设置是否背景重复

                            If tmp_dt.Rows(i).Item("is_bg_repert_x") = True Then
                                ' These flag-based repeat rules come after any bg_repeat value
                                ' written above, so they take precedence over it.
                                CSS_css = CSS_css & "      background-repeat: repeat-x;" & NL
                            End If
                            If tmp_dt.Rows(i).Item("is_bg_repert_y") = True Then
                                CSS_css = CSS_css & "      background-repeat: repeat-y;" & NL
                            End If
                            '精灵图计算位置
                            If dt_system_set.Rows(0).Item("css_sprite").ToString = "1" Then
                                ' x-repeat sprite piece: its width is bg_width when set, otherwise
                                ' the slice width capped at 2 px, and its height is the slice's
                                ' full height. Pieces are stacked downward in the sprite at the
                                ' current now_h.
                                If tmp_dt.Rows(i).Item("is_bg_repert_x") = True Then
                                    Dim out_bg_w As Integer
                                    Dim out_bg_h As Integer
                                    out_bg_w = tmp_dt.Rows(i).Item("w")
                                    out_bg_h = tmp_dt.Rows(i).Item("h")
                                    If tmp_dt.Rows(i).Item("bg_width").ToString <> "" Then
                                        out_bg_w = tmp_dt.Rows(i).Item("bg_width").ToString
                                    Else
                                        If out_bg_w > 2 Then

                                            out_bg_w = 2
                                        End If
                                    End If
                                    ' The first rectangle is the target area inside bmp_src and
                                    ' the second is the region of pic read at the slice's x,y. The
                                    ' call copies that slice region to the bitmap's origin at the
                                    ' same size.
                                    Dim bmp_src As New Drawing.Bitmap(out_bg_w, out_bg_h)
                                    Dim g As Graphics = Graphics.FromImage(bmp_src) '画处理图片的容器
                                    Dim sourceRectangle As New Rectangle(0, 0, out_bg_w, out_bg_h)      '新建源图的范围
                                    Dim destinationRectangle As New Rectangle(tmp_dt.Rows(i).Item("x"), tmp_dt.Rows(i).Item("y"), out_bg_w, out_bg_h)
                                    g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                                    g.DrawImage(pic, sourceRectangle, destinationRectangle, GraphicsUnit.Pixel)

                                    Dim out_bg As out_bg
                                    ' Draws into the sprite image at now_dt_tj_index, so the
                                    ' lookup above must have set that index for this row.
                                    out_bg = out_bgs.out_img_array(out_bgs.now_dt_tj_index)
                                    Dim gr As Graphics = Graphics.FromImage(out_bg.pic)
                                    Dim dp As New Point(0, out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h"))
                                    gr.DrawImage(bmp_src, dp)
                                    gr.Dispose()
                                    g.Dispose()
                                    bmp_src.Dispose()
                                    ' The negative offset points the background at this strip.
                                    ' With now_h 40 the rule reads 0px -40px, and now_h then grows
                                    ' by the slice height to 60 for h 20, so the next strip lands
                                    ' below.
                                    CSS_css = CSS_css & "    background-position:0px -" & out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h") & "px;" & NL
                                    out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h") = out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h") + tmp_dt.Rows(i).Item("h")
                                End If

                                ' y-repeat sprite piece: its width is the slice width, and its
                                ' height is bg_width when set, otherwise the slice height capped
                                ' at 2 px. Pieces are placed side by side at the current now_w.
                                If tmp_dt.Rows(i).Item("is_bg_repert_y") = True Then

                                    Dim out_bg_w As Integer
                                    Dim out_bg_h As Integer
                                    out_bg_w = tmp_dt.Rows(i).Item("w")
                                    out_bg_h = tmp_dt.Rows(i).Item("h")
                                    If tmp_dt.Rows(i).Item("bg_width").ToString <> "" Then
                                        out_bg_h = tmp_dt.Rows(i).Item("bg_width").ToString
                                    Else
                                        If out_bg_h > 2 Then
                                            out_bg_h = 2
                                        End If
                                    End If
                                    Dim bmp_src As New Drawing.Bitmap(out_bg_w, out_bg_h)
                                    Dim g As Graphics = Graphics.FromImage(bmp_src) '画处理图片的容器
                                    Dim sourceRectangle As New Rectangle(0, 0, out_bg_w, out_bg_h)      '新建源图的范围
                                    Dim destinationRectangle As New Rectangle(tmp_dt.Rows(i).Item("x"), tmp_dt.Rows(i).Item("y"), out_bg_w, out_bg_h)
                                    g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                                    g.DrawImage(pic, sourceRectangle, destinationRectangle, GraphicsUnit.Pixel)

                                    Dim out_bg As out_bg
                                    out_bg = out_bgs.out_img_array(out_bgs.now_dt_tj_index)
                                    Dim gr As Graphics = Graphics.FromImage(out_bg.pic)
                                    Dim dp As New Point(out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_w"), 0)
                                    gr.DrawImage(bmp_src, dp)
                                    gr.Dispose()
                                    g.Dispose()
                                    bmp_src.Dispose()

                                    ' With now_w 30 this writes -30px 0px, then now_w advances by
                                    ' the slice width, e.g. to 55 for w 25.
                                    CSS_css = CSS_css & "    background-position:-" & out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_w") & "px 0px;" & NL
                                    out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_w") = out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_w") + tmp_dt.Rows(i).Item("w")
                                End If
                                ' Small exported backgrounds are copied whole, right-aligned
                                ' against the sprite's width and stacked downward by now_h.
                                If tmp_dt.Rows(i).Item("is_bg_out") = True And (tmp_dt.Rows(i).Item("w") <= 50 Or tmp_dt.Rows(i).Item("h") <= 50) Then

                                    '生成小背景图来
                                    Dim out_bg_w As Integer
                                    Dim out_bg_h As Integer
                                    out_bg_w = tmp_dt.Rows(i).Item("w")
                                    out_bg_h = tmp_dt.Rows(i).Item("h")
                                    Dim bmp_src As New Drawing.Bitmap(out_bg_w, out_bg_h)
                                    Dim g As Graphics = Graphics.FromImage(bmp_src) '画处理图片的容器
                                    Dim sourceRectangle As New Rectangle(0, 0, out_bg_w, out_bg_h)      '新建源图的范围
                                    Dim destinationRectangle As New Rectangle(tmp_dt.Rows(i).Item("x"), tmp_dt.Rows(i).Item("y"), out_bg_w, out_bg_h)
                                    g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                                    g.DrawImage(pic, sourceRectangle, destinationRectangle, GraphicsUnit.Pixel)

                                    Dim out_bg As out_bg
                                    out_bg = out_bgs.out_img_array(out_bgs.now_dt_tj_index)
                                    Dim gr As Graphics = Graphics.FromImage(out_bg.pic)
                                    ' x is the sprite row's w minus the slice w: a 200-wide sprite
                                    ' and a 30-wide slice put the piece at x 170, below earlier
                                    ' pieces.
                                    Dim dp As New Point(out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("w") - tmp_dt.Rows(i).Item("w"), out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h"))
                                    gr.DrawImage(bmp_src, dp)
                                    gr.Dispose()
                                    g.Dispose()
                                    bmp_src.Dispose()
                                    ' Subtraction binds tighter than &, so the offset is computed
                                    ' before joining; the example above writes -170px followed by
                                    ' the negated now_h.
                                    CSS_css = CSS_css & "    background-position:-" & out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("w") - tmp_dt.Rows(i).Item("w") & "px -" & out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h") & "px;" & NL
                                    ' now_h advances by the slice height so the next small
                                    ' background is stacked under this one.
                                    out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h") = out_bgs.dt_tj.Rows(out_bgs.now_dt_tj_index).Item("now_h") + tmp_dt.Rows(i).Item("h")
                                End If
                            End If
                        End If
                        '排除不是背景的DIV
                    End If
                    sdr = tmp_dt.Rows(i)
                    ' A manual bg_img is used only when no background-image was written above,
                    ' together with its raw repeat and position values.
                    If CSS_css.IndexOf("background-image") = -1 And sdr("bg_img").ToString <> "" Then
                        CSS_css = CSS_css & "    background-image: url(" & sdr("bg_img") & ");" & NL
                        If sdr("bg_repeat").ToString <> "" Then
                            CSS_css = CSS_css & "    background-repeat: " & sdr("bg_repeat").ToString & ";" & NL
                        End If
                        If sdr("bg_postion").ToString <> "" Then
                            CSS_css = CSS_css & "    background-position:" & sdr("bg_postion").ToString & ";" & NL
                        End If
                    End If
                    ' Only the four listed values are mapped; any other value, including empty,
                    ' falls back to left alignment.
                    Select Case tmp_dt.Rows(i).Item("text_align").ToString
                        Case "Default"
                            CSS_css = CSS_css & "    text-align:left;" & NL
                        Case "Center"

                            CSS_css = CSS_css & "    text-align:center;" & NL
                        Case "Left"
                            CSS_css = CSS_css & "    text-align:left;" & NL
                        Case "Right"
                            CSS_css = CSS_css & "    text-align:right;" & NL
                        Case Else
                            CSS_css = CSS_css & "    text-align:left;" & NL
                    End Select
                    ' Text boxes, passwords, text areas, combos, image buttons, labels, radios and
                    ' checkboxes get no border declarations from these columns.
                    If tmp_dt.Rows(i).Item("is_textbox").ToString = "1" Or tmp_dt.Rows(i).Item("is_password").ToString = "1" Or tmp_dt.Rows(i).Item("is_textarea").ToString = "1" Or tmp_dt.Rows(i).Item("is_combox").ToString = "1" Or tmp_dt.Rows(i).Item("is_button_img").ToString = "1" Or tmp_dt.Rows(i).Item("is_label").ToString = "1" Or tmp_dt.Rows(i).Item("is_radio").ToString = "1" Or tmp_dt.Rows(i).Item("is_checkbox").ToString = "1" Then

                    Else
                        If tmp_dt.Rows(i).Item("border_color").ToString <> "" Then
                            CSS_css = CSS_css & "     border-color:" & tmp_dt.Rows(i).Item("border_color").ToString & ";" & NL
                        End If
                        If tmp_dt.Rows(i).Item("border_width").ToString <> "" Then
                            CSS_css = CSS_css & "     border-width:" & tmp_dt.Rows(i).Item("border_width").ToString & "px;" & NL
                        End If
                        If tmp_dt.Rows(i).Item("border_style").ToString <> "" Then
                            CSS_css = CSS_css & "     border-style:" & tmp_dt.Rows(i).Item("border_style") & ";" & NL
                        End If
                    End If

                    If tmp_dt.Rows(i).Item("action_click").ToString <> "" Then
                        '有事件，于是无论 是否有背景都设置pointer
                        CSS_css = CSS_css & "     cursor:pointer;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("is_bold").ToString = "1" Then
                        CSS_css = CSS_css & "     font-weight:bold;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("font_color").ToString <> "" Then
                        CSS_css = CSS_css & "     color:" & tmp_dt.Rows(i).Item("font_color") & ";" & NL
                    End If
                    ' Any value other than "100" writes the IE filter and the standard opacity,
                    ' padded to two digits: 50 gives alpha(opacity=50) and 0.50, and 5 gives 0.05.
                    If tmp_dt.Rows(i).Item("FILTER_alpha").ToString <> "100" Then
                        CSS_css = CSS_css & "     FILTER:alpha(opacity=" & tmp_dt.Rows(i).Item("FILTER_alpha") & "); -moz-opacity:0." & tmp_dt.Rows(i).Item("FILTER_alpha").ToString.PadLeft(2, "0"c) & ";opacity: 0." & tmp_dt.Rows(i).Item("FILTER_alpha").ToString.PadLeft(2, "0"c) & ";" & NL
                    End If

                    ' check_up_div_filter looks at dt for this row; when it returns True, the row
                    ' gets relative positioning.
                    If check_up_div_filter(dt, tmp_dt.Rows(i)) = True Then
                        CSS_css = CSS_css & "     position:relative;" & NL
                    End If
                    ' font-size is written only when it differs from the system default in
                    ' dt_system_set, so rows with the default size inherit it.
                    If tmp_dt.Rows(i).Item("font_size").ToString <> dt_system_set.Rows(0).Item("font_size") Then
                        CSS_css = CSS_css & "     font-size:" & tmp_dt.Rows(i).Item("font_size") & "px;" & NL
                    End If
                    ' List rows of type 1 and 2 lose their bullets, and type 1 also resets its
                    ' padding to zero.
                    If tmp_dt.Rows(i).Item("type").ToString = "1" Or tmp_dt.Rows(i).Item("type").ToString = "2" Then
                        CSS_css = CSS_css & "    list-style-type:none;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("type").ToString = "1" Then
                        CSS_css = CSS_css & "    padding:0px;" & NL
                    End If
                    If tmp_dt.Rows(i).Item("font_family").ToString <> "" Then
                        CSS_css = CSS_css & "     font-family:" & tmp_dt.Rows(i).Item("font_family").ToString & ";" & NL
                    End If
                    If tmp_dt.Rows(i).Item("line_height").ToString <> "" Then
                        CSS_css = CSS_css & "     line-height:" & tmp_dt.Rows(i).Item("line_height") & "px;" & NL
                    End If
                    ' css_other is appended verbatim, so it must already be valid declaration
                    ' text.
                    If tmp_dt.Rows(i).Item("css_other").ToString <> "" Then
                        CSS_css = CSS_css & tmp_dt.Rows(i).Item("css_other") & NL
                    End If
                    ' Stores a one-line copy in the "css" column of the dt row with this id.
                    ' Newlines are removed and four-space runs deleted, so "    width:96px;"
                    ' becomes "width:96px;".
                    update_dt(dt, tmp_dt.Rows(i).Item("id"), "css", CSS_css.Replace(NL, "").Replace("    ", ""))
                    ' Both the declarations and the closing brace are skipped for type 12,
                    ' matching the skipped opening brace above.
                    If tmp_dt.Rows(i).Item("type").ToString <> "12" Then
                        out_css = out_css & CSS_css
                    End If
                    If tmp_dt.Rows(i).Item("type").ToString <> "12" Then
                        out_css = out_css & "}" & NL & NL
                    End If

                    '-------输出交换区的代码------------------
                    If sdr("is_swf_switch").ToString = "1" Then
                        Select Case sdr("is_swf_switch_type")
                            Case "Jquery switching mode with tiny dot in lower right corner"
                                out_css = out_css & swf_jquery_right_round_dot.create_css_code(dt, sdr)
                        End Select
                    End If
                    '-------------------------------
                    If tmp_dt.Rows(i).Item("type").ToString = "12" Then
                        out_css = out_css & classname & ":link{" & NL
                        out_css = out_css & CSS_css
                        If tmp_dt.Rows(i).Item("link_normal").ToString <> "" Then
                            out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_normal") & ";" & NL
                        End If
                        ' The two hover-dependent options work by state: "Display Underline
                        ' only..." gives none here and underline in :hover, and "Hide Underline
                        ' only..." does the reverse.
                        Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                            Case "Default"

                            Case "Always with Underline"
                                out_css = out_css & "    text-decoration: underline;" & NL
                            Case "Always without Underline"
                                out_css = out_css & "    text-decoration: none;" & NL
                            Case "Display Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: none;" & NL
                            Case "Hide Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: underline;" & NL
                        End Select
                        out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_normal_other_css").ToString, "    ")
                        out_css = out_css & "}" & NL & NL
                        out_css = out_css & classname & ":visited{" & NL
                        out_css = out_css & CSS_css
                        If tmp_dt.Rows(i).Item("link_visited").ToString <> "" Then
                            out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_visited") & ";" & NL
                        End If
                        Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                            Case "Default"

                            Case "Always with Underline"
                                out_css = out_css & "    text-decoration: underline;" & NL
                            Case "Always without Underline"
                                out_css = out_css & "    text-decoration: none;" & NL
                            Case "Display Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: none;" & NL
                            Case "Hide Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: underline;" & NL
                        End Select
                        out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_visited_other_css").ToString, "    ")

                        out_css = out_css & "}" & NL & NL
                        out_css = out_css & classname & ":hover{" & NL
                        out_css = out_css & CSS_css
                        If tmp_dt.Rows(i).Item("link_hover").ToString <> "" Then
                            out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_hover") & ";" & NL
                        End If
                        ' In :hover the hover-dependent options flip: "Display Underline only..."
                        ' gives underline and "Hide Underline only..." gives none.
                        Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                            Case "Default"

                            Case "Always with Underline"
                                out_css = out_css & "    text-decoration: underline;" & NL
                            Case "Always without Underline"
                                out_css = out_css & "    text-decoration: none;" & NL
                            Case "Display Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: underline;" & NL
                            Case "Hide Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: none;" & NL
                        End Select
                        out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_hover_other_css").ToString, "    ")

                        out_css = out_css & "}" & NL & NL
                        out_css = out_css & classname & ":active{" & NL
                        out_css = out_css & CSS_css
                        If tmp_dt.Rows(i).Item("link_active").ToString <> "" Then
                            out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_active") & ";" & NL
                        End If

                        Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                            Case "Default"

                            Case "Always with Underline"
                                out_css = out_css & "    text-decoration: underline;" & NL
                            Case "Always without Underline"
                                out_css = out_css & "    text-decoration: none;" & NL
                            Case "Display Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: none;" & NL

                            Case "Hide Underline only when the Mouse Hovers over It."
                                out_css = out_css & "    text-decoration: underline;" & NL

                        End Select
                        out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_active_other_css").ToString, "    ")

                        out_css = out_css & "}" & NL & NL
                    Else
                        ' Other rows get descendant a: rules, emitted separately for each state
                        ' and only when that state has a color or extra CSS set.
                        If tmp_dt.Rows(i).Item("link_normal_other_css").ToString <> "" Or tmp_dt.Rows(i).Item("link_normal").ToString <> "" Then
                            out_css = out_css & classname & " a:link{" & NL
                            If tmp_dt.Rows(i).Item("link_normal").ToString <> "" Then
                                out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_normal") & ";" & NL
                            End If
                            Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                                Case "Default"

                                Case "Always with Underline"
                                    out_css = out_css & "    text-decoration: underline;" & NL
                                Case "Always without Underline"
                                    out_css = out_css & "    text-decoration: none;" & NL
                                Case "Display Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: none;" & NL
                                Case "Hide Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: underline;" & NL
                            End Select
                            out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_normal_other_css").ToString, "    ")
                            out_css = out_css & "}" & NL & NL
                        End If
                        If tmp_dt.Rows(i).Item("link_visited_other_css").ToString <> "" Or tmp_dt.Rows(i).Item("link_visited").ToString <> "" Then
                            out_css = out_css & classname & " a:visited{" & NL
                            If tmp_dt.Rows(i).Item("link_visited").ToString <> "" Then
                                out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_visited") & ";" & NL
                            End If
                            Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                                Case "Default"

                                Case "Always with Underline"
                                    out_css = out_css & "    text-decoration: underline;" & NL
                                Case "Always without Underline"
                                    out_css = out_css & "    text-decoration: none;" & NL
                                Case "Display Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: none;" & NL
                                Case "Hide Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: underline;" & NL

                            End Select
                            out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_visited_other_css").ToString, "    ")
                            out_css = out_css & "}" & NL & NL
                        End If
                        If tmp_dt.Rows(i).Item("link_hover_other_css").ToString <> "" Or tmp_dt.Rows(i).Item("link_hover").ToString <> "" Then
                            out_css = out_css & classname & " a:hover{" & NL
                            If tmp_dt.Rows(i).Item("link_hover").ToString <> "" Then
                                out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_hover") & ";" & NL
                            End If
                            ' As in the type 12 branch, only :hover flips the two hover-dependent
                            ' underline options.
                            Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                                Case "Default"

                                Case "Always with Underline"
                                    out_css = out_css & "    text-decoration: underline;" & NL
                                Case "Always without Underline"
                                    out_css = out_css & "    text-decoration: none;" & NL
                                Case "Display Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: underline;" & NL
                                Case "Hide Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: none;" & NL
                            End Select
                            out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_hover_other_css").ToString, "    ")
                            out_css = out_css & "}" & NL & NL
                        End If
                        If tmp_dt.Rows(i).Item("link_active_other_css").ToString <> "" Or tmp_dt.Rows(i).Item("link_active").ToString <> "" Then
                            out_css = out_css & classname & " a:active{" & NL
                            If tmp_dt.Rows(i).Item("link_active").ToString <> "" Then
                                out_css = out_css & "    color:" & tmp_dt.Rows(i).Item("link_active") & ";" & NL
                            End If
                            Select Case tmp_dt.Rows(i).Item("text_decoration").ToString
                                Case "Default"

                                Case "Always with Underline"
                                    out_css = out_css & "    text-decoration: underline;" & NL
                                Case "Always without Underline"
                                    out_css = out_css & "    text-decoration: none;" & NL
                                Case "Display Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: none;" & NL
                                Case "Hide Underline only when the Mouse Hovers over It."
                                    out_css = out_css & "    text-decoration: underline;" & NL
                            End Select
                            out_css = out_css & add_word_begin_word(tmp_dt.Rows(i).Item("link_active_other_css").ToString, "    ")

                            out_css = out_css & "}" & NL & NL
                        End If
                    End If
                    ' A non-empty is_now_link_style is treated as raw declarations and repeated
                    ' under all four states of .link_<name>_now_url_css, e.g.
                    ' .link_nav_now_url_css:hover for name nav.
                    If tmp_dt.Rows(i).Item("is_now_link_style").ToString <> "" Then
                        out_css = out_css & ".link_" & tmp_dt.Rows(i).Item("name") & "_now_url_css:link{" & NL
                        out_css = out_css & tmp_dt.Rows(i).Item("is_now_link_style") & NL
                        out_css = out_css & "}" & NL & NL
                        out_css = out_css & ".link_" & tmp_dt.Rows(i).Item("name") & "_now_url_css:visited{" & NL
                        out_css = out_css & tmp_dt.Rows(i).Item("is_now_link_style") & NL
                        out_css = out_css & "}" & NL & NL
                        out_css = out_css & ".link_" & tmp_dt.Rows(i).Item("name") & "_now_url_css:hover{" & NL
                        out_css = out_css & tmp_dt.Rows(i).Item("is_now_link_style") & NL
                        out_css = out_css & "}" & NL & NL
                        out_css = out_css & ".link_" & tmp_dt.Rows(i).Item("name") & "_now_url_css:active{" & NL
                        out_css = out_css & tmp_dt.Rows(i).Item("is_now_link_style") & NL
                        out_css = out_css & "}" & NL & NL
                    End If
                    ' Tab containers emit CSS for their items by recursing once for each
                    ' comma-separated caption.
                    If tmp_dt.Rows(i).Item("is_html_tab") = "1" Then
                        Dim item_captions As String
                        item_captions = tmp_dt.Rows(i).Item("is_html_tab_captions").ToString
                        ' An empty caption list returns the message text instead of CSS,
                        ' discarding out_css built so far; a recursive caller appends that text as
                        ' if it were CSS.
                        If item_captions = "" Then
                            Return "Not set sliding door content"
                        End If
                        Dim item_captions_arr() As String
                        item_captions_arr = item_captions.Split(",")
                        For b = 0 To item_captions_arr.Length - 1
                            If item_captions_arr(b) <> "" Then
                                Dim sdt As DataTable
                                ' Selects the tab items whose parent is this row and whose caption
                                ' matches. Single quotes are doubled for the filter literal, so
                                ' the caption O'Neil becomes O''Neil.
                                sdt = GetDataTableFromDataTable(dt, "is_html_tab_item='1' and is_html_tab_item_father='" & tmp_dt.Rows(i).Item("id") & "' and is_html_tab_item_caption='" & item_captions_arr(b).Replace("'", "''") & "'", "")
                                Dim lbl1 As New Label
                                Dim out_css1 As String
                                ' Progress text for the child rows goes to a new Label, but pb is
                                ' shared, so its Maximum is reset to the child table's row count.
                                ' The child call also sees the same cancel flag and sprite
                                ' offsets.
                                out_css1 = create_css(pic, sdt, lbl1, pb)
                                out_css = out_css & out_css1
                            End If
                        Next
                    End If
                End If
            End If
        Next
        ' Holds every emitted rule in row order, with nested tab output placed right after its
        ' container's rules.
        Return out_css
    End Function
End Module
