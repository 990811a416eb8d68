''' <summary>
''' Unpacks a delimited settings string into dropdown-menu style fields, then generates the CSS and
''' markup for one menu container built from those fields. Callers assign values, call init to split
''' it into the fields, and then call get_menu_content, which appends three CSS rule sets to the
''' shared power.css string and returns the container div with its items. Items come from
''' is_menu_content: either copied verbatim as HTML, or parsed as "~"-separated entries of
''' "|"-separated fields and rendered according to the file extension in the first row of
''' power.dt_system_set. For ASP, ASPX and PHP, an entry that names a data table becomes a
''' server-side loop that emits one item per row. get_menu_ie6_bug_script separately returns script
''' tags that call the bgiframe jQuery plugin once for each non-empty entry.
''' </summary>
Public Class menu
    ''' <summary>
    ''' Raw settings string that init splits on the ♂ character. It must be assigned before init
    ''' runs, because calling Split on Nothing throws a NullReferenceException.
    ''' </summary>
    Public values As String
    ''' <summary>
    ''' Both are filled from the DataRow in get_menu_content. name becomes the suffix of the
    ''' generated ASPX and PHP loop variables, and title fills the title attribute of table-driven
    ''' links.
    ''' </summary>
    Dim name, title As String
    ''' <summary>
    ''' Slot 0 of values.
    ''' </summary>
    Public is_menu As String
    '设置下拉菜单 
    Public is_menu_Direction As String '菜单展示方向
    ''' <summary>
    ''' Slot 2, a number emitted with a px suffix as the container width.
    ''' </summary>
    Public is_menu_width As String '菜单宽度
    ''' <summary>
    ''' Slot 3. The container height is emitted only when this is non-empty.
    ''' </summary>
    Public is_menu_height As String  '菜单高度
    ''' <summary>
    ''' Slot 4. The onmouseout script also uses it to restore an item's background after hovering.
    ''' </summary>
    Public is_menu_bg_color As String '菜单背景颜色
    Public is_menu_bg As String  '菜单背景
    ''' <summary>
    ''' Slot 6. The value "1" makes get_menu_content copy is_menu_content verbatim instead of
    ''' parsing it.
    ''' </summary>
    Public is_menu_html_content As String '菜单内容是html
    ''' <summary>
    ''' Slot 7. This is raw HTML or the "~" and "|" entry list, depending on is_menu_html_content.
    ''' </summary>
    Public is_menu_content As String '菜单内容
    Public is_menu_color As String '菜单颜色
    ''' <summary>
    ''' Slot 9, in px. The container, item and every link pseudo-class rule use it.
    ''' </summary>
    Public is_menu_font_size As String  '菜单文字大小
    ''' <summary>
    ''' Slot 10. "1" bolds the container rule only, because the item rule reads is_menu_font_bold
    ''' from the DataRow instead.
    ''' </summary>
    Public is_menu_font_bold As String  '菜单文字是否加粗
    ''' <summary>
    ''' Slot 11. Only "Left", "Center" and "Right", with exact case, produce a text-align
    ''' declaration.
    ''' </summary>
    Public is_menu_text_align As String '菜单对齐方式
    Public is_menu_border_color As String '菜单边框颜色
    Public is_menu_border_width As String  '菜单边框宽度
    ''' <summary>
    ''' Slot 14, the image URL for the spacer div placed between items.
    ''' </summary>
    Public is_menu_space_bg As String '菜单之间的间隔背景
    ''' <summary>
    ''' Slot 15, in px. It becomes the spacer height when the menu is vertical and its width when
    ''' horizontal.
    ''' </summary>
    Public is_menu_space_bg_height As String '菜单之间的间隔背景高度
    ''' <summary>
    ''' Slots 16 and 17 are written into the onmouseover script as the hover background color and
    ''' image.
    ''' </summary>
    Public is_menu_over_color As String '菜单经过时的颜色
    Public is_menu_over_bg As String  '菜单经过时的背景

    '---新加内容
    Public margin_left As Integer = 0 '顶级父菜单与左边的距离
    ''' <summary>
    ''' Slots 18 and 19. They are always emitted as container margins, so the default 0 yields
    ''' "0px".
    ''' </summary>
    Public margin_top As Integer = 0 '顶级父菜单与上边的距离

    ''' <summary>
    ''' Slots 20 to 23. They are always emitted as container padding in px.
    ''' </summary>
    Public padding_left As Integer = 0 '菜单项与父菜单的左边的距离
    Public padding_right As Integer = 0 '菜单项与父菜单的右边的距离
    Public padding_top As Integer = 0 '菜单项与父菜单的上边的距离
    Public padding_bottom As Integer = 0 '菜单项与父菜单的下边的距离

    '---新加内容
    Public font_margin_left As Integer = 0 '内容文字与菜单项的左边的距离
    ''' <summary>
    ''' Splits values on ♂ and assigns the parts by position: slots 0 to 17 go to the string fields
    ''' and slots 18 to 24 go to the Integer fields. A slot past the end of the array leaves its
    ''' field unchanged, and so does an empty integer slot, so the integers stay at their previous
    ''' value (0 initially). Example: "1♂Vertical Direction♂120" sets is_menu, is_menu_Direction and
    ''' is_menu_width = "120", and changes nothing else.
    ''' </summary>
    Public Sub init()
        Dim a() As String = values.Split("♂")

        If a.Length > 0 Then
            is_menu = a(0) '菜单展示方向
        End If
        If a.Length > 1 Then
            is_menu_Direction = a(1) '菜单展示方向
        End If
        If a.Length > 2 Then
            is_menu_width = a(2) '菜单宽度
        End If
        If a.Length > 3 Then
            is_menu_height = a(3) '菜单高度
        End If
        If a.Length > 4 Then
            is_menu_bg_color = a(4) '菜单背景颜色
        End If
        If a.Length > 5 Then
            is_menu_bg = a(5) '菜单背景
        End If

        If a.Length > 6 Then
            is_menu_html_content = a(6) '菜单内容是html
        End If
        If a.Length > 7 Then
            is_menu_content = a(7) '菜单内容
        End If
        If a.Length > 8 Then
            is_menu_color = a(8) '菜单颜色
        End If
        If a.Length > 9 Then
            is_menu_font_size = a(9) '菜单文字大小
        End If
        If a.Length > 10 Then
            is_menu_font_bold = a(10) '菜单文字是否加粗
        End If
        If a.Length > 11 Then
            is_menu_text_align = a(11) '菜单对齐方式
        End If
        If a.Length > 12 Then
            is_menu_border_color = a(12) '菜单边框颜色
        End If
        If a.Length > 13 Then
            is_menu_border_width = a(13) '菜单边框宽度
        End If
        If a.Length > 14 Then
            is_menu_space_bg = a(14) '菜单之间的间隔背景
        End If
        If a.Length > 15 Then
            is_menu_space_bg_height = a(15) '菜单之间的间隔背景高度
        End If
        If a.Length > 16 Then
            is_menu_over_color = a(16) '菜单经过时的颜色
        End If
        If a.Length > 17 Then
            is_menu_over_bg = a(17) '菜单经过时的背景
        End If


        If a.Length > 18 Then
            If a(18) <> "" Then
                ' Assigning a String to an Integer uses VB implicit conversion: "12" becomes 12,
                ' while non-numeric text throws an InvalidCastException.
                margin_left = a(18) '顶级父菜单与左边的距离
            End If
        End If
        If a.Length > 19 Then
            If a(19) <> "" Then
                margin_top = a(19) '顶级父菜单与上边的距离
            End If
        End If

        If a.Length > 20 Then
            If a(20) <> "" Then
                padding_left = a(20)  '菜单项与父菜单的左边的距离
            End If
        End If
        If a.Length > 21 Then
            If a(21) <> "" Then
                padding_right = a(21)  '菜单项与父菜单的右边的距离
            End If
        End If
        If a.Length > 22 Then
            If a(22) <> "" Then
                padding_top = a(22)  '菜单项与父菜单的上边的距离
            End If
        End If
        If a.Length > 23 Then
            If a(23) <> "" Then
                padding_bottom = a(23)  '菜单项与父菜单的下边的距离
            End If
        End If

        If a.Length > 24 Then
            If a(24) <> "" Then
                font_margin_left = a(24)  '内容文字与菜单项的左边的距离
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the menu container markup, with every line prefixed by _space_level for indentation.
    ''' As a side effect, it appends the container, item and spacer CSS to power.css on each call.
    ''' The row must provide name, title, is_html_tab_caption_height and is_menu_font_bold. Call
    ''' init first so the style fields are populated.
    ''' </summary>
    Public Function get_menu_content(ByVal _space_level As String, ByVal a As DataRow, ByVal div_menu_name As String)
        Dim r0, r1, r2, r3, r4, r5, r6, intr As String
        intr = ""

        name = a("name")
        title = a("title")

        ' Example: with div_menu_name "header_23_menu", the rules target #header_23_menu,
        ' .header_23_menu_item and .header_23_menu_space, and the returned div carries the same
        ' id.
        r0 = div_menu_name '整个的背景div的ID
        r1 = div_menu_name & "_item" '具体一项的class
        r2 = div_menu_name & "_space" '具体一项之间间隔的class

        '--------------- 生成css --------------------------------  
        r3 = "#" & r0 & "{" & power.NL

        r3 &= "  margin-left:" & margin_left & "px;" & power.NL
        r3 &= "  margin-top:" & margin_top & "px;" & power.NL


        r3 &= "  padding-left:" & padding_left & "px;" & power.NL
        r3 &= "  padding-top:" & padding_top & "px;" & power.NL
        r3 &= "  padding-right:" & padding_right & "px;" & power.NL
        r3 &= "  padding-bottom:" & padding_bottom & "px;" & power.NL
        Select Case is_menu_text_align
            Case "Left"
                r3 &= "  text-align:left;" & power.NL
            Case "Center"
                r3 &= "  text-align:center;" & power.NL
            Case "Right"
                r3 &= "  text-align:right;" & power.NL
        End Select
        If is_menu_height <> "" Then
            r3 &= "  height:" & is_menu_height & "px;" & power.NL
        End If

        If is_menu_font_bold = "1" Then
            r3 &= "  font-weight:bold;" & power.NL
        End If
        ' The container is positioned absolutely, offset downward by the row's caption height so
        ' it sits below the caption, with a high stacking order. It starts with display:none, and
        ' nothing in this class makes it visible.
        r3 &= "  z-index:10000;" & power.NL
        r3 &= "  position:absolute;" & power.NL
        r3 &= "  top:" & a("is_html_tab_caption_height") & "px;" & power.NL
        r3 &= "  left:0px;" & power.NL

        r3 &= "  width:" & is_menu_width & "px;" & power.NL
        r3 &= "  display:none;" & power.NL
        r3 &= "  font-size:" & is_menu_font_size & "px;" & power.NL
        r3 &= "  color:" & is_menu_color & ";" & power.NL
        If is_menu_bg <> "" Then
            r3 &= "  background-image:url(" & is_menu_bg & ");" & power.NL
        End If
        If is_menu_bg_color <> "" Then
            r3 &= "  background-color:" & is_menu_bg_color & ";" & power.NL
        End If

        If is_menu_border_color <> "" Then
            r3 &= "  border-color:" & is_menu_border_color & ";" & power.NL
        End If
        r3 &= "  border-style:solid;" & power.NL
        If is_menu_border_width <> "" Then
            r3 &= "  border-width:" & is_menu_border_width & "px;" & power.NL
        End If
        r3 &= "}" & power.NL & power.NL

        ' All four link states get the same color and size as the container, so its anchors do not
        ' fall back to the browser's default link colors.
        r3 &= "#" & r0 & " a:link{" & power.NL
        r3 &= "   color:" & is_menu_color & ";" & power.NL
        r3 &= "   font-size:" & is_menu_font_size & "px;" & power.NL
        r3 &= "}" & power.NL

        r3 &= "#" & r0 & " a:visited{" & power.NL
        r3 &= "   color:" & is_menu_color & ";" & power.NL
        r3 &= "   font-size:" & is_menu_font_size & "px;" & power.NL
        r3 &= "}" & power.NL

        r3 &= "#" & r0 & " a:hover{" & power.NL
        r3 &= "   color:" & is_menu_color & ";" & power.NL
        r3 &= "   font-size:" & is_menu_font_size & "px;" & power.NL
        r3 &= "}" & power.NL

        r3 &= "#" & r0 & " a:active{" & power.NL
        r3 &= "   color:" & is_menu_color & ";" & power.NL
        r3 &= "   font-size:" & is_menu_font_size & "px;" & power.NL
        r3 &= "}" & power.NL

        ' The item rule indents text by font_margin_left and repeats the alignment, color and size
        ' at item level.
        r4 = "." & r1 & "{" & power.NL

        r4 &= "  padding-left:" & font_margin_left & "px;" & power.NL

        Select Case is_menu_text_align
            Case "Left"
                r4 &= "  text-align:left;" & power.NL
            Case "Center"
                r4 &= "  text-align:center;" & power.NL
            Case "Right"
                r4 &= "  text-align:right;" & power.NL
        End Select

        If is_menu_Direction = "Horizontal Direction" Then '"水平方向"
            r4 &= "  float:left;" & power.NL
        End If

        ' Item boldness reads the DataRow column, not the is_menu_font_bold field that controls
        ' the container rule.
        If a("is_menu_font_bold").ToString() = "1" Then
            r4 &= "  font-weight:bold;" & power.NL
        End If

        r4 &= "  font-size:" & is_menu_font_size & "px;" & power.NL
        r4 &= "  color:" & is_menu_color & ";" & power.NL
        r4 &= "}" & power.NL & power.NL

        r4 &= "." & r1 & " a:link{" & power.NL
        r4 &= "   color:" & is_menu_color & ";" & power.NL
        r4 &= "   font-size:" & is_menu_font_size & "px;" & power.NL
        r4 &= "}" & power.NL

        r4 &= "." & r1 & " a:visited{" & power.NL
        r4 &= "   color:" & is_menu_color & ";" & power.NL
        r4 &= "   font-size:" & is_menu_font_size & "px;" & power.NL
        r4 &= "}" & power.NL

        r4 &= "." & r1 & " a:hover{" & power.NL
        r4 &= "   color:" & is_menu_color & ";" & power.NL
        r4 &= "   font-size:" & is_menu_font_size & "px;" & power.NL


        r4 &= "}" & power.NL


        r4 &= "." & r1 & " a:active{" & power.NL
        r4 &= "   color:" & is_menu_color & ";" & power.NL
        r4 &= "   font-size:" & is_menu_font_size & "px;" & power.NL


        r4 &= "}" & power.NL


        '---菜单之间的间隔背景效果
        r5 = "." & r2 & "{" & power.NL

        ' The spacer size follows the direction. A vertical menu stacks items, so the gap is a
        ' height, while a horizontal menu floats items, so the gap is a width.
        If is_menu_Direction = "Vertical Direction" Then '" 垂直方向"
            r5 &= "  height:" & is_menu_space_bg_height & "px;" & power.NL
        End If
        If is_menu_Direction = "Horizontal Direction" Then '水平方向"
            r5 &= "  width:" & is_menu_space_bg_height & "px;" & power.NL
        End If


        If is_menu_space_bg <> "" Then
            r5 &= "  background-image:url(" & is_menu_space_bg & ");" & power.NL
        End If

        ' A 1px font size keeps the empty spacer div from growing to the height of a line of text.
        r5 &= "  font-size:1px;" & power.NL

        r5 &= "}" & power.NL & power.NL


        '----js 动作

        r6 = "this.style.backgroundColor='" & is_menu_over_color & "';this.style.backgroundImage='" & is_menu_over_bg & "';"
        ' r6 is the inline hover handler and r6_out undoes it. On mouse out, the background
        ' returns to is_menu_bg_color and the background image is removed. Every item div in every
        ' branch below uses this pair.
        Dim r6_out As String = "this.style.backgroundColor='" & is_menu_bg_color & "';this.style.backgroundImage='none';"

        '-----------------生成具体菜单选项--------------------
        power.css &= r3
        ' The CSS is appended in container, item, spacer order before any markup is built,
        ' including in HTML mode.
        power.css &= r4
        power.css &= r5

        ' In HTML mode, no entries are parsed and no spacer divs are inserted, so the content
        ' supplies its own structure.
        If is_menu_html_content = "1" Then '菜单内容是html

            intr = is_menu_content
        Else

            ' The output syntax depends on the file_ext value in the first system-settings row. An
            ' extension not listed here leaves intr empty, so only the bare container div is
            ' returned.
            Select Case power.dt_system_set.Rows(0)("file_ext")
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    '解析菜单表

                    Dim tos() As String = is_menu_content.Split("~")
                    ' Entries are separated by "~", and empty entries are skipped. Each entry's
                    ' "|" fields are, in order: title, link, target, data table, parameter field,
                    ' title field, static link, static target and condition. The ASP branch reads
                    ' two more fields.
                    For tos_i As Integer = 0 To tos.Length - 1
                        If tos(tos_i) <> "" Then
                            Dim to_i() As String = tos(tos_i).Split("|")

                            ' The parsed fields are held in a new uc_menu's controls and read back
                            ' from there below.
                            Dim a_uc_menu As New uc_menu

                            If to_i.Length >= 0 Then
                                a_uc_menu.menu_title.Text = to_i(0)
                            End If

                            If to_i.Length > 1 Then
                                a_uc_menu.menu_link.Text = to_i(1)
                            End If
                            If to_i.Length > 2 Then
                                a_uc_menu.url_target.Text = to_i(2)
                            End If
                            If to_i.Length > 3 Then
                                a_uc_menu.data_table.Text = to_i(3)
                            End If
                            If to_i.Length > 4 Then
                                a_uc_menu.para_field.Text = to_i(4)
                            End If
                            If to_i.Length > 5 Then
                                a_uc_menu.template_item_field_title.Text = to_i(5)
                            End If
                            If to_i.Length > 6 Then
                                a_uc_menu.menu_link1.Text = to_i(6)
                            End If
                            If to_i.Length > 7 Then
                                a_uc_menu.url_target1.Text = to_i(7)
                            End If
                            If to_i.Length > 8 Then
                                a_uc_menu.data_tj.Text = to_i(8)
                            End If


                            ' For static pages, only the title (field 0), the static link (field
                            ' 6) and the static target (field 7) are used.
                            intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ ><a href=""" & a_uc_menu.menu_link1.Text & """ target=""" & a_uc_menu.url_target1.Text & """>" & to_i(0) & "</a></div>" & power.NL


                            ' A spacer follows every entry except the last array element. Example:
                            ' "A~B" yields A, spacer, B. "A~B~" has three elements, so B is also
                            ' followed by a spacer before the skipped empty element.
                            If tos_i + 1 < tos.Length Then
                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL
                            End If
                        End If

                    Next
                ' The data source name returned for this row names the generated recordset
                ' variable rs_<name>.
                Case ".asp", ".asp(Include)"
                    '解析菜单表
                    Dim rs_data_source_name = cut.get_data_source_name(power.dt, a) '通过表名获得数据源名

                    Dim tos() As String = is_menu_content.Split("~")
                    For tos_i As Integer = 0 To tos.Length - 1
                        If tos(tos_i) <> "" Then
                            Dim to_i() As String = tos(tos_i).Split("|")

                            Dim a_uc_menu As New uc_menu
                            If to_i.Length >= 0 Then
                                a_uc_menu.menu_title.Text = to_i(0)
                            End If
                            If to_i.Length > 1 Then
                                a_uc_menu.menu_link.Text = to_i(1)
                            End If
                            If to_i.Length > 2 Then
                                a_uc_menu.url_target.Text = to_i(2)
                            End If
                            If to_i.Length > 3 Then
                                a_uc_menu.data_table.Text = to_i(3)
                            End If
                            If to_i.Length > 4 Then
                                a_uc_menu.para_field.Text = to_i(4)
                            End If
                            If to_i.Length > 5 Then
                                a_uc_menu.template_item_field_title.Text = to_i(5)
                            End If
                            If to_i.Length > 6 Then
                                a_uc_menu.menu_link1.Text = to_i(6)
                            End If
                            If to_i.Length > 7 Then
                                a_uc_menu.url_target1.Text = to_i(7)
                            End If
                            If to_i.Length > 8 Then
                                a_uc_menu.data_tj.Text = to_i(8)
                            End If
                            If to_i.Length > 9 Then
                                a_uc_menu.para_value_field.Text = to_i(9)
                            End If
                            If to_i.Length > 10 Then
                                ' Field 10 is converted from text to Boolean by VB, so it must be
                                ' convertible text such as "True" or "1". Other text throws an
                                ' InvalidCastException.
                                a_uc_menu.is_link_function.Checked = to_i(10)
                            End If

                            ' An entry with a data table becomes an ASP loop over a recordset. The
                            ' condition from field 8 is joined after "where 1=1 and", so it must
                            ' be a bare predicate.
                            If a_uc_menu.data_table.Text <> "" Then
                                '链接的是表
                                intr &= _space_level & "        <%  sql=""select  * from " & a_uc_menu.data_table.Text & " where 1=1 and " & a_uc_menu.data_tj.Text & """" & power.NL
                                intr &= _space_level & "        set rs_" & rs_data_source_name & "=server.CreateObject(""adodb.recordset"")" & power.NL
                                intr &= _space_level & "        rs_" & rs_data_source_name & ".open sql,conn,1,1" & power.NL
                                intr &= _space_level & "        do while not rs_" & rs_data_source_name & ".eof %>" & power.NL

                                Dim link_str As String = ""
                                ' The link is chosen by priority: first the get_left_link function
                                ' call when field 10 is set, then menu_link plus a row-value
                                ' parameter when a parameter field is given, and otherwise the
                                ' plain menu_link with the entry's title.
                                If a_uc_menu.is_link_function.Checked = True Then
                                    link_str = "<a href=""<%=get_left_link(rs_" & rs_data_source_name & ")%>"" target=""" & a_uc_menu.url_target.Text & """><font color=""" & is_menu_color & """><%=rs_" & rs_data_source_name & "(""" & a_uc_menu.template_item_field_title.Text & """)%></font></a>"
                                ElseIf a_uc_menu.para_field.Text <> "" Then
                                    ' The separator depends on whether the link already has a
                                    ' query string. Example: "list.asp?type=2" with parameter "id"
                                    ' becomes "list.asp?type=2&id=<value>", while "list.asp"
                                    ' becomes "list.asp?id=<value>".
                                    If a_uc_menu.menu_link.Text.IndexOf("?") <> -1 Then '说明已经有了参数
                                        link_str = "<a href=""" & a_uc_menu.menu_link.Text & "&" & a_uc_menu.para_field.Text & "=<%=rs_" & rs_data_source_name & "(""" & a_uc_menu.para_value_field.Text & """)%>"" target=""" & a_uc_menu.url_target.Text & """><font color=""" & is_menu_color & """><%=rs_" & rs_data_source_name & "(""" & a_uc_menu.template_item_field_title.Text & """)%></font></a>"
                                    Else
                                        link_str = "<a href=""" & a_uc_menu.menu_link.Text & "?" & a_uc_menu.para_field.Text & "=<%=rs_" & rs_data_source_name & "(""" & a_uc_menu.para_value_field.Text & """)%>"" target=""" & a_uc_menu.url_target.Text & """><font color=""" & is_menu_color & """><%=rs_" & rs_data_source_name & "(""" & a_uc_menu.template_item_field_title.Text & """)%></font></a>"
                                    End If
                                Else

                                    link_str = "<a href=""" & a_uc_menu.menu_link.Text & """ target=""" & a_uc_menu.url_target.Text & """><font color=""" & is_menu_color & """>" & to_i(0) & "</font></a>"
                                End If


                                intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ >" + link_str + "</div>" & power.NL


                                ' Inside the loop, every record's item is followed by its own
                                ' spacer, and the check after the loop adds another spacer between
                                ' entries.
                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL
                                intr &= _space_level & "        <% rs_" & rs_data_source_name & ".movenext" & power.NL

                                intr &= _space_level & "        loop" & power.NL
                                intr &= _space_level & "        rs_" & rs_data_source_name & ".close %>" & power.NL
                            Else
                                ' An entry without a data table renders the same static link as
                                ' the HTML branch.
                                intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ ><a href=""" & a_uc_menu.menu_link1.Text & """ target=""" & a_uc_menu.url_target1.Text & """>" & to_i(0) & "</a></div>" & power.NL

                            End If
                            If tos_i + 1 < tos.Length Then
                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL
                            End If
                        End If

                    Next
                ' The ASPX output is C# embedded in <% %> blocks. Variables are named dt_<name>
                ' and i_<name> after the row's name column.
                Case ".aspx", ".ascx"

                    Dim tos() As String = is_menu_content.Split("~")
                    For tos_i As Integer = 0 To tos.Length - 1
                        If tos(tos_i) <> "" Then
                            Dim to_i() As String = tos(tos_i).Split("|")

                            Dim a_uc_menu As New uc_menu
                            If to_i.Length >= 0 Then
                                a_uc_menu.menu_title.Text = to_i(0)
                            End If
                            If to_i.Length > 1 Then
                                a_uc_menu.menu_link.Text = to_i(1)
                            End If
                            If to_i.Length > 2 Then
                                a_uc_menu.url_target.Text = to_i(2)
                            End If
                            If to_i.Length > 3 Then
                                a_uc_menu.data_table.Text = to_i(3)
                            End If
                            If to_i.Length > 4 Then
                                a_uc_menu.para_field.Text = to_i(4)

                            End If
                            If to_i.Length > 5 Then
                                a_uc_menu.template_item_field_title.Text = to_i(5)
                            End If
                            If to_i.Length > 6 Then
                                a_uc_menu.menu_link1.Text = to_i(6)
                            End If
                            If to_i.Length > 7 Then
                                a_uc_menu.url_target1.Text = to_i(7)
                            End If
                            If to_i.Length > 8 Then
                                a_uc_menu.data_tj.Text = to_i(8)
                            End If
                            If a_uc_menu.data_table.Text <> "" Then
                                ' Unlike the ASP branch, the condition here is appended directly
                                ' after "where 1=1", so field 8 must begin with its own "and".
                                intr &= _space_level & "      <% sql=""select * from " & a_uc_menu.data_table.Text & " where 1=1 " & a_uc_menu.data_tj.Text & """;" & power.NL
                                ' The opening "{" here pairs with the second brace in the closing
                                ' "}}". This puts dt_ and i_ in their own block, so several table
                                ' entries in one menu can redeclare the same names.
                                intr &= _space_level & "		{DataTable dt_" & name & "=cls_db.GetDataTable(sql);" & power.NL
                                intr &= _space_level & "		int i_" & name & "=0;" & power.NL
                                intr &= _space_level & "		while(i_" & name & "<dt_" & name & ".Rows.Count){%>" & power.NL
                                '--------------------------------
                                Dim link_str As String = ""
                                If a_uc_menu.para_field.Text <> "" Then
                                    ' The row's value is appended directly to menu_link, so the
                                    ' link must end with its parameter. Example: "show.aspx?id="
                                    ' followed by the value of the parameter field.
                                    link_str = "<a href=""" & a_uc_menu.menu_link.Text & "<%=dt_" & name & ".Rows[i_" & name & "][""" & a_uc_menu.para_field.Text & """]%>"" target=""" & a_uc_menu.url_target.Text & """ title='" & title & "'><font color=""" & is_menu_color & """><%=dt_" & name & ".Rows[i_" & name & "][""" & a_uc_menu.template_item_field_title.Text & """]%></font></a>"
                                Else

                                    ' Without a parameter field, the link text is the entry's
                                    ' title in a fixed white font, not is_menu_color.
                                    link_str = "<a href=""" & a_uc_menu.menu_link.Text & """ target=""" & a_uc_menu.url_target.Text & """ title='" & title & "'><font color=""#FFFFFF"">" & to_i(0) & "</font></a>"
                                End If


                                intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ >" + link_str + "</div>" & power.NL


                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL

                                intr &= _space_level & "      <% i_" & name & "=i_" & name & "+1;" & power.NL
                                intr &= _space_level & "      }}%>" & power.NL
                            Else
                                intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ ><a href=""" & a_uc_menu.menu_link1.Text & """ target=""" & a_uc_menu.url_target1.Text & """>" & to_i(0) & "</a></div>" & power.NL

                            End If
                            If tos_i + 1 < tos.Length Then
                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL
                            End If
                        End If

                    Next

                ' The PHP output uses a $db object's query and fetch_row calls. Per-menu variables
                ' are suffixed with the row's name, and the condition is again appended directly
                ' after "where 1=1".
                Case ".php", ".php(Include)"
                    '解析菜单表

                    Dim tos() As String = is_menu_content.Split("~")
                    For tos_i As Integer = 0 To tos.Length - 1
                        If tos(tos_i) <> "" Then
                            Dim to_i() As String = tos(tos_i).Split("|")

                            Dim a_uc_menu As New uc_menu
                            If to_i.Length >= 0 Then
                                a_uc_menu.menu_title.Text = to_i(0)
                            End If
                            If to_i.Length > 1 Then
                                a_uc_menu.menu_link.Text = to_i(1)
                            End If
                            If to_i.Length > 2 Then
                                a_uc_menu.url_target.Text = to_i(2)
                            End If
                            If to_i.Length > 3 Then
                                a_uc_menu.data_table.Text = to_i(3)
                            End If
                            If to_i.Length > 4 Then
                                a_uc_menu.para_field.Text = to_i(4)
                            End If
                            If to_i.Length > 5 Then
                                a_uc_menu.template_item_field_title.Text = to_i(5)
                            End If
                            If to_i.Length > 6 Then
                                a_uc_menu.menu_link1.Text = to_i(6)
                            End If
                            If to_i.Length > 7 Then
                                a_uc_menu.url_target1.Text = to_i(7)
                            End If
                            If to_i.Length > 8 Then
                                a_uc_menu.data_tj.Text = to_i(8)
                            End If

                            If a_uc_menu.data_table.Text <> "" Then
                                '链接的是表
                                intr &= _space_level & "<? $sql=""select * from " & a_uc_menu.data_table.Text & " where 1=1 " & a_uc_menu.data_tj.Text & """;" & power.NL
                                intr &= _space_level & "   $result_" & name & "=$db->query($sql);" & power.NL
                                intr &= _space_level & "   $i_" & name & "=0;" & power.NL
                                intr &= _space_level & "   while($r_" & name & "=$db->fetch_row($result_" & name & ")){?>" & power.NL
                                ' -----------------

                                Dim link_str As String = ""
                                If a_uc_menu.para_field.Text <> "" Then

                                    ' As in ASPX, the field value is concatenated onto menu_link
                                    ' with no "?" or "&" added.
                                    link_str = "<a href=""" & a_uc_menu.menu_link.Text & "<?=$r_" & name & "[""" & a_uc_menu.para_field.Text & """]?>"" target=""" & a_uc_menu.url_target.Text & """ title='" & title & "'><font color=""" & is_menu_color & """><?=$r_" & name & "[""" & a_uc_menu.template_item_field_title.Text & """]?></font></a>"
                                Else

                                    link_str = "<a href=""" & a_uc_menu.menu_link.Text & """ target=""" & a_uc_menu.url_target.Text & """ title='" & title & "'><font color=""#FFFFFF"">" & to_i(0) & "</font></a>"
                                End If


                                intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ >" + link_str + "</div>" & power.NL


                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL
                                intr &= _space_level & "<? $i_" & name & "=$i_" & name & "+1;" & power.NL

                                ' This closes the PHP while loop opened when the query was
                                ' emitted. Each record gets an item and a spacer.
                                intr &= _space_level & "   }?>" & power.NL
                            Else
                                intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ ><a href=""" & a_uc_menu.menu_link1.Text & """ target=""" & a_uc_menu.url_target1.Text & """>" & to_i(0) & "</a></div>" & power.NL

                            End If
                            If tos_i + 1 < tos.Length Then
                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL
                            End If
                        End If

                    Next

                ' JSP entries are parsed with the same nine fields as the other branches.
                Case ".jsp", ".jsp(Include)" '解析菜单表
                    Dim tos() As String = is_menu_content.Split("~")
                    For tos_i As Integer = 0 To tos.Length - 1
                        If tos(tos_i) <> "" Then
                            Dim to_i() As String = tos(tos_i).Split("|")

                            Dim a_uc_menu As New uc_menu
                            If to_i.Length >= 0 Then
                                a_uc_menu.menu_title.Text = to_i(0)
                            End If
                            If to_i.Length > 1 Then
                                a_uc_menu.menu_link.Text = to_i(1)
                            End If
                            If to_i.Length > 2 Then
                                a_uc_menu.url_target.Text = to_i(2)
                            End If
                            If to_i.Length > 3 Then
                                a_uc_menu.data_table.Text = to_i(3)
                            End If
                            If to_i.Length > 4 Then
                                a_uc_menu.para_field.Text = to_i(4)
                            End If
                            If to_i.Length > 5 Then
                                a_uc_menu.template_item_field_title.Text = to_i(5)
                            End If
                            If to_i.Length > 6 Then
                                a_uc_menu.menu_link1.Text = to_i(6)
                            End If
                            If to_i.Length > 7 Then
                                a_uc_menu.url_target1.Text = to_i(7)
                            End If
                            If to_i.Length > 8 Then
                                a_uc_menu.data_tj.Text = to_i(8)
                            End If
                            If a_uc_menu.data_table.Text <> "" Then
                                '链接的是表

                            Else

                                ' This renders the static title, link and target exactly as the
                                ' HTML branch does.
                                intr &= _space_level & "        <div class=""" & r1 & """  onmouseover=""" & r6 & """ onmouseout=""" & r6_out & """ ><a href=""" & a_uc_menu.menu_link1.Text & """ target=""" & a_uc_menu.url_target1.Text & """>" & to_i(0) & "</a></div>" & power.NL

                            End If

                            If tos_i + 1 < tos.Length Then
                                intr &= _space_level & "        <div class=""" & r2 & """></div>" & power.NL
                            End If
                        End If

                    Next

            End Select
        End If

        ' The output is a leading blank line followed by the items wrapped in a div whose id is
        ' div_menu_name. That id is what the #r0 container rule in power.css targets.
        Dim out As String = ""
        out &= "" & power.NL
        out &= _space_level & "      <div id=""" & div_menu_name & """>" & power.NL

        out &= intr

        out &= _space_level & "      </div>" & power.NL

        Return out
    End Function

    ''' <summary>
    ''' Returns script tags that load jQuery, the bgiframe plugin and gl_function.js from a relative
    ''' js/ folder. These are followed by one ready handler for each non-empty "~" entry of
    ''' is_menu_content, and each handler calls bgiframe() on the elements with ids header_23_menu
    ''' and header_25_menu.
    ''' </summary>
    Public Function get_menu_ie6_bug_script(ByVal _space_level As String, ByVal a As DataRow, ByVal div_menu_name As String)
        Dim a_out As String = ""

        Dim r4 As String = is_menu_content
        Dim tos() As String = r4.Split("~")

        ' jQuery must load before jquery.bgiframe.js, because the plugin attaches itself to
        ' jQuery's $ object when it loads.
        a_out &= "<script type=""text/javascript"" src=""js/jquery-1.8.2.min.js""></script>" & power.NL '先引入jquery
        a_out &= "<script type=""text/javascript"" src=""js/jquery.bgiframe.js""></script>" & power.NL
        a_out &= "<script type=""text/javascript"" src=""js/gl_function.js""></script>" & power.NL
        a_out &= "<script type=""text/javascript"">" & power.NL
        ' The number of ready blocks equals the number of non-empty entries. Example: "A~~B"
        ' produces two identical blocks.
        For tos_i As Integer = 0 To tos.Length - 1
            If tos(tos_i) <> "" Then
                a_out &= "	$(function() {" & power.NL
                a_out &= "		$('#header_23_menu').bgiframe();" & power.NL
                a_out &= "		$('#header_25_menu').bgiframe();" & power.NL
                a_out &= "	});" & power.NL
            End If
        Next
        a_out &= "</script>" & power.NL

        Return a_out
    End Function
End Class
