Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Xml.XPath
Imports System.Drawing.Text
Imports System.Xml.Serialization

Partial Public Module cut


    ''' <summary>
    ''' Builds the hidden pop-up for one menu row `a` and returns it wrapped in closing and opening
    ''' markup. The result must be emitted inside an open td of a table that sits inside a div. It
    ''' closes that cell and row, opens a new row and cell for the pop-up div, then closes the cell,
    ''' row, table and div itself, so the caller must not close them again.
    ''' </summary>
    Public Function create_is_menu_content_code_bottom(ByVal dt As System.Data.DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As System.Data.DataRow) As String
        ' Line breaks are removed because the margin text is placed inside the single-line style
        ' attribute built below.
        Dim margin_left As String = get_margin_left(dt, a, a("upid"), a("direct").ToString).Replace(NL, "")

        Dim img_change As String = ""
        ' A hover image is added only when jsChangeImgFile is set. With recovery "1", mouse-out
        ' restores images/<div>/<div>_<name>.<out_format>; for div "nav", name "home" and format
        ' "gif" that is images/nav/nav_home.gif.
        If a("jsChangeImgFile").ToString() <> "" Then
            If a("jsChangeRecovery").ToString = "1" Then
                img_change = " onMouseOver=""this.src ='" + a("jsChangeImgFile").ToString() + "';"" onMouseOut=""this.src ='" & all_path_is_absolute & "images/" + div_name + "/" + div_name + "_" & a("name") & "." & out_format & "';"""
            Else
                img_change = " onMouseOver=""this.src ='" + a("jsChangeImgFile").ToString() + "';"""
            End If
        End If

        Dim create_menu_height As String = ""
        Dim hh As String = ""
        ' A fixed height adds overflow:auto, so long menus scroll inside the pop-up. An empty
        ' value lets the pop-up grow with its content.
        If a("is_menu_height").ToString <> "" Then
            ' For is_menu_height "200" this gives "height:200px;overflow:auto;". The style
            ' attribute places it right after the width rule, so the pop-up div gets that exact
            ' pixel height and scrolls whatever does not fit.
            hh = "height:" + a("is_menu_height").ToString + "px;overflow:auto;"
        Else
            hh = ""
        End If

        ' menu_alpha stays empty when the value is exactly "100", so a fully opaque pop-up writes
        ' no opacity rules at all.
        Dim menu_alpha As String = ""
        ' Any value other than "100" adds three opacity rules for old IE, old Firefox and standard
        ' CSS. The fraction is made by prefixing "0.", so 80 gives "FILTER:alpha(opacity=80);
        ' -moz-opacity:0.80;opacity: 0.80;".
        If a("is_menu_FILTER_alpha").ToString <> "100" Then
            ' PadLeft keeps a single digit in the hundredths place. A value of 5 gives
            ' "FILTER:alpha(opacity=5); -moz-opacity:0.05;opacity: 0.05;", not 0.5. The IE filter
            ' always takes the raw number, while two-digit values such as 80 pass through the
            ' padding unchanged.
            menu_alpha = "FILTER:alpha(opacity=" & a("is_menu_FILTER_alpha") & "); -moz-opacity:0." & a("is_menu_FILTER_alpha").ToString.PadLeft(2, "0"c) & ";opacity: 0." & a("is_menu_FILTER_alpha").ToString.PadLeft(2, "0"c) & ";"
        End If
        ' Both branches build the same attribute and differ only in font-weight. Bold is chosen
        ' only by the exact text "1", so an empty value or any other text gives normal weight.
        If a("is_menu_font_bold").ToString = "1" Then
            ' display:none keeps the pop-up hidden until script shows it. The absolute position
            ' comes from is_menu_x and is_menu_y, and z-index 10000 keeps it above the page
            ' content. Only font-weight differs from the other branch.
            create_menu_height = " style=""z-index:10000;left:" & a("is_menu_x") & "px;top:" & a("is_menu_y") & "px;padding:1px;position:absolute;width:" & a("is_menu_width") & "px;" & hh & "display:none;font-size:" & a("is_menu_font_size") & "px;color:" & a("is_menu_color") & ";font-weight:bold;background-image:url(" & a("is_menu_bg").ToString() & ");background-color:" & a("is_menu_bg_color") & ";border: solid " & a("is_menu_border_color") & " " & a("is_menu_border_width") & "px;" & margin_left & menu_alpha & """"
        Else
            ' margin_left and menu_alpha are appended after the fixed rules, so under normal CSS
            ' cascade order any margin or opacity rule they repeat overrides the earlier one. The
            ' attribute ends with a double quote, so none of the values concatenated into it may
            ' contain one without breaking the tag.
            create_menu_height = " style=""z-index:10000;left:" & a("is_menu_x") & "px;top:" & a("is_menu_y") & "px;padding:1px;position:absolute;width:" & a("is_menu_width") & "px;" & hh & "display:none;font-size:" & a("is_menu_font_size") & "px;color:" & a("is_menu_color") & ";font-weight:normal;background-image:url(" & a("is_menu_bg").ToString() & ");background-color:" & a("is_menu_bg_color") & ";border: solid " & a("is_menu_border_color") & " " & a("is_menu_border_width") & "px;" & margin_left & menu_alpha & """"
        End If

        ' menu_f1 and menu_f2 are the wrappers placed before and after the pop-up div. Each of
        ' their lines starts with _space_level, so the emitted markup keeps the caller's
        ' indentation.
        Dim menu_f1 As String = ""
        Dim menu_f2 As String = ""

        ' Ends the caller's current cell and row and opens a fresh row and cell, so the pop-up div
        ' gets its own table cell.
        menu_f1 = menu_f1 + _space_level + "</td>" + NL
        menu_f1 = menu_f1 + _space_level + "</tr>" + NL
        menu_f1 = menu_f1 + _space_level + "<tr>" + NL
        menu_f1 = menu_f1 + _space_level + "<td>" + NL

        ' Closes the cell and row opened by menu_f1, then the caller's table and its div.
        menu_f2 = menu_f2 + _space_level + "</td>" + NL
        menu_f2 = menu_f2 + _space_level + "</tr>" + NL
        menu_f2 = menu_f2 + _space_level + "</table>" + NL
        ' The div closed here is the caller's enclosing div. The pop-up div itself is closed
        ' separately, just before menu_f2 is appended.
        menu_f2 = menu_f2 + _space_level + "</div>" + NL

        ' is_menu_content accumulates the returned markup in a fixed order: menu_f1, then the
        ' pop-up div with its table, then menu_f2. It is a local string and shares only its name
        ' with the row's is_menu_content field.
        Dim is_menu_content As String = ""

        ' menu_f1 must be written first so the pop-up div lands in the fresh cell, not in the
        ' caller's open cell.
        is_menu_content = is_menu_content + menu_f1

        ' i is the loop index for the item loop of every language branch. At most one branch runs
        ' per call, so the shared variable never carries a value from one loop into another.
        Dim i As Integer
        ' space_level collects the item and separator markup produced by the branches below. The
        ' parameter _space_level is only the prefix written before every emitted line. The
        ' collected markup is inserted into the pop-up table when the block is assembled near the
        ' end.
        Dim space_level As String = ""

        ' menu_text_align is either empty or a ready-made attribute with a leading space, so it
        ' can be concatenated straight into the td tags.
        Dim menu_text_align As String = ""
        ' Values other than Left, Center or Right add no align attribute.
        Select Case a("is_menu_text_align").ToString
            Case "Left"
                menu_text_align = " align=""left"""
            Case "Center"
                menu_text_align = " align=""center"""
            Case "Right"
                menu_text_align = " align=""right"""
        End Select

        ' With html content "1", is_menu_content is inserted as is, in place of the item list.
        If a("is_menu_html_content").ToString() = "1" Then
            space_level = "<table width=""100%"" border=""0"" cellspacing=""0"" cellpadding=""4"" align=""center""><tr><td>" & a("is_menu_content").ToString & "</td></tr></table>" + NL
        Else
            ' The output language follows the page extension in the first row of dt_system_set.
            ' Any other extension leaves the item list empty, so the pop-up holds an empty table.
            Select Case dt_system_set.Rows(0)("file_ext")
                ' The "(Include)" variants share the plain branch, so an included static file gets
                ' the same markup as a full page. This branch writes only static links and
                ' generates no database code.
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    'static url
                    Dim array_no_data_source_table_field As String() = a("is_menu_content").ToString().Split(Chr(126))
                    For i = 0 To array_no_data_source_table_field.Length - 1

                        ' Empty segments, for example from a trailing "~", produce no item.
                        If array_no_data_source_table_field(i) <> "" Then
                            Dim array_no_data_source_table_field_item As String() = array_no_data_source_table_field(i).Split("|")
                            ' A new uc_menu is created for each segment. A short segment therefore
                            ' leaves its missing fields at the control's initial values instead of
                            ' inheriting them from the previous item.
                            Dim uc_menu_item As New uc_menu
                            ' String.Split always returns at least one element, so field 0 exists
                            ' even for a segment without any "|".
                            If array_no_data_source_table_field_item.Length >= 0 Then
                                uc_menu_item.menu_title.Text = array_no_data_source_table_field_item(0)
                            End If
                            ' Each later field is copied only when the segment has enough parts.
                            ' "Home" alone sets only menu_title and leaves fields 1 to 9
                            ' untouched.
                            If array_no_data_source_table_field_item.Length > 1 Then
                                ' menu_link and url_target (fields 1 and 2) are read only by the
                                ' database-item code in the other branches. Static items never use
                                ' them.
                                uc_menu_item.menu_link.Text = array_no_data_source_table_field_item(1)
                            End If
                            If array_no_data_source_table_field_item.Length > 2 Then
                                uc_menu_item.url_target.Text = array_no_data_source_table_field_item(2)
                            End If
                            If array_no_data_source_table_field_item.Length > 3 Then
                                ' data_table (field 3) is the one field that decides between a
                                ' static link and a database loop for an item.
                                uc_menu_item.data_table.Text = array_no_data_source_table_field_item(3)
                            End If
                            If array_no_data_source_table_field_item.Length > 4 Then
                                uc_menu_item.para_field.Text = array_no_data_source_table_field_item(4)
                            End If
                            If array_no_data_source_table_field_item.Length > 5 Then
                                ' template_item_field_title (field 5) names the column whose value
                                ' becomes the visible link text of each database record.
                                uc_menu_item.template_item_field_title.Text = array_no_data_source_table_field_item(5)
                            End If
                            If array_no_data_source_table_field_item.Length > 6 Then
                                ' menu_link1 and url_target1 (fields 6 and 7) are the href and
                                ' target of static items in every branch.
                                uc_menu_item.menu_link1.Text = array_no_data_source_table_field_item(6)
                            End If
                            If array_no_data_source_table_field_item.Length > 7 Then
                                uc_menu_item.url_target1.Text = array_no_data_source_table_field_item(7)
                            End If
                            If array_no_data_source_table_field_item.Length > 8 Then
                                ' data_tj (field 8) is raw SQL text that the database branches
                                ' append after "where 1=1".
                                uc_menu_item.data_tj.Text = array_no_data_source_table_field_item(8)
                            End If
                            If array_no_data_source_table_field_item.Length > 9 Then
                                ' para_value_field (field 9) names the column whose value fills
                                ' the query-string parameter of each database record.
                                uc_menu_item.para_value_field.Text = array_no_data_source_table_field_item(9)
                            End If

                            ' When field 3 names a table, this branch writes no item at all,
                            ' because a static page cannot run the query. Only the separator test
                            ' below still runs for that segment.
                            If uc_menu_item.data_table.Text <> "" Then
                            Else
                                ' Static items use fields 6 and 7 (menu_link1, url_target1), not
                                ' fields 1 and 2. Vertical menus give each item its own row.
                                ' Horizontal menus emit bare cells that go into the single row
                                ' opened when the table is assembled.
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "     <tr >" & NL
                                    ' The link text is field 0 read straight from the array, which
                                    ' is the same value as menu_title. Vertical items are indented
                                    ' with two non-breaking spaces and horizontal ones are not.
                                    ' The rowEnable and rowNotEnable classes swapped on hover must
                                    ' exist in the page's stylesheet for the highlight to show.
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20 " + menu_text_align + ">&nbsp;&nbsp;<a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                    space_level = space_level & _space_level & "     </tr>" & NL
                                Else
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20  " + menu_text_align + "><a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                End If
                            End If

                            ' Adds a separator cell after every segment except the last. The test
                            ' counts empty segments too, so "A~B~" also puts a separator after B.
                            If i + 1 < array_no_data_source_table_field.Length Then
                                ' In vertical mode the separator gets a row of its own, so it lies
                                ' between item rows. In horizontal mode it is one more cell in the
                                ' shared row, so it sits between items side by side.
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      <tr >" & NL
                                End If
                                ' font-size:1px stops the empty cell from growing to the height of
                                ' a text line, so is_menu_space_bg_height alone sets its height.
                                ' Unlike the per-record separator in the database branches, this
                                ' cell is written whether or not is_menu_space_bg is set.
                                space_level = space_level & _space_level & "      <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      </tr>" & NL
                                End If
                            End If
                        End If

                    Next
                ' Classic ASP output may contain database items. Each item with field 3 set
                ' becomes a VBScript block that loops over a recordset and writes one link per
                ' record.
                Case ".asp", ".asp(Include)"
                    ' data_source_name is worked out once per menu row, before any segment is
                    ' parsed. Every database item in this menu therefore uses the same name.
                    Dim data_source_name As String
                    ' This name becomes the recordset variable rs_<name> in the generated ASP, so
                    ' every database item in this menu shares that variable.
                    data_source_name = get_data_source_name(dt, a)

                    ' Parsing matches the static branch, plus field 10 below. Fields 3, 4, 5, 8
                    ' and 9 drive the generated query and link.
                    Dim array_no_data_source_table_field As String() = a("is_menu_content").ToString().Split(Chr(126))
                    For i = 0 To array_no_data_source_table_field.Length - 1

                        If array_no_data_source_table_field(i) <> "" Then
                            Dim array_no_data_source_table_field_item As String() = array_no_data_source_table_field(i).Split("|")
                            Dim uc_menu_item As New uc_menu
                            If array_no_data_source_table_field_item.Length >= 0 Then
                                uc_menu_item.menu_title.Text = array_no_data_source_table_field_item(0)
                            End If
                            If array_no_data_source_table_field_item.Length > 1 Then
                                uc_menu_item.menu_link.Text = array_no_data_source_table_field_item(1)
                            End If
                            If array_no_data_source_table_field_item.Length > 2 Then
                                uc_menu_item.url_target.Text = array_no_data_source_table_field_item(2)
                            End If
                            If array_no_data_source_table_field_item.Length > 3 Then
                                uc_menu_item.data_table.Text = array_no_data_source_table_field_item(3)
                            End If
                            If array_no_data_source_table_field_item.Length > 4 Then
                                uc_menu_item.para_field.Text = array_no_data_source_table_field_item(4)
                            End If
                            If array_no_data_source_table_field_item.Length > 5 Then
                                uc_menu_item.template_item_field_title.Text = array_no_data_source_table_field_item(5)
                            End If
                            If array_no_data_source_table_field_item.Length > 6 Then
                                uc_menu_item.menu_link1.Text = array_no_data_source_table_field_item(6)
                            End If
                            If array_no_data_source_table_field_item.Length > 7 Then
                                uc_menu_item.url_target1.Text = array_no_data_source_table_field_item(7)
                            End If
                            If array_no_data_source_table_field_item.Length > 8 Then
                                uc_menu_item.data_tj.Text = array_no_data_source_table_field_item(8)
                            End If
                            If array_no_data_source_table_field_item.Length > 9 Then
                                uc_menu_item.para_value_field.Text = array_no_data_source_table_field_item(9)
                            End If
                            If array_no_data_source_table_field_item.Length > 10 Then
                                ' Checked is set from the field text, so the field must read
                                ' "True" or "False". Any other text raises an
                                ' InvalidCastException. The field is read only when at least 11
                                ' fields exist.
                                uc_menu_item.is_link_function.Checked = array_no_data_source_table_field_item(10)
                            End If

                            ' Only the query text is built here, at generation time. The recordset
                            ' loop runs when the generated page is served. For field 3 "news" and
                            ' an empty field 8 the generated line is sql="select  * from news
                            ' where 1=1 ".
                            If uc_menu_item.data_table.Text <> "" Then
                                ' The "where 1=1" lets data_tj be appended unchanged, so data_tj
                                ' must be empty or start with an operator such as "and". For
                                ' example, data_tj " and show=1" gives "select * from news where
                                ' 1=1  and show=1".
                                space_level = space_level & _space_level & "	<%  sql=""select  * from " & uc_menu_item.data_table.Text & " where 1=1 " & uc_menu_item.data_tj.Text & """" & NL
                                ' Each database item creates, loops over and closes rs_<name>
                                ' inside its own block. Reusing the one variable across items
                                ' therefore never leaves two recordsets open at once.
                                space_level = space_level & _space_level & "	set rs_" & data_source_name & "=server.CreateObject(""adodb.recordset"")" & NL
                                ' The generated page must already define an ADO connection named
                                ' conn. The arguments 1,1 open a keyset cursor with read-only
                                ' locking.
                                space_level = space_level & _space_level & "	rs_" & data_source_name & ".open sql,conn,1,1" & NL
                                ' The %> ends the script block. The markup written from here to
                                ' the movenext block is repeated once for each record.
                                space_level = space_level & _space_level & "	do while not rs_" & data_source_name & ".eof %>" & NL
                                ' a_href1 is a link template written once here and evaluated by
                                ' the generated page for every record.
                                Dim a_href1 As String = ""
                                ' With the flag set, the link is built by get_left_link in the
                                ' generated page, which must be defined there.
                                If uc_menu_item.is_link_function.Checked Then
                                    ' From the item, only the target (field 2) and the displayed
                                    ' column (field 5) are used. The href is left entirely to
                                    ' get_left_link, which receives the whole recordset. The menu
                                    ' row's title becomes a single-quoted tooltip.
                                    a_href1 = "<a href=""<%=get_left_link(rs_" + data_source_name + ")%>"" target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><%=rs_" & data_source_name & "(""" & uc_menu_item.template_item_field_title.Text & """)%></font></a>"
                                Else
                                    ' A non-empty field 4 gives every record link its own
                                    ' parameter. Without it, all records share one static link.
                                    If uc_menu_item.para_field.Text <> "" Then

                                        ' If the link already has a query string, the parameter is
                                        ' joined with "&", otherwise with "?". For example,
                                        ' "list.asp?type=1" with parameter "id" becomes
                                        ' "list.asp?type=1&id=<%=rs_x("col")%>".
                                        If uc_menu_item.menu_link.Text.IndexOf("?") <> -1 Then
                                            a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & "&" & uc_menu_item.para_field.Text & "=<%=rs_" & data_source_name & "(""" & uc_menu_item.para_value_field.Text & """)%>"" target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><%=rs_" & data_source_name & "(""" & uc_menu_item.template_item_field_title.Text & """)%></font></a>"
                                        Else
                                            ' Without "?" in the link, the parameter starts the
                                            ' query string. For example "detail.asp" with
                                            ' parameter "id" and field 9 "news_id" gives
                                            ' "detail.asp?id=<%=rs_x("news_id")%>", so each record
                                            ' links with its own key.
                                            a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & "?" & uc_menu_item.para_field.Text & "=<%=rs_" & data_source_name & "(""" & uc_menu_item.para_value_field.Text & """)%>"" target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><%=rs_" & data_source_name & "(""" & uc_menu_item.template_item_field_title.Text & """)%></font></a>"
                                        End If
                                    Else
                                        ' Without a parameter field, every record repeats the same
                                        ' link and title text from fields 1 and 0, shown in white.
                                        a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & """ target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""#FFFFFF"">" & array_no_data_source_table_field_item(0) & "</font></a>"
                                    End If
                                End If

                                ' Vertical mode wraps each record in its own row. Horizontal mode
                                ' writes a bare cell that joins the shared row opened during
                                ' assembly.
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "	<tr >" & NL
                                    space_level = space_level & _space_level & "	<td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20 " & menu_text_align & ">" & a_href1 & "</td>" & NL
                                    space_level = space_level & _space_level & "	</tr>" & NL
                                Else
                                    space_level = space_level & _space_level & "	<td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20>" & a_href1 & "</td>" & NL
                                End If
                                ' Inside the loop, a separator follows each record only when a
                                ' separator image is set. This is separate from the separator
                                ' written after the whole item.
                                If a("is_menu_space_bg").ToString() <> "" Then
                                    If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                        space_level = space_level & _space_level & "      <tr >" & NL
                                    End If

                                    space_level = space_level & _space_level & "      <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL

                                    If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                        space_level = space_level & _space_level & "      </tr>" & NL
                                    End If
                                End If
                                ' The movenext must stay inside the loop, or the generated ASP
                                ' page never reaches eof and never finishes.
                                space_level = space_level & _space_level & "	<% rs_" & data_source_name & ".movenext" & NL
                                ' loop closes the VBScript do while. close releases the recordset
                                ' once eof is reached, and the trailing %> returns the generated
                                ' page to HTML.
                                space_level = space_level & _space_level & "	loop" & NL
                                space_level = space_level & _space_level & "	rs_" & data_source_name & ".close %>" & NL

                            Else
                                ' Items without a table are written as static links from fields 6
                                ' and 7, exactly as in the static branch.
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "     <tr >" & NL
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20 " + menu_text_align + ">&nbsp;&nbsp;<a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                    space_level = space_level & _space_level & "     </tr>" & NL
                                Else
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20  " + menu_text_align + "><a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                End If
                            End If

                            ' This separator follows the whole item, including a database item's
                            ' generated loop. It uses the same segment-count rule as the static
                            ' branch.
                            If i + 1 < array_no_data_source_table_field.Length Then
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      <tr >" & NL
                                End If
                                space_level = space_level & _space_level & "      <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      </tr>" & NL
                                End If
                            End If
                        End If

                    Next
                ' ASP.NET output emits inline C# code blocks. Fields are parsed only up to field 9
                ' and there is no link-function option, so database items always build their href
                ' from fields 1, 4 and 9.
                Case ".aspx", ".ascx"
                    Dim array_no_data_source_table_field As String() = a("is_menu_content").ToString().Split(Chr(126))
                    For i = 0 To array_no_data_source_table_field.Length - 1

                        If array_no_data_source_table_field(i) <> "" Then
                            Dim array_no_data_source_table_field_item As String() = array_no_data_source_table_field(i).Split("|")
                            Dim uc_menu_item As New uc_menu
                            If array_no_data_source_table_field_item.Length >= 0 Then
                                uc_menu_item.menu_title.Text = array_no_data_source_table_field_item(0)
                            End If
                            If array_no_data_source_table_field_item.Length > 1 Then
                                uc_menu_item.menu_link.Text = array_no_data_source_table_field_item(1)
                            End If
                            If array_no_data_source_table_field_item.Length > 2 Then
                                uc_menu_item.url_target.Text = array_no_data_source_table_field_item(2)
                            End If
                            If array_no_data_source_table_field_item.Length > 3 Then
                                uc_menu_item.data_table.Text = array_no_data_source_table_field_item(3)
                            End If
                            If array_no_data_source_table_field_item.Length > 4 Then
                                uc_menu_item.para_field.Text = array_no_data_source_table_field_item(4)
                            End If
                            If array_no_data_source_table_field_item.Length > 5 Then
                                uc_menu_item.template_item_field_title.Text = array_no_data_source_table_field_item(5)
                            End If
                            If array_no_data_source_table_field_item.Length > 6 Then
                                uc_menu_item.menu_link1.Text = array_no_data_source_table_field_item(6)
                            End If
                            If array_no_data_source_table_field_item.Length > 7 Then
                                uc_menu_item.url_target1.Text = array_no_data_source_table_field_item(7)
                            End If
                            If array_no_data_source_table_field_item.Length > 8 Then
                                uc_menu_item.data_tj.Text = array_no_data_source_table_field_item(8)
                            End If
                            If array_no_data_source_table_field_item.Length > 9 Then
                                uc_menu_item.para_value_field.Text = array_no_data_source_table_field_item(9)
                            End If

                            If uc_menu_item.data_table.Text <> "" Then
                                ' The stored condition is appended after "where 1=1", in the same
                                ' way as in the ASP branch.
                                space_level = space_level & _space_level & "      <% sql=""select * from " & uc_menu_item.data_table.Text & " where 1=1 " & uc_menu_item.data_tj.Text & """;" & NL
                                ' The generated C# relies on a cls_db helper in the target site.
                                ' Variables are suffixed with the row name so that menus with
                                ' different names do not clash on one page.
                                space_level = space_level & (_space_level & "		{DataTable dt_" & a("name") & "=cls_db.GetDataTable(sql);" & NL)
                                ' i_<name> is the row index. The loop reads Rows[i_<name>] and
                                ' stops when the index reaches Rows.Count, so an empty result
                                ' writes no records.
                                space_level = space_level & (_space_level & "		int i_" & a("name") & "=0;" & NL)
                                space_level = space_level & (_space_level & "		while(i_" & a("name") & "<dt_" & a("name") & ".Rows.Count){%>" & NL)
                                Dim a_href1 As String = ""
                                If uc_menu_item.para_field.Text <> "" Then
                                    If uc_menu_item.menu_link.Text.IndexOf("?") <> -1 Then
                                        ' Per-record values are read as
                                        ' dt_<name>.Rows[i_<name>]["column"], with the column
                                        ' names taken from fields 9 and 5. The choice between "?"
                                        ' and "&" follows the same rule as the ASP branch.
                                        a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & "&" & uc_menu_item.para_field.Text & "=<%=dt_" & a("name") & ".Rows[i_" & a("name") & "][""" & uc_menu_item.para_value_field.Text & """]%>"" target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><%=dt_" & a("name") & ".Rows[i_" & a("name") & "][""" & uc_menu_item.template_item_field_title.Text & """]%></font></a>"
                                    Else
                                        a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & "?" & uc_menu_item.para_field.Text & "=<%=dt_" & a("name") & ".Rows[i_" & a("name") & "][""" & uc_menu_item.para_value_field.Text & """]%>"" target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><%=dt_" & a("name") & ".Rows[i_" & a("name") & "][""" & uc_menu_item.template_item_field_title.Text & """]%></font></a>"
                                    End If
                                Else
                                    ' As in ASP, an item without field 4 repeats the same white
                                    ' link, built from fields 1 and 0, for every row of the table.
                                    a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & """ target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""#FFFFFF"">" & array_no_data_source_table_field_item(0) & "</font></a>"
                                End If

                                ' Vertical mode puts each record in its own row. Horizontal mode
                                ' writes a bare cell into the shared row opened during assembly.
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      <tr>" & NL
                                    space_level = space_level & _space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20 " & menu_text_align & ">" & a_href1 & "</td>" & NL
                                    space_level = space_level & _space_level & "      </tr>" & NL
                                Else
                                    space_level = space_level & _space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20  " & menu_text_align & ">" & a_href1 & "</td>" & NL
                                End If
                                ' A separator cell follows each record only when is_menu_space_bg
                                ' is set. This is the same rule as in the ASP loop.
                                If a("is_menu_space_bg").ToString() <> "" Then
                                    If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                        space_level = space_level & _space_level & "      <tr >" & NL
                                    End If

                                    space_level = space_level & _space_level & "      <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL

                                    If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                        space_level = space_level & _space_level & "      </tr>" & NL
                                    End If
                                End If
                                ' The counter increment must stay inside the while body, or the
                                ' generated loop never ends.
                                space_level = space_level & _space_level & "      <% i_" & a("name") & "=i_" & a("name") & "+1;" & NL
                                ' The first brace ends the while body and the second ends the
                                ' block opened before the DataTable declaration. Because that
                                ' block scopes dt_<name> and i_<name>, a second database item in
                                ' the same menu can declare them again in a sibling block without
                                ' a C# redeclaration error.
                                space_level = space_level & _space_level & "      }}%>" & NL

                            Else
                                ' Static items follow the same direction and alignment rules as
                                ' the static branch.
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "     <tr >" & NL
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20 " + menu_text_align + ">&nbsp;&nbsp;<a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                    space_level = space_level & _space_level & "     </tr>" & NL
                                Else
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20  " + menu_text_align + "><a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                End If
                            End If

                            If i + 1 < array_no_data_source_table_field.Length Then
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      <tr >" & NL
                                End If
                                space_level = space_level & _space_level & "      <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      </tr>" & NL
                                End If
                            End If
                        End If

                    Next
                ' PHP output embeds PHP blocks for database items. As in the ASP.NET branch, only
                ' fields 0 to 9 are read.
                Case ".php", ".php(Include)"
                    Dim array_no_data_source_table_field As String() = a("is_menu_content").ToString().Split(Chr(126))
                    For i = 0 To array_no_data_source_table_field.Length - 1

                        If array_no_data_source_table_field(i) <> "" Then
                            Dim array_no_data_source_table_field_item As String() = array_no_data_source_table_field(i).Split("|")
                            Dim uc_menu_item As New uc_menu
                            If array_no_data_source_table_field_item.Length > 0 Then
                                uc_menu_item.menu_title.Text = array_no_data_source_table_field_item(0)
                            End If
                            If array_no_data_source_table_field_item.Length > 1 Then
                                uc_menu_item.menu_link.Text = array_no_data_source_table_field_item(1)
                            End If
                            If array_no_data_source_table_field_item.Length > 2 Then
                                uc_menu_item.url_target.Text = array_no_data_source_table_field_item(2)
                            End If
                            If array_no_data_source_table_field_item.Length > 3 Then
                                uc_menu_item.data_table.Text = array_no_data_source_table_field_item(3)
                            End If
                            If array_no_data_source_table_field_item.Length > 4 Then
                                uc_menu_item.para_field.Text = array_no_data_source_table_field_item(4)
                            End If
                            If array_no_data_source_table_field_item.Length > 5 Then
                                uc_menu_item.template_item_field_title.Text = array_no_data_source_table_field_item(5)
                            End If
                            If array_no_data_source_table_field_item.Length > 6 Then
                                uc_menu_item.menu_link1.Text = array_no_data_source_table_field_item(6)
                            End If
                            If array_no_data_source_table_field_item.Length > 7 Then
                                uc_menu_item.url_target1.Text = array_no_data_source_table_field_item(7)
                            End If
                            If array_no_data_source_table_field_item.Length > 8 Then
                                uc_menu_item.data_tj.Text = array_no_data_source_table_field_item(8)
                            End If
                            If array_no_data_source_table_field_item.Length > 9 Then
                                uc_menu_item.para_value_field.Text = array_no_data_source_table_field_item(9)
                            End If

                            If uc_menu_item.data_table.Text <> "" Then
                                ' The generated PHP relies on a $db object with query and
                                ' fetch_row methods in the target site. The loop ends when
                                ' fetch_row returns a false value.
                                space_level = space_level & _space_level & "<?php  $sql=""select * from " & uc_menu_item.data_table.Text & " where 1=1 " & uc_menu_item.data_tj.Text & """;" + NL
                                ' Variables carry the row name as a suffix, for example
                                ' $result_nav for a row named nav, so different menus on one page
                                ' keep separate result sets. PHP variables are not block-scoped,
                                ' so two database items in the same menu reuse and overwrite them.
                                space_level = space_level & _space_level & "   $result_" & a("name") & "=$db->query($sql);" & NL
                                space_level = space_level & _space_level & "   $i_" & a("name") & "=0;" & NL
                                ' The assignment inside the condition fetches the next row into
                                ' $r_<name> on each pass. The trailing ?> returns to HTML, so the
                                ' rows written after it repeat for each record.
                                space_level = space_level & _space_level & "   while($r_" & a("name") & "=$db->fetch_row($result_" & a("name") & ")){?>" & NL

                                ' This branch always writes a row per record plus a separator row,
                                ' whatever the direction or separator image.
                                space_level = space_level & _space_level & "<tr >" & NL
                                Dim a_href1 As String = ""
                                If uc_menu_item.para_field.Text <> "" Then
                                    If uc_menu_item.menu_link.Text.IndexOf("?") <> -1 Then
                                        ' Per-record values are echoed from $r_<name> using the
                                        ' column names in fields 9 and 5. The choice between "?"
                                        ' and "&" follows the same rule as the other database
                                        ' branches.
                                        a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & "&" & uc_menu_item.para_field.Text & "=<?php echo($r_" & a("name") & "[""" & uc_menu_item.para_value_field.Text & """]);?>"" target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><?php echo($r_" & a("name") & "[""" & uc_menu_item.template_item_field_title.Text & """]);?></font></a>"
                                    Else
                                        a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & "?" & uc_menu_item.para_field.Text & "=<?php echo($r_" & a("name") & "[""" & uc_menu_item.para_value_field.Text & """]);?>"" target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><?php echo($r_" & a("name") & "[""" & uc_menu_item.template_item_field_title.Text & """]);?></font></a>"
                                    End If
                                Else
                                    a_href1 = "<a href=""" & uc_menu_item.menu_link.Text & """ target=""" & uc_menu_item.url_target.Text & """ title='" & a("title") & "'><font color=""#FFFFFF"">" & array_no_data_source_table_field_item(0) & "</font></a>"
                                End If

                                ' The record cell always sits inside the row opened above, so
                                ' horizontal menus also get one row per record in this branch.
                                space_level = space_level & _space_level & "<td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20>" & a_href1 & "</td>" & NL

                                space_level = space_level & _space_level & "</tr>" & NL
                                space_level = space_level & _space_level & "<tr >" & NL
                                space_level = space_level & _space_level & "<td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                space_level = space_level & _space_level & "</tr>" & NL

                                ' The $i_ counter does not control the loop; fetch_row does.
                                space_level = space_level & _space_level & "<?php  $i_" & a("name") & "=$i_" & a("name") & "+1;" & NL
                                ' }?> ends the while body and leaves PHP, so nothing written after
                                ' this line is repeated.
                                space_level = space_level & _space_level & "   }?>" & NL

                            Else
                                ' Static items in PHP output honour direction and alignment
                                ' exactly as in the static branch.
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "     <tr >" & NL
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20 " + menu_text_align + ">&nbsp;&nbsp;<a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                    space_level = space_level & _space_level & "     </tr>" & NL
                                Else
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20  " + menu_text_align + "><a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                End If
                            End If

                            ' The item-level separator still follows the direction setting, even
                            ' though the database records above always use rows.
                            If i + 1 < array_no_data_source_table_field.Length Then
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      <tr >" & NL
                                End If
                                space_level = space_level & _space_level & "      <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      </tr>" & NL
                                End If
                            End If
                        End If

                    Next
                ' JSP output writes static items only. An item with field 3 set produces no cell,
                ' just as in the static HTML branch.
                Case ".jsp", ".jsp(Include)"
                    Dim array_no_data_source_table_field As String() = a("is_menu_content").ToString().Split(Chr(126))
                    For i = 0 To array_no_data_source_table_field.Length - 1

                        If array_no_data_source_table_field(i) <> "" Then
                            Dim array_no_data_source_table_field_item As String() = array_no_data_source_table_field(i).Split("|")
                            Dim uc_menu_item As New uc_menu
                            If array_no_data_source_table_field_item.Length >= 0 Then
                                uc_menu_item.menu_title.Text = array_no_data_source_table_field_item(0)
                            End If
                            If array_no_data_source_table_field_item.Length > 1 Then
                                uc_menu_item.menu_link.Text = array_no_data_source_table_field_item(1)
                            End If
                            If array_no_data_source_table_field_item.Length > 2 Then
                                uc_menu_item.url_target.Text = array_no_data_source_table_field_item(2)
                            End If
                            If array_no_data_source_table_field_item.Length > 3 Then
                                uc_menu_item.data_table.Text = array_no_data_source_table_field_item(3)
                            End If
                            If array_no_data_source_table_field_item.Length > 4 Then
                                uc_menu_item.para_field.Text = array_no_data_source_table_field_item(4)
                            End If
                            If array_no_data_source_table_field_item.Length > 5 Then
                                uc_menu_item.template_item_field_title.Text = array_no_data_source_table_field_item(5)
                            End If
                            If array_no_data_source_table_field_item.Length > 6 Then
                                uc_menu_item.menu_link1.Text = array_no_data_source_table_field_item(6)
                            End If
                            If array_no_data_source_table_field_item.Length > 7 Then
                                uc_menu_item.url_target1.Text = array_no_data_source_table_field_item(7)
                            End If
                            If array_no_data_source_table_field_item.Length > 8 Then
                                uc_menu_item.data_tj.Text = array_no_data_source_table_field_item(8)
                            End If
                            If array_no_data_source_table_field_item.Length > 9 Then
                                uc_menu_item.para_value_field.Text = array_no_data_source_table_field_item(9)
                            End If

                            ' Database items fall into the empty branch and are skipped. Only the
                            ' separator test below still runs for them.
                            If uc_menu_item.data_table.Text <> "" Then
                            Else
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "     <tr >" & NL
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20 " + menu_text_align + ">&nbsp;&nbsp;<a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                    space_level = space_level & _space_level & "     </tr>" & NL
                                Else
                                    space_level = space_level & (_space_level & "      <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20  " + menu_text_align + "><a href=""" & uc_menu_item.menu_link1.Text & """ target=""" & uc_menu_item.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & array_no_data_source_table_field_item(0) & "</font></a></td>" & NL)
                                End If
                            End If

                            If i + 1 < array_no_data_source_table_field.Length Then
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      <tr >" & NL
                                End If
                                space_level = space_level & _space_level & "      <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                If a("is_menu_Direction").ToString() = "Vertical Direction" Then
                                    space_level = space_level & _space_level & "      </tr>" & NL
                                End If
                            End If
                        End If

                    Next
            End Select
        End If
        ' The div id is div_name + "_" + row name + "_menu", for example "nav_home_menu". Show and
        ' hide scripts elsewhere must use the same id, so this pattern cannot change on its own.
        is_menu_content = is_menu_content + _space_level & "<div id=""" & div_name & "_" & a("name") & "_menu"" " & create_menu_height & ">" & NL
        ' The html content flag is tested again here to pick the table layout. The branches above
        ' have already decided how the items were built.
        If a("is_menu_html_content").ToString() = "1" Then
            ' HTML mode writes the stored content straight into a padded one-cell table.
            is_menu_content = is_menu_content + _space_level & "  <table width=""100%"" border=""0"" cellspacing=""0"" cellpadding=""4"" align=""center""><tr><td>" & a("is_menu_content") & "</td></tr></table>" & NL
        Else
            ' In horizontal mode all item cells share one row, opened here and closed after them.
            ' In vertical mode each item writes its own rows.
            is_menu_content = is_menu_content + _space_level & "  <table width=""100%"" height=""" & a("is_menu_height") & """ border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL
            ' The shared row is opened only for the exact text "Horizontal Direction".
            If a("is_menu_Direction").ToString() = "Horizontal Direction" Then
                is_menu_content = is_menu_content + _space_level & "      <tr >" & NL
            End If
            ' space_level holds every item and separator cell built by the selected branch. For
            ' empty content the table gets no item cells.
            is_menu_content = is_menu_content + space_level
            If a("is_menu_Direction").ToString() = "Horizontal Direction" Then
                ' The row opened above closes only after all item cells, so every horizontal item
                ' and separator shares that one row.
                is_menu_content = is_menu_content + _space_level & "      </tr >" & NL
            End If
            is_menu_content = is_menu_content + _space_level & "  </table>" & NL
        End If

        ' This closes the pop-up div. The caller's enclosing div is closed next, by menu_f2.
        is_menu_content = is_menu_content + _space_level & "</div>" & NL
        ' menu_f2 already ends with a line break, so this adds a blank line after the block.
        is_menu_content = is_menu_content + menu_f2 + NL
        ' The returned block already closes the caller's cell, row, table and div, so it must be
        ' the last thing written into that table.
        Return is_menu_content
    End Function

End Module
