' Builds the markup for one hover-menu cell of a cut page: a trigger block with the cut image, an
' optional link and text, followed by a hidden dropdown div that the trigger's mouse handlers show
' and hide. The single function reads the cell's settings from the DataRow a. It picks an output
' dialect from the file_ext of the first row of power.dt_system_set and returns the whole block as
' one string. Menu items come either as raw HTML or as a '~'-separated list of '|'-separated
' fields. For ASP and ASPX targets an item can name a table, and the function then writes
' server-side loops that render one row per record. Image paths depend on div_name and on
' all_path_is_absolute and out_format, which are read but never set here.
Imports System
Imports Microsoft.VisualBasic
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Drawing
Imports SimplePsd
Partial Public Module cut

    ''' <summary>
    ''' dt is passed only to get_data_source_name in the ASP branch. _space_level is put before each
    ''' written line as indentation. div_name prefixes both the image path and the element ids, so
    ''' the same div_name and a("name") pair must be used wherever the cut image and this menu are
    ''' expected to match.
    ''' </summary>
    Function create_is_menu_content_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As DataRow) As String
        ' mouse_str stays empty when no hover image is set, and the img tag then gets no swap
        ' handlers at all.
        Dim mouse_str As String = ""

        ' The image swap is written only when a hover image is set. With jsChangeRecovery "1",
        ' mouse-out restores the cut image <all_path_is_absolute>images/<div_name>/<div_name>_<name>.<out_format>. For
        ' example, with an empty prefix, div_name "top", name "3" and out_format "jpg" give images/top/top_3.jpg.
        If a("jsChangeImgFile").ToString() <> "" Then
            ' Any value other than "1" writes only the mouse-over handler, so the hover image
            ' stays in place after the pointer leaves.
            If a("jsChangeRecovery").ToString() = "1" Then
                mouse_str = " onMouseOver=""this.src ='" & a("jsChangeImgFile").ToString() & "';"" onMouseOut=""this.src ='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & "';"""

            Else
                mouse_str = " onMouseOver=""this.src ='" & a("jsChangeImgFile").ToString() & "';"""
            End If
        End If
        '=================================================================================================
        Dim menu_css As String = ""
        ' max_height adds a fixed height with scrolling only when is_menu_height is filled. For
        ' example, "200" gives "height:200px;overflow:auto;", and an empty value lets the dropdown
        ' grow with its content.
        Dim max_height As String = ""
        ' The test uses ToString, so a DBNull height is treated like an empty string.
        If a("is_menu_height").ToString() <> "" Then
            max_height = "height:" & a("is_menu_height").ToString() & "px;overflow:auto;"
        Else
            max_height = ""
        End If
        ' The two style strings differ only in font-weight (and one space). display:none keeps the
        ' dropdown hidden until the outer div's mouse-over clears it. left is written exactly as
        ' stored in is_menu_x with no unit added, while width, font size and border width get "px"
        ' appended.
        If a("is_menu_font_bold").ToString() = "1" Then

            menu_css = " style=""position:absolute;left:" & a("is_menu_x") & "; width:" & a("is_menu_width") & "px;" & max_height & "padding:1px; display:none;font-size:" & a("is_menu_font_size") & "px;font-weight:bold; background-color:" & a("is_menu_bg_color") & ";border: solid " & a("is_menu_border_color") & " " & a("is_menu_border_width") & "px;"""

        Else
            menu_css = " style=""position:absolute;left:" & a("is_menu_x") & "; width:" & a("is_menu_width") & "px; " & max_height & "padding:1px; display:none;font-size:" & a("is_menu_font_size") & "px;font-weight:normal; background-color:" & a("is_menu_bg_color") & ";border: solid " & a("is_menu_border_color") & " " & a("is_menu_border_width") & "px;"""

        End If
        '=================================================================================================
        Dim out_str As String
        ' Starting with a newline puts the generated block on its own line in the page being
        ' built.
        out_str = NL

        ' The dialect comes from the first system-settings row. A plain extension and its
        ' "(Include)" form share one branch. An extension that matches no Case leaves out_str as
        ' just the newline.
        Select Case power.dt_system_set.Rows(0)("file_ext")
            ' In every branch the outer div shows the dropdown by setting its display to '' on
            ' mouse-over and hides it on mouse-out. It refers to the dropdown by its id as a
            ' script global, so with div_name "top" and name "3" both sides must use top_3_menu.
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                '*********************************************************        
                '*********************************************************
                out_str += _space_level & "      <div  onmouseover=""" & div_name & "_" & a("name") & "_menu.style.display='';"" onmouseout=""" & div_name & "_" & a("name") & "_menu.style.display='none';"">" & NL
                ' The trigger holds the optional link wrapping the image. The opening and closing
                ' anchor tags are guarded by the same url test so they always pair up.
                out_str += _space_level & "             <div>"
                If a("url").ToString() <> "" Then
                    out_str += "<a href='" & a("url") & "' target='" & a("url_target") & "' title='" & a("title") & "'>"
                End If
                ' is_img is used directly as a Boolean. The image gets the cell's w and h as its
                ' size, and mouse_str is appended so the hover swap applies to this image only.
                If a("is_img") Then
                    out_str += "<img src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & "' width='" & a("w") & "' height='" & a("h") & "' border='0'  " & mouse_str & "/>"
                End If
                If a("url").ToString() <> "" Then
                    out_str += "</a>"
                End If
                out_str += "</div>" & NL
                ' The dropdown div's id must equal the name used in the outer div's handlers;
                ' menu_css positions it absolutely and keeps it hidden at first.
                out_str += _space_level & "             <div id=""" & div_name & "_" & a("name") & "_menu"" " & menu_css & ">" & NL

                ' With the flag "1", is_menu_content is written as raw HTML into the dropdown and
                ' no item parsing happens.
                If a("is_menu_html_content").ToString() = "1" Then
                    out_str += _space_level & "                " & a("is_menu_content") & NL
                Else
                    out_str += _space_level & "                <table width=""90%"" border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL
                    ' Items are separated by "~" and fields by "|". For example,
                    ' "Home|index.htm|_self~News|news.htm|_blank" gives two items, and the first
                    ' has title Home, link index.htm and target _self.
                    Dim _m() As String = a("is_menu_content").ToString().Split("~")
                    Dim i As Integer
                    For i = 0 To _m.Length - 1
                        ' Empty items, such as those produced by a trailing "~" or by "~~", are
                        ' skipped and produce no row.
                        If _m(i) <> "" Then
                            Dim _m_Line() As String = _m(i).Split("|")
                            ' A fresh uc_menu is used only as a holder for the parsed fields. Each
                            ' field is assigned only when the item has that many parts, so a short
                            ' item leaves the later fields at whatever the new instance holds.
                            Dim S_M_OBJ As New uc_menu
                            If _m_Line.Length > 0 Then S_M_OBJ.menu_title.Text = _m_Line(0) '内容标题 menu_title_field
                            If _m_Line.Length > 1 Then S_M_OBJ.menu_link.Text = _m_Line(1) '链接
                            If _m_Line.Length > 2 Then S_M_OBJ.url_target.Text = _m_Line(2) '链接目标
                            If _m_Line.Length > 3 Then S_M_OBJ.data_table.Text = _m_Line(3) '数据源 
                            If _m_Line.Length > 4 Then S_M_OBJ.para_field.Text = _m_Line(4) '传递参数 等于号 
                            If _m_Line.Length > 5 Then S_M_OBJ.template_item_field_title.Text = _m_Line(5) '模板中的列表项目标题 名称

                            out_str += _space_level & "                   <tr >" & NL
                            ' Each row links to field 1 with target field 2, shows field 0 in
                            ' white, and swaps its class between rowEnable and rowNotEnable while
                            ' hovered. The title attribute comes from the cell, not from the item.
                            out_str += _space_level & "                     <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20><a href=""" & S_M_OBJ.menu_link.Text & """ target=""" & S_M_OBJ.url_target.Text & """ title='" & a("title") & "'><font color=""#FFFFFF"">" & _m_Line(0) & "</font></a></td>" & NL
                            out_str += _space_level & "                   </tr>" & NL

                        End If
                    Next
                    out_str += _space_level & "                 </table>" & NL
                End If
                ' The dropdown div closes before the outer div, matching the nesting opened above.
                out_str += _space_level & "            </div>" & NL
                out_str += _space_level & "     </div>" & NL
                '*********************************************************        
                '*********************************************************
            Case ".asp", ".asp(Include)"
                '*********************************************************        
                '*********************************************************
                out_str += _space_level & "      <div  onmouseover=""" & div_name & "_" & a("name") & "_menu.style.display='';"" onmouseout=""" & div_name & "_" & a("name") & "_menu.style.display='none';"">" & NL
                ' The ASP trigger block is built the same way as the HTML one: an optional link
                ' around the optional cut image, with no word text.
                out_str += _space_level & "             <div>"
                If a("url").ToString() <> "" Then
                    out_str += "<a href='" & a("url") & "' target='" & a("url_target") & "' title='" & a("title") & "'>"
                End If
                If a("is_img") Then
                    out_str += "<img src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & "' width='" & a("w") & "' height='" & a("h") & "' border='0' " & mouse_str & "/>"
                End If
                If a("url").ToString() <> "" Then
                    out_str += "</a>"
                End If
                out_str += "</div>" & NL
                out_str += _space_level & "             <div id=""" & div_name & "_" & a("name") & "_menu"" " & menu_css & ">" & NL

                If a("is_menu_html_content").ToString() = "1" Then
                    out_str += _space_level & "                " & a("is_menu_content") & NL
                Else
                    out_str += _space_level & "                <table width=""90%"" border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL
                    Dim _m() As String = a("is_menu_content").ToString().Split("~")
                    Dim i As Integer
                    For i = 0 To _m.Length - 1
                        If _m(i) <> "" Then
                            Dim _m_Line() As String = _m(i).Split("|")
                            Dim S_M_OBJ As New uc_menu
                            If _m_Line.Length > 0 Then S_M_OBJ.menu_title.Text = _m_Line(0) '内容标题 menu_title_field
                            If _m_Line.Length > 1 Then S_M_OBJ.menu_link.Text = _m_Line(1) '链接
                            If _m_Line.Length > 2 Then S_M_OBJ.url_target.Text = _m_Line(2) '链接目标
                            If _m_Line.Length > 3 Then S_M_OBJ.data_table.Text = _m_Line(3) '数据源 
                            If _m_Line.Length > 4 Then S_M_OBJ.para_field.Text = _m_Line(4) '传递参数 等于号 
                            If _m_Line.Length > 5 Then S_M_OBJ.template_item_field_title.Text = _m_Line(5) '模板中的列表项目标题 名称
                            ' Fields 6 to 8 are read only in the server-side dialects. Field 6 is
                            ' the static link, field 7 its target, and field 8 extra SQL appended
                            ' after the where clause.
                            If _m_Line.Length > 6 Then S_M_OBJ.menu_link1.Text = _m_Line(6)
                            If _m_Line.Length > 7 Then S_M_OBJ.url_target1.Text = _m_Line(7)
                            If _m_Line.Length > 8 Then S_M_OBJ.data_tj.Text = _m_Line(8)


                            ' A non-empty field 3 turns the item into a classic ASP recordset loop
                            ' that writes one table row per record instead of a single row.
                            If S_M_OBJ.data_table.Text <> "" Then
                                ' "where 1=1" lets field 8 be empty or start with a condition
                                ' joined by "and". For example, table news and field 8 " and
                                ' hot=1" give "select  * from news where 1=1  and hot=1".
                                out_str += _space_level & "                   <%  sql=""select  * from " & S_M_OBJ.data_table.Text & " where 1=1 " & S_M_OBJ.data_tj.Text & """" & NL
                                ' The recordset variable name comes from get_data_source_name(dt,
                                ' a), which is called again for every later reference. It must
                                ' return the same value each time so that the open, loop, field
                                ' reads and close all use one variable.
                                out_str += _space_level & "                           set rs_" & get_data_source_name(dt, a) & "=server.CreateObject(""adodb.recordset"")" & NL
                                ' The generated code opens the recordset on a variable named conn,
                                ' so the page that includes this output has to define conn first.
                                out_str += _space_level & "                           rs_" & get_data_source_name(dt, a) & ".open sql,conn,1,1" & NL
                                out_str += _space_level & "                           do while not rs_" & get_data_source_name(dt, a) & ".eof %>" & NL
                                out_str += _space_level & "                   <tr >" & NL
                                Dim a_str As String = ""
                                ' With a parameter field, the href is field 1 followed by that
                                ' column's value, and the link text is the column named in field
                                ' 5. For example, link "news.asp?id=" and field "id" give href
                                ' news.asp?id=<%=rs_X("id")%>, where rs_X is the recordset name.
                                If S_M_OBJ.para_field.Text <> "" Then
                                    a_str = "<a href=""" & S_M_OBJ.menu_link.Text & "<%=rs_" & get_data_source_name(dt, a) & "(""" & S_M_OBJ.para_field.Text & """)%>"" target=""" & S_M_OBJ.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><%=rs_" & get_data_source_name(dt, a) & "(""" & S_M_OBJ.template_item_field_title.Text & """)%></font></a>"
                                Else
                                    ' Without a parameter field, the same static link with field 0
                                    ' as its white text is repeated once for every record.
                                    a_str = "<a href=""" & S_M_OBJ.menu_link.Text & """ target=""" & S_M_OBJ.url_target.Text & """ title='" & a("title") & "'><font color=""#FFFFFF"">" & _m_Line(0) & "</font></a>"
                                End If
                                out_str += _space_level & "                     <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20>" & a_str & "</td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                                ' movenext must come before loop, or the generated loop would
                                ' never reach eof. The recordset is closed only after the loop
                                ' ends.
                                out_str += _space_level & "                   <% rs_" & get_data_source_name(dt, a) & ".movenext" & NL
                                out_str += _space_level & "                          loop" & NL
                                out_str += _space_level & "                          rs_" & get_data_source_name(dt, a) & ".close %>" & NL
                            Else
                                out_str += _space_level & "                   <tr >" & NL
                                ' Items with no data table link to fields 6 and 7, not fields 1
                                ' and 2, and use is_menu_color for the text.
                                out_str += _space_level & "                     <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20><a href=""" & S_M_OBJ.menu_link1.Text & """ target=""" & S_M_OBJ.url_target1.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """>" & _m_Line(0) & "</font></a></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL

                            End If
                            ' A separator row follows an item when a separator background is set
                            ' and i is not the last index of the raw split. For "A|a~B|b~", the
                            ' split has three entries, so item B at index 1 still gets a separator
                            ' because 1 + 1 < 3.
                            If a("is_menu_space_bg").ToString() <> "" And i + 1 < _m.Length Then
                                out_str += _space_level & "                   <tr >" & NL
                                ' The separator is an empty cell whose height and background image
                                ' come from the cell settings.
                                out_str += _space_level & "                     <td height='" & a("is_menu_space_bg_height").ToString() & "' style='background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                            End If
                        End If
                    Next
                    out_str += _space_level & "                 </table>" & NL
                End If
                out_str += _space_level & "            </div>" & NL
                out_str += _space_level & "     </div>" & NL
                '*********************************************************        
                '*********************************************************

            Case ".aspx", ".ascx"
                '*********************************************************        
                '*********************************************************
                out_str += _space_level & "      <div  onmouseover=""" & div_name & "_" & a("name") & "_menu.style.display='';"" onmouseout=""" & div_name & "_" & a("name") & "_menu.style.display='none';"">" & NL
                ' The ASPX trigger matches the ASP one, except that the cell's word text is added
                ' inside the link after the image.
                out_str += _space_level & "             <div>"
                If a("url").ToString() <> "" Then
                    out_str += "<a href='" & a("url") & "' target='" & a("url_target") & "' title='" & a("title") & "'>"
                End If
                If a("is_img") Then
                    out_str += "<img src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & "' width='" & a("w") & "' height='" & a("h") & "' border='0' " & mouse_str & "/>"
                End If
                ' The word text is written as stored, so it can carry markup of its own.
                If a("word").ToString() <> "" Then
                    out_str = out_str & a("word").ToString()
                End If
                If a("url").ToString() <> "" Then
                    out_str += "</a>"
                End If
                out_str += "</div>" & NL
                out_str += _space_level & "             <div id=""" & div_name & "_" & a("name") & "_menu"" " & menu_css & ">" & NL

                If a("is_menu_html_content").ToString() = "1" Then
                    out_str += _space_level & "                " & a("is_menu_content") & NL
                Else
                    out_str += _space_level & "                <table width=""90%"" border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL
                    Dim _m() As String = a("is_menu_content").ToString().Split("~")
                    Dim i As Integer
                    For i = 0 To _m.Length - 1
                        If _m(i) <> "" Then
                            Dim _m_Line() As String = _m(i).Split("|")
                            Dim S_M_OBJ As New uc_menu
                            If _m_Line.Length > 0 Then S_M_OBJ.menu_title.Text = _m_Line(0) '内容标题 menu_title_field
                            If _m_Line.Length > 1 Then S_M_OBJ.menu_link.Text = _m_Line(1) '链接
                            If _m_Line.Length > 2 Then S_M_OBJ.url_target.Text = _m_Line(2) '链接目标
                            If _m_Line.Length > 3 Then S_M_OBJ.data_table.Text = _m_Line(3) '数据源 
                            If _m_Line.Length > 4 Then S_M_OBJ.para_field.Text = _m_Line(4) '传递参数 等于号 
                            If _m_Line.Length > 5 Then S_M_OBJ.template_item_field_title.Text = _m_Line(5) '模板中的列表项目标题 名称
                            If _m_Line.Length > 6 Then S_M_OBJ.menu_link1.Text = _m_Line(6)
                            If _m_Line.Length > 7 Then S_M_OBJ.url_target1.Text = _m_Line(7)
                            If _m_Line.Length > 8 Then S_M_OBJ.data_tj.Text = _m_Line(8)

                            If S_M_OBJ.data_table.Text <> "" Then
                                ' The ASPX loop is written as inline C#, which is why its
                                ' statements end with semicolons and rows are indexed with
                                ' brackets.
                                out_str += _space_level & "                   <%  sql=""select * from " & S_M_OBJ.data_table.Text & " where 1=1 " & S_M_OBJ.data_tj.Text & """;" & NL
                                ' cls_db.GetDataTable loads the rows, and the locals dt_ and i_
                                ' are named after a("name"). Two menus with the same name in one
                                ' generated page would therefore declare the same locals twice.
                                out_str += _space_level & "                           DataTable dt_" & a("name") & "=cls_db.GetDataTable(sql);" & NL
                                out_str += _space_level & "                           int i_" & a("name") & "=0;" & NL
                                ' A counter-driven while loop walks the rows by index. The counter
                                ' is incremented in the block written after each row.
                                out_str += _space_level & "                           while(i_" & a("name") & "<dt_" & a("name") & ".Rows.Count){%>" & NL
                                out_str += _space_level & "                   <tr >" & NL
                                Dim a_str As String = ""
                                If S_M_OBJ.para_field.Text <> "" Then
                                    ' With a parameter field, the href is field 1 followed by that
                                    ' column from the current row, and the text is the column
                                    ' named in field 5. For example, link "news.aspx?id=" and name
                                    ' "3" give news.aspx?id=<%=dt_3.Rows[i_3]["id"]%>.
                                    a_str = "<a href=""" & S_M_OBJ.menu_link.Text & "<%=dt_" & a("name") & ".Rows[i_" & a("name") & "][""" & S_M_OBJ.para_field.Text & """]%>"" target=""" & S_M_OBJ.url_target.Text & """ title='" & a("title") & "'><font color=""" & a("is_menu_color") & """><%=dt_" & a("name") & ".Rows[i_" & a("name") & "][""" & S_M_OBJ.template_item_field_title.Text & """]%></font></a>"
                                Else
                                    a_str = "<a href=""" & S_M_OBJ.menu_link.Text & """ target=""" & S_M_OBJ.url_target.Text & """ title='" & a("title") & "'><font color=""#FFFFFF"">" & _m_Line(0) & "</font></a>"
                                End If
                                out_str += _space_level & "                     <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20>" & a_str & "</td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                                ' In this branch a separator row is also written inside the loop,
                                ' after each record's row, when a separator background is set.
                                If a("is_menu_space_bg").ToString() <> "" Then
                                    out_str += _space_level & "                   <tr >" & NL
                                    ' font-size:1px lets the empty separator cell be shorter than
                                    ' the default line height.
                                    out_str += _space_level & "                     <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                    out_str += _space_level & "                   </tr>" & NL
                                End If
                                ' Without this increment the generated while loop would never end.
                                ' The closing brace is written inside its own server block.
                                out_str += _space_level & "                   <% i_" & a("name") & "=i_" & a("name") & "+1;" & NL
                                out_str += _space_level & "                          }%>" & NL
                            Else
                                out_str += _space_level & "                   <tr >" & NL
                                ' Static ASPX rows use fields 6 and 7 like the ASP branch, but
                                ' they carry no title attribute.
                                out_str += _space_level & "                     <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20><a href=""" & S_M_OBJ.menu_link1.Text & """ target=""" & S_M_OBJ.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & _m_Line(0) & "</font></a></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                            End If
                            ' The separator after an item follows the same last-index test as in
                            ' the ASP branch, using the raw split length.
                            If a("is_menu_space_bg").ToString() <> "" And i + 1 < _m.Length Then
                                out_str += _space_level & "                   <tr >" & NL
                                out_str += _space_level & "                     <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                            End If
                        End If
                    Next
                    out_str += _space_level & "                 </table>" & NL
                End If
                out_str += _space_level & "            </div>" & NL
                out_str += _space_level & "     </div>" & NL
                '*********************************************************        
                '*********************************************************
            Case ".php", ".php(Include)"
                '*********************************************************        
                '*********************************************************
                out_str += _space_level & "      <div  onmouseover=""" & div_name & "_" & a("name") & "_menu.style.display='';"" onmouseout=""" & div_name & "_" & a("name") & "_menu.style.display='none';"">" & NL
                ' The PHP trigger matches the ASPX one: an optional link around the optional
                ' image, followed by the word text.
                out_str += _space_level & "             <div>"
                If a("url").ToString() <> "" Then
                    out_str += "<a href='" & a("url") & "' target='" & a("url_target") & "' title='" & a("title") & "'>"
                End If
                If a("is_img") Then
                    out_str += "<img src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & "' width='" & a("w") & "' height='" & a("h") & "' border='0' " & mouse_str & "/>"
                End If
                If a("word").ToString() <> "" Then
                    out_str = out_str & a("word").ToString()
                End If
                If a("url").ToString() <> "" Then
                    out_str += "</a>"
                End If
                out_str += "</div>" & NL
                out_str += _space_level & "             <div id=""" & div_name & "_" & a("name") & "_menu"" " & menu_css & ">" & NL

                If a("is_menu_html_content").ToString() = "1" Then
                    out_str += _space_level & "                " & a("is_menu_content") & NL
                Else
                    out_str += _space_level & "                <table width=""90%"" border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL
                    Dim _m() As String = a("is_menu_content").ToString().Split("~")
                    Dim i As Integer
                    For i = 0 To _m.Length - 1
                        If _m(i) <> "" Then
                            Dim _m_Line() As String = _m(i).Split("|")
                            Dim S_M_OBJ As New uc_menu
                            If _m_Line.Length > 0 Then S_M_OBJ.menu_title.Text = _m_Line(0) '内容标题 menu_title_field
                            If _m_Line.Length > 1 Then S_M_OBJ.menu_link.Text = _m_Line(1) '链接
                            If _m_Line.Length > 2 Then S_M_OBJ.url_target.Text = _m_Line(2) '链接目标
                            If _m_Line.Length > 3 Then S_M_OBJ.data_table.Text = _m_Line(3) '数据源 
                            If _m_Line.Length > 4 Then S_M_OBJ.para_field.Text = _m_Line(4) '传递参数 等于号 
                            If _m_Line.Length > 5 Then S_M_OBJ.template_item_field_title.Text = _m_Line(5) '模板中的列表项目标题 名称
                            If _m_Line.Length > 6 Then S_M_OBJ.menu_link1.Text = _m_Line(6)
                            If _m_Line.Length > 7 Then S_M_OBJ.url_target1.Text = _m_Line(7)
                            If _m_Line.Length > 8 Then S_M_OBJ.data_tj.Text = _m_Line(8)

                            If S_M_OBJ.data_table.Text <> "" Then
                            Else
                                ' An item with no data table gets one static row linking to fields
                                ' 6 and 7, in is_menu_color.
                                out_str += _space_level & "                   <tr >" & NL

                                out_str += _space_level & "                     <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20><a href=""" & S_M_OBJ.menu_link1.Text & """ target=""" & S_M_OBJ.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & _m_Line(0) & "</font></a></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                            End If
                            ' A separator is written after an item unless its index is the last
                            ' one in the raw split.
                            If a("is_menu_space_bg").ToString() <> "" And i + 1 < _m.Length Then
                                out_str += _space_level & "                   <tr >" & NL
                                out_str += _space_level & "                     <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                            End If
                        End If
                    Next
                    out_str += _space_level & "                 </table>" & NL
                End If
                out_str += _space_level & "            </div>" & NL
                out_str += _space_level & "     </div>" & NL
                '*********************************************************        
                '*********************************************************
            Case ".jsp", ".jsp(Include)"
                '*********************************************************        
                '*********************************************************
                out_str += _space_level & "      <div  onmouseover=""" & div_name & "_" & a("name") & "_menu.style.display='';"" onmouseout=""" & div_name & "_" & a("name") & "_menu.style.display='none';"">" & NL
                ' The JSP trigger and dropdown are built the same way as in the PHP branch.
                out_str += _space_level & "             <div>"
                If a("url").ToString() <> "" Then
                    out_str += "<a href='" & a("url") & "' target='" & a("url_target") & "' title='" & a("title") & "'>"
                End If
                If a("is_img") Then
                    out_str += "<img src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & "' width='" & a("w") & "' height='" & a("h") & "' border='0' " & mouse_str & "/>"
                End If
                If a("word").ToString() <> "" Then
                    out_str = out_str & a("word").ToString()
                End If
                If a("url").ToString() <> "" Then
                    out_str += "</a>"
                End If
                out_str += "</div>" & NL
                out_str += _space_level & "             <div id=""" & div_name & "_" & a("name") & "_menu"" " & menu_css & ">" & NL

                If a("is_menu_html_content").ToString() = "1" Then
                    out_str += _space_level & "                " & a("is_menu_content") & NL
                Else
                    out_str += _space_level & "                <table width=""90%"" border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL
                    Dim _m() As String = a("is_menu_content").ToString().Split("~")
                    Dim i As Integer
                    For i = 0 To _m.Length - 1
                        If _m(i) <> "" Then
                            Dim _m_Line() As String = _m(i).Split("|")
                            Dim S_M_OBJ As New uc_menu
                            If _m_Line.Length > 0 Then S_M_OBJ.menu_title.Text = _m_Line(0) '内容标题 menu_title_field
                            If _m_Line.Length > 1 Then S_M_OBJ.menu_link.Text = _m_Line(1) '链接
                            If _m_Line.Length > 2 Then S_M_OBJ.url_target.Text = _m_Line(2) '链接目标
                            If _m_Line.Length > 3 Then S_M_OBJ.data_table.Text = _m_Line(3) '数据源 
                            If _m_Line.Length > 4 Then S_M_OBJ.para_field.Text = _m_Line(4) '传递参数 等于号 
                            If _m_Line.Length > 5 Then S_M_OBJ.template_item_field_title.Text = _m_Line(5) '模板中的列表项目标题 名称
                            If _m_Line.Length > 6 Then S_M_OBJ.menu_link1.Text = _m_Line(6)
                            If _m_Line.Length > 7 Then S_M_OBJ.url_target1.Text = _m_Line(7)
                            If _m_Line.Length > 8 Then S_M_OBJ.data_tj.Text = _m_Line(8)

                            If S_M_OBJ.data_table.Text <> "" Then
                            Else
                                out_str += _space_level & "                   <tr >" & NL

                                ' JSP static rows link to fields 6 and 7, show field 0 as text and
                                ' carry no title attribute.
                                out_str += _space_level & "                     <td onmouseover=""this.className='rowEnable';"" onmouseout=""this.className='rowNotEnable';"" height=20><a href=""" & S_M_OBJ.menu_link1.Text & """ target=""" & S_M_OBJ.url_target1.Text & """><font color=""" & a("is_menu_color") & """>" & _m_Line(0) & "</font></a></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                            End If
                            ' The separator rule is the same as in the other branches: a
                            ' background must be set and the item must not sit at the last split
                            ' index.
                            If a("is_menu_space_bg").ToString() <> "" And i + 1 < _m.Length Then
                                out_str += _space_level & "                   <tr >" & NL
                                out_str += _space_level & "                     <td height='" & a("is_menu_space_bg_height").ToString() & "' style='font-size:1px;background-image:url(" & a("is_menu_space_bg").ToString() & ");'></td>" & NL
                                out_str += _space_level & "                   </tr>" & NL
                            End If
                        End If
                    Next
                    out_str += _space_level & "                 </table>" & NL
                End If
                out_str += _space_level & "            </div>" & NL
                out_str += _space_level & "     </div>" & NL
                '*********************************************************        
                '*********************************************************
        End Select

        ' Assigning to the function name sets the return value, which is the newline alone when no
        ' dialect matched.
        create_is_menu_content_code = out_str
    End Function
End Module
