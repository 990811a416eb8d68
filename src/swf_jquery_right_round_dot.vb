' Generates an image carousel widget for a jQuery slide plugin, with numbered dots at the bottom
' right and an optional caption on each slide. create_div_code builds the markup and start-up
' script for one widget row `a`. It writes either static list items from a comma-separated file
' list, or ASP.NET C#, PHP or classic ASP code that builds the same two lists from a data source
' when the page runs. create_css_code writes styles scoped to the same "w_ctr_" plus row id class
' that the markup and script use, so all three must agree on that id. out_file copies the dot
' sprite that those styles reference into the output site's images folder.
Imports System.IO

Public Class swf_jquery_right_round_dot
    '输出网页图片列表-可以用jquery轮播-右边倒序灰色圆点轮播-有标题文字
    Public Shared Function create_div_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        ' c collects the widget's HTML and script in order; the markup branches add to it first,
        ' and the start-up script is always added last.
        Dim c As String = ""
        ' js_file is kept outside this method and grows across calls, so the IndexOf checks add
        ' each script tag only once when a page holds several widgets. jQuery is added before the
        ' slide plugin so the plugin loads after the library it extends.
        If js_file.IndexOf("jquery-1.8.2.min.js") = -1 Then
            js_file &= "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/jquery-1.8.2.min.js""></script>" & NL
        End If
        If js_file.IndexOf("jquery.slide.js") = -1 Then
            js_file &= "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/jquery.slide.js""></script>" & NL
        End If
        ' A non-empty is_swf_files means the images were picked by hand, and this branch writes
        ' the list items directly. An empty value falls through to the data-source branch, which
        ' is chosen by the site's output file extension.
        If a("is_swf_files").ToString <> "" Then
            '任选
            '引用所源代码列表
            Dim lis_code As String = ""
            Dim navs_code As String = ""

            '指定文件
            Dim i As Integer = 1
            Dim x As Integer
            ' Each comma-separated entry is either a bare image path or "title|link|path". For
            ' example, "Spring|news.htm|...\a.jpg" gives alt and caption "Spring", href "news.htm"
            ' and the path as src.
            Dim _value() As String = a("is_swf_files").ToString.Split(",")
            For x = 0 To _value.Length - 1
                ' Empty entries, such as the one left by a trailing comma, are skipped before i is
                ' raised, so dot numbers stay 1, 2, 3 with no gaps.
                If _value(x) <> "" Then
                    Dim _str_value() As String = _value(x).Split("|")
                    Dim _src As String
                    If _str_value.Length = 1 Then
                        ' A bare path is padded to the three-part form, so index 0 (title) and
                        ' index 1 (link) are empty strings. The item is then written with an empty
                        ' href, an empty alt and an empty caption.
                        _str_value = New String() {"", "", _value(x)}
                        _src = _value(x)
                    Else
                        _src = _str_value(2)
                    End If
                    ' Removing site_path plus a backslash turns an absolute file path into a
                    ' site-relative one, and the slashes are flipped for the web. For example,
                    ' site_path "D:\web" and "D:\web\images\a.jpg" give "images/a.jpg".
                    Dim img_src As String = _src.Replace(site_path & "\", "").Replace("\", "/")
                    ' The title is used twice: once as the img alt and once as the span caption
                    ' that create_css_code places over the bottom of the slide. Every image is
                    ' sized to the widget's w and h.
                    lis_code &= _space_level & vbTab & vbTab & vbTab & vbTab & "<li><a href=""" & _str_value(1) & """><img src=""" & img_src & """ width=""" & a("w") & """ height=""" & a("h") & """ alt=""" & _str_value(0) & """/><span>" & _str_value(0) & "</span></a></li>" & NL
                    ' An empty navs_code means this is the first kept entry, so it gets class
                    ' "on", which the CSS shows as the active dot. Later dots get no class.
                    If navs_code = "" Then
                        navs_code &= _space_level & vbTab & vbTab & vbTab & vbTab & "<li class=""on"">" & i & "</li>" & NL
                    Else
                        navs_code &= _space_level & vbTab & vbTab & vbTab & vbTab & "<li>" & i & "</li>" & NL
                    End If
                    i += 1
                End If
            Next
            ' The wrapper class w_ctr_<id> is the hook for the scoped CSS and for the script
            ' selector at the end. The content list and the nav list must both sit inside
            ' .JQ-slide, because the CSS positions the nav absolutely within it.
            c &= _space_level & vbTab & "<div class=""w_ctr_" & a("id") & """>" & NL
            c &= _space_level & vbTab & vbTab & "<div class=""JQ-slide"">" & NL
            c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-content"">" & NL
            c &= lis_code
            c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
            c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-nav"">" & NL
            c &= navs_code
            c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
            c &= _space_level & vbTab & vbTab & "</div>" & NL
            c &= _space_level & vbTab & "</div>" & NL
        Else
            ' data_name is the suffix for the server-side variables (dt_, result_, r_, rs_, lis_,
            ' navs_). The generated code reads dt_/result_/rs_ objects without declaring them, so
            ' the page must already define them under that suffix.
            Dim data_name As String = cut.get_data_source_name(dt, a)
            Dim _link As String = ""
            Dim _src_code As String = ""
            Dim _title As String = ""
            ' The first row of dt_system_set decides which server language, if any, the
            ' list-building code is written in.
            Select Case dt_system_set.Rows(0)("file_ext")
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    Dim lis_code As String = ""
                    Dim navs_code As String = ""
                    Dim x As Integer
                    Dim i As Integer = 1
                    '指定文件
                    Dim _value() As String = a("is_swf_files").ToString.Split(",")
                    For x = 0 To _value.Length - 1
                        If _value(x) <> "" Then
                            Dim _str_value() As String = _value(x).Split("|")
                            Dim _src As String
                            If _str_value.Length = 1 Then
                                _str_value = New String() {"", "", _value(x)}
                                _src = _value(x)
                            Else
                                _src = _str_value(2)
                            End If
                            Dim img_src As String = _src.Replace(site_path & "\", "").Replace("\", "/")
                            lis_code &= _space_level & vbTab & vbTab & vbTab & vbTab & "<li><a href=""" & _str_value(1) & """><img src=""" & img_src & """ width=""" & a("w") & """ height=""" & a("h") & """ alt=""" & _str_value(0) & """/><span>" & _str_value(0) & "</span></a></li>" & NL
                            If navs_code = "" Then
                                navs_code &= _space_level & vbTab & vbTab & vbTab & vbTab & "<li class=""on"">" & i & "</li>" & NL
                            Else
                                navs_code &= _space_level & vbTab & vbTab & vbTab & vbTab & "<li>" & i & "</li>" & NL
                            End If
                            i += 1
                        End If
                    Next
                    c &= _space_level & vbTab & "<div class=""w_ctr_" & a("id") & """>" & NL
                    c &= _space_level & vbTab & vbTab & "<div class=""JQ-slide"">" & NL
                    c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-content"">" & NL
                    c &= lis_code
                    c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                    c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-nav"">" & NL
                    c &= navs_code
                    c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                    c &= _space_level & vbTab & vbTab & "</div>" & NL
                    c &= _space_level & vbTab & "</div>" & NL
                Case ".aspx", ".ascx"
                    Dim ix = 1
                    ' An empty data_table writes no markup in this case, so only the start-up
                    ' script is added.
                    If a("data_table").ToString <> "" Then
                        c &= _space_level & "     <%" & NL
                        c &= _space_level & "     String lis_" & data_name & " = """";" & NL
                        c &= _space_level & "     String navs_" & data_name & " = """";" & NL
                        c &= _space_level & "     if (dt_" & data_name & ".Rows.Count > 0)" & NL
                        c &= _space_level & "     {" & NL
                        ' The generated loop uses a variable i that it does not declare, so the
                        ' page must already have an int i in scope.
                        c &= _space_level & "         for (i = 0; i < dt_" & data_name & ".Rows.Count; i++)" & NL
                        c &= _space_level & "         {" & NL
                        c &= _space_level & "         " & NL
                        If a("data_link").ToString <> "" Then
                            ' When data_link already has "?", each "&" in it becomes "%26" and the
                            ' id parameter is joined with "%26". For example, "show.aspx?t=1" with
                            ' id field "id" gives show.aspx?t=1%26id=" + row value + ". The `"+ …
                            ' +"` pieces close and reopen the generated C# string literal to
                            ' splice in the row value.
                            If a("data_link").ToString.IndexOf("?") <> -1 Then
                                _link = a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """+dt_" & data_name & ".Rows[i][""" & a("link_field") & """]+"""
                            Else
                                ' Without "?", the id parameter is added only when both the id
                                ' field and the link field are set; otherwise the link is the bare
                                ' data_link with no row value.
                                If (a("template_item_field_id") <> "") And (a("link_field") <> "") Then
                                    _link = a("data_link") & "?" & a("template_item_field_id") & "=" & """+dt_" & data_name & ".Rows[i][""" & a("link_field") & """]+"""
                                Else
                                    _link = "" & a("data_link")
                                End If
                            End If
                        Else
                            ' With no data_link, the link is the row's link_field value, wrapped
                            ' in <%= %>. The two Replace calls below turn that wrapper into `"+`
                            ' and `+"`, so it becomes a concatenation inside the generated string
                            ' literal.
                            _link = "<%=dt_" & data_name & ".Rows[i][""" & a("link_field").ToString.Replace("&", "%26") & """]%>"
                        End If
                        _link = _link.Replace("<%=", """+")
                        _link = _link.Replace("%>", "+""")
                        ' The image src is upload_path followed by the row's img_field value; the
                        ' title expression is built the same way from template_item_field_title.
                        _src_code = a("upload_path") & """ + dt_" & data_name & ".Rows[i][""" & a("img_field") & """]+"""
                        _title = """+dt_" & data_name & ".Rows[i][""" & a("template_item_field_title") & """]+"""
                        ' By argument order, the template's slots receive data_name, the link, the
                        ' src, w, h, and the title twice, for alt and caption, just as in the
                        ' static branch.
                        c &= _space_level & replace_more_par(vbTab & vbTab & vbTab & vbTab & "lis_{0}+=""<li><a href='{1}'><img src='{2}' width='{3}' height='{4}' alt='{5}'/><span>{6}</span></a></li>"";" & NL, data_name, _link, _src_code, a("w"), a("h"), _title, _title)
                        ' The generated code numbers dots i+1, giving 1, 2, 3 like the static
                        ' branch, and marks only row 0 with class "on".
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "if (i == 0)" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "{" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "    navs_" & data_name & " += ""<li class=\""on\"">1</li>"";" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "}" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "else" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "{" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "    navs_" & data_name & " += ""<li>""+(i+1)+""</li>"";" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "}" & NL
                        c &= _space_level & "         }" & NL
                        c &= _space_level & "     " & NL
                        c &= _space_level & "     " & NL
                        c &= _space_level & "     }" & NL
                        c &= _space_level & "     %>" & NL
                        c &= _space_level & vbTab & "<div class=""w_ctr_" & a("id") & """>" & NL
                        c &= _space_level & vbTab & vbTab & "<div class=""JQ-slide"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-content"">" & NL
                        ' The lists built in the code block are written into the two ul elements
                        ' with <%= %>, so the markup keeps the same shape as the static branch.
                        c &= _space_level & vbTab & vbTab & vbTab & "    <%=lis_" & data_name & "%>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-nav"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "    <%=navs_" & data_name & "%>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                        c &= _space_level & vbTab & vbTab & "</div>" & NL
                        c &= _space_level & vbTab & "</div>" & NL
                    End If
                Case ".php", ".php(Include)"
                    Dim ix = 1
                    If a("data_table").ToString <> "" Then
                        c &= _space_level & "     <?php" & NL
                        c &= _space_level & "     $lis_" & data_name & " = """";" & NL
                        c &= _space_level & "     $navs_" & data_name & " = """";" & NL
                        ' No row-count guard is needed here: if fetch_row returns nothing at once,
                        ' the while loop runs zero times and both strings stay empty. The
                        ' generated code expects $db and $result_<name> to exist already.
                        c &= _space_level & "         $i = 0;" & NL
                        c &= _space_level & "         while($r_" & data_name & "=$db->fetch_row($result_" & data_name & ")){" & NL
                        If a("data_link").ToString <> "" Then
                            If a("data_link").ToString.IndexOf("?") <> -1 Then
                                _link = a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """ . $r_" & data_name & "[""" & a("link_field") & """] . """
                            Else
                                If (a("template_item_field_id") <> "") And (a("link_field") <> "") Then
                                    _link = a("data_link") & "?" & a("template_item_field_id") & "=" & """ . $r_" & data_name & "[""" & a("link_field") & """] . """
                                Else
                                    _link = "" & a("data_link")
                                End If
                            End If
                        Else
                            _link = """ . $r_" & data_name & "[""" & a("link_field").ToString.Replace("&", "%26") & """] . """
                        End If
                        ' For PHP these replaces change _link only when data_link itself contains
                        ' "<%=" or "%>"; the PHP pieces above already use " . " concatenation.
                        _link = _link.Replace("<%=", """+")
                        _link = _link.Replace("%>", "+""")
                        _src_code = a("upload_path") & """ . $r_" & data_name & "[""" & a("img_field") & """] . """
                        _title = """ . $r_" & data_name & "[""" & a("template_item_field_title") & """] . """
                        c &= _space_level & replace_more_par(vbTab & vbTab & vbTab & vbTab & "$lis_{0} .= ""<li><a href='{1}'><img src='{2}' width='{3}' height='{4}' alt='{5}'/><span>{6}</span></a></li>"";" & NL, data_name, _link, _src_code, a("w"), a("h"), _title, _title)
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "if ($i == 0) {" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "    $navs_" & data_name & " .= ""<li class='on'>1</li>"";" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "} else {" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "    $navs_" & data_name & " .= ""<li>"".($i+1).""</li>"";" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "}" & NL
                        ' fetch_row moves to the next row in the loop test. $i is raised after
                        ' the row, so the first row sees 0 and gets the "on" dot.
                        c &= _space_level & vbTab & vbTab & vbTab & "    $i++;" & NL
                        c &= _space_level & "         }" & NL
                        c &= _space_level & "     ?>" & NL
                        c &= _space_level & vbTab & "<div class=""w_ctr_" & a("id") & """>" & NL
                        c &= _space_level & vbTab & vbTab & "<div class=""JQ-slide"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-content"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "    <?php echo $lis_" & data_name & "; ?>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-nav"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "    <?php echo $navs_" & data_name & "; ?>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                        c &= _space_level & vbTab & vbTab & "</div>" & NL
                        c &= _space_level & vbTab & "</div>" & NL
                    End If
                Case ".asp", ".asp(Include)"
                    Dim ix = 1
                    If a("data_table").ToString <> "" Then
                        c &= _space_level & "     <%" & NL
                        c &= _space_level & "     lis_" & data_name & " = """"" & NL
                        c &= _space_level & "     navs_" & data_name & " = """"" & NL
                        ' The eof test skips the loop for an empty recordset. Inside the loop,
                        ' movenext must come before the counter step, or eof never turns true and
                        ' the generated page loops forever.
                        c &= _space_level & "     if (not rs_" & data_name & ".eof) then" & NL
                        c &= _space_level & "         i= 0" & NL
                        c &= _space_level & "         do while not rs_" & data_name & ".eof" & NL
                        If a("data_link").ToString <> "" Then
                            If a("data_link").ToString.IndexOf("?") <> -1 Then
                                _link = a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """&rs_" & data_name & "(""" & a("link_field") & """)&"""
                            Else
                                If (a("template_item_field_id") <> "") And (a("link_field") <> "") Then
                                    _link = a("data_link") & "?" & a("template_item_field_id") & "=" & """&rs_" & data_name & "(""" & a("link_field") & """)&"""
                                Else
                                    _link = "" & a("data_link")
                                End If
                            End If
                        Else
                            _link = """&rs_" & data_name & "(""" & a("link_field").ToString.Replace("&", "%26") & """)&"""
                        End If
                        _link = _link.Replace("<%=", """+")
                        _link = _link.Replace("%>", "+""")
                        _src_code = a("upload_path") & """ & rs_" & data_name & "(""" & a("img_field") & """)&"""
                        _title = """&rs_" & data_name & "(""" & a("template_item_field_title") & """)&"""
                        ' Classic ASP has no += operator, so each row is added by assigning
                        ' lis_<name> to itself joined with "&".
                        c &= _space_level & replace_more_par(vbTab & vbTab & vbTab & vbTab & "lis_{0}=lis_{0}&""<li><a href='{1}'><img src='{2}' width='{3}' height='{4}' alt='{5}'/><span>{6}</span></a></li>""" & NL, data_name, _link, _src_code, a("w"), a("h"), _title, _title)
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "if i = 0 then" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "    navs_" & data_name & " =navs_" & data_name & " & ""<li class='on'>1</li>""" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "else" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "    navs_" & data_name & " =navs_" & data_name & " & ""<li>""&(i+1)&""</li>""" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & vbTab & "end if" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "    rs_" & data_name & ".movenext()" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "    i=i+1" & NL
                        c &= _space_level & "         loop" & NL
                        c &= _space_level & "     end if" & NL
                        c &= _space_level & "     %>" & NL
                        c &= _space_level & vbTab & "<div class=""w_ctr_" & a("id") & """>" & NL
                        c &= _space_level & vbTab & vbTab & "<div class=""JQ-slide"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-content"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "    <%=lis_" & data_name & "%>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "<ul class=""JQ-slide-nav"">" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "    <%=navs_" & data_name & "%>" & NL
                        c &= _space_level & vbTab & vbTab & vbTab & "</ul>" & NL
                        c &= _space_level & vbTab & vbTab & "</div>" & NL
                        c &= _space_level & vbTab & "</div>" & NL
                    End If
                Case ".jsp", ".jsp(Include)"

            End Select
        End If
        ' The start-up script is added in every branch, including the ones that wrote no markup.
        ' It binds the slide plugin on DOM ready to the .JQ-slide inside this widget's wrapper
        ' class.
        c &= _space_level & vbTab & "<script type=""text/javascript"">" & NL
        c &= _space_level & vbTab & vbTab & "$(function (){" & NL
        c &= _space_level & vbTab & vbTab & NL
        c &= _space_level & vbTab & vbTab & vbTab & "/* banner图片左右滚动 */" & NL
        c &= _space_level & vbTab & vbTab & vbTab & "$("".w_ctr_" & a("id") & " .JQ-slide"").Slide({" & NL
        c &= _space_level & vbTab & vbTab & vbTab & "effect:""scroolX""," & NL
        c &= _space_level & vbTab & vbTab & vbTab & "speed:""normal""," & NL
        ' Adding "000" as text turns the stored seconds into milliseconds; for example, a switch
        ' time of 5 becomes timer:5000.
        c &= _space_level & vbTab & vbTab & vbTab & "timer:" & a("is_swf_switch_time") & "000" & NL
        c &= _space_level & vbTab & vbTab & vbTab & "});" & NL
        c &= _space_level & vbTab & vbTab & NL
        c &= _space_level & vbTab & vbTab & "});" & NL
        c &= _space_level & vbTab & "</script>" & NL
        Return c
    End Function
    ''' <summary>
    ''' Every rule is prefixed with .w_ctr_&lt;id&gt;, so several widgets on one page can have
    ''' different sizes and colours.
    ''' </summary>
    Public Shared Function create_css_code(ByVal dt As DataTable, ByVal a As DataRow) As String
        Dim c As String = ""
        Dim _cha As String = ""
        ' The outer box and .JQ-slide are both clipped to w×h, so only one slide shows while the
        ' content list is shifted.
        c &= ".w_ctr_" & a("id") & " {width:" & a("w") & "px;height:" & a("h") & "px;overflow:hidden;}" & NL
        c &= ".w_ctr_" & a("id") & " ul,ol{list-style:none outside;margin:0px;padding:0px;}" & NL
        c &= ".w_ctr_" & a("id") & " .JQ-slide{width:" & a("w") & "px;height:" & a("h") & "px;overflow:hidden;position:relative;} " & NL
        c &= ".w_ctr_" & a("id") & " .JQ-slide-content{position:absolute;}/*必须要的元素*/ " & NL
        ' Each slide is floated left at exactly w×h, so the slides sit side by side in one row
        ' inside the absolutely positioned content list.
        c &= ".w_ctr_" & a("id") & " .JQ-slide-content li{width:" & a("w") & "px;height:" & a("h") & "px;float:left;display:inline;position:relative; margin:0px;list-style:none;} " & NL
        c &= ".w_ctr_" & a("id") & " .JQ-slide-content li img{width:" & a("w") & "px;height:" & a("h") & "px;border:0 none;vertical-align:top;} " & NL
        ' Only the text "0" hides the caption span with display:none; any other value, including
        ' empty, shows it as a block. The width w-10 makes up for 5px padding on each side; for
        ' example, w=600 gives width 590, plus 10 padding, which fills the 600px slide.
        If a("is_swf_show_title").ToString = "0" Then
            c &= ".w_ctr_" & a("id") & " .JQ-slide-content li span{display:none;background:" & a("is_swf_switch_bg_color").ToString & ";color:" & a("is_swf_switch_color").ToString & ";font-size:14px;font-weight:bold;padding:5px;line-height:150%;position:absolute;left:0px;bottom:0px;z-index:10;width:" & (a("w") - 10) & "px;height:50px;overflow:hidden;filter:alpha(opacity=50);-moz-opacity:0.5;-khtml-opacity:0.5;opacity:0.5;} " & NL
        Else
            c &= ".w_ctr_" & a("id") & " .JQ-slide-content li span{display:block;background:" & a("is_swf_switch_bg_color") & ";color:" & a("is_swf_switch_color").ToString & ";font-size:14px;font-weight:bold;padding:5px;line-height:150%;position:absolute;left:0px;bottom:0px;z-index:10;width:" & (a("w") - 10) & "px;height:50px;overflow:hidden;filter:alpha(opacity=50);-moz-opacity:0.5;-khtml-opacity:0.5;opacity:0.5;} " & NL
        End If
        ' The dots sit 14px from the bottom and 8px from the right. Their z-index of 30 keeps them
        ' above the caption, which uses z-index 10.
        c &= ".w_ctr_" & a("id") & " .JQ-slide-nav{position:absolute;bottom:14px;right:8px;z-index:30;}" & NL
        ' Each dot is a 10×10 window onto focus_li.png, and the negative text-indent hides the
        ' number text. The url is relative to the stylesheet's own location, which is why out_file
        ' puts the sprite in an images folder.
        c &= ".w_ctr_" & a("id") & " .JQ-slide-nav li{float:left;display:inline;background:url(../images/focus_li.png) no-repeat;width:10px;height:10px;text-indent:-999em;overflow:hidden;cursor:pointer;margin-right:5px;} " & NL
        ' The active dot shifts the sprite 15px to the left to show its second image, so the
        ' source png must hold both states side by side.
        c &= ".w_ctr_" & a("id") & " .JQ-slide-nav li.on{background-position:-15px 0;} " & NL & NL
        Return c
    End Function
    ''' <summary>
    ''' The sprite is copied from the images folder under the application's start-up path to
    ''' path\images, after any existing copy there is deleted. An exception, such as a missing
    ''' source file or a missing images folder, is passed to WriteErr rather than thrown, so
    ''' generation carries on without the dot image.
    ''' </summary>
    Public Shared Sub out_file(ByVal path As String)
        Dim path2 As String = path & "\images\focus_li.png"
        Try
            If File.Exists(path2) Then
                File.Delete(path2)
            End If
            FileCopy(Application.StartupPath & "\images\focus_li.png", path2)
        Catch ex As Exception
            WriteErr(ex, "")
        End Try
    End Sub
End Class
