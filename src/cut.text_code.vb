' Builds the markup for one text field row `a`. The output depends on the target extension in the
' first row of dt_system_set and on is_create_static. In static mode, .asp and .aspx write
' placeholder tokens such as {rs_<column>_<name>} into the returned markup. They also append
' matching VBScript replace or C# Replace statements to div_static_code, so a later pass can fill
' each token from the current record; .html and .htm produce nothing. Otherwise, and for PHP and
' JSP in both modes, server expressions (<%= %>, <?php ?>) are embedded directly, and when
' is_substring is set the value is wrapped with field_len in GetTitle, subStr or
' splite_mulit_utf8_word. Besides the return value it appends to module state: warnings go to
' _err, and script includes go to js_file, each include guarded by an IndexOf check so it is added
' once.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client
Imports Microsoft.VisualBasic

Partial Public Module cut

    ''' <summary>
    ''' Produces the markup for the field row a, using dt and a to ask get_data_source_name and
    ''' get_up_data_table which record variable and table the generated code reads. _space_level is
    ''' prepended as indentation on many emitted lines. The returned string is only part of the
    ''' result: div_static_code, js_file and _err may also grow, so a caller that needs the whole
    ''' output must read those after the call.
    ''' </summary>
    Function create_text_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        '生成文字
        '_space_level 为空格
        Dim str, data_source_name, ss As String
        ' t1, t3_x, t9 and t9_2 are reused across branches as a link URL, an ajax element id or an
        ' id attribute. Each branch assigns the one it uses before reading it, so no value leaks
        ' from an earlier call.
        Dim t_item_name, t1, t9_2, t9 As String
        ' Holds whatever deal_data_format returns. It is only concatenated into generated code as
        ' an expression and is never evaluated in this function.
        Dim template_item_field_title_data As Object
        Dim t3_x, t3_1, t3_2 As String

        ' ss is never assigned anything else, so the `& ss` appends to div_static_code in the
        ' static .asp and .aspx branches add nothing.
        ss = ""
        str = ""
        ' Computed once and spliced into generated variable names: rs_<name>, dt_<name>, i_<name>,
        ' $r_<name> and item_<div_name>_<name>. For example, the name "news" yields rs_news("id")
        ' in ASP and dt_news.Rows[i_news] in ASP.NET.
        data_source_name = get_data_source_name(dt, a)

        ' The static branch emits tokens plus replacement code for .asp and .aspx. The dynamic
        ' branch embeds live server expressions. Both branches read dt_system_set.Rows(0), so that
        ' table must have at least one row or an exception is thrown.
        If is_create_static = True Then
            '生成html
            Select Case dt_system_set.Rows(0).Item("file_ext")
                ' In static mode plain HTML targets get no markup and no replacement code, and no
                ' module state changes.
                Case ".html", ".html(Include)", ".htm", ".htm(Include)"

                Case ".asp", ".asp(Include)"

                    div_static_code = div_static_code & ss

                    ' `x = "" = False` parses as `(x = "") = False`, that is, x is not empty. The
                    ' linked branch runs when either data_link or link_field is set; otherwise the
                    ' field is output without an anchor.
                    If a("data_link").ToString = "" = False Or a("link_field").ToString = "" = False Then

                        t_item_name = ""
                        ' Case where only link_field is set: the token includes the data source
                        ' name. For example, ds "news", link_field "id" and name "t1" give
                        ' "{rs_news_id_t1}", and the emitted ASP line replaces it with
                        ' rs_news("id") inside item_<div>_news.
                        If a("link_field").ToString = "" = False And a("data_link").ToString = "" Then
                            ''如果连接字段不为空
                            t_item_name = "{rs_" & data_source_name & "_" & a("link_field") & "_" & a("name") & "}"
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_" & data_source_name & "_" & a("link_field") & "_" & a("name") & "}"",rs_" & data_source_name & "(""" & a("link_field") & """))" & NL
                        End If
                        ' When data_link is set, link_field decides whether a query parameter is
                        ' appended. The parameter name comes from template_item_field_id and its
                        ' value is a token filled from link_field.
                        If a("data_link").ToString = "" = False Then
                            If a("link_field").ToString = "" = False Then
                                ''如果连接字段不为空
                                If a("data_link").ToString.IndexOf("?") <> -1 Then
                                    t_item_name = a("data_link") & "&" & a("template_item_field_id") & "=" & "{rs_" & a("link_field") & "_" & a("name") & "}"
                                    div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_" & a("link_field") & "_" & a("name") & "}"",rs_" & data_source_name & "(""" & a("link_field") & """))" & NL
                                Else
                                    t_item_name = a("data_link") & "?" & a("template_item_field_id") & "=" & "{rs_" & a("link_field") & "_" & a("name") & "}"
                                    div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_" & a("link_field") & "_" & a("name") & "}"",rs_" & data_source_name & "(""" & a("link_field") & """))" & NL
                                End If
                            Else
                                ' data_link alone is used verbatim. Any {rs_link_...} token it
                                ' contains is resolved only by the check below.
                                t_item_name = a("data_link")
                            End If

                        End If

                        ' A zero field_len only records a warning in _err naming the field.
                        ' Generation continues, and the zero is still written into any GetTitle
                        ' call.
                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        ' Computed once before the is_substring split because both arms need it,
                        ' once for the title attribute token and once for the text token.
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")
                        ' The check looks for a {rs_link_<column>_...} token in the link. The text
                        ' between the first "{" and the first "}" is the token, and the column is
                        ' whatever follows "rs_link_" up to the next underscore. For example,
                        ' "{rs_link_filename_t1}" yields token "rs_link_filename_t1" and column
                        ' "filename", and the emitted line substitutes
                        ' deal_file_name(rs_news("filename")).
                        If t_item_name.IndexOf("{rs_link_") <> -1 Then
                            Dim t3_x1 As String
                            ' This requires a "}" after the first "{" and an underscore after the
                            ' column. If either IndexOf returns -1, Substring throws. A column
                            ' name that itself contains an underscore is cut at its first
                            ' underscore.
                            t3_x = t_item_name.Substring(t_item_name.IndexOf("{") + 1, t_item_name.IndexOf("}") - t_item_name.IndexOf("{") - 1)
                            t3_x1 = t3_x.Substring(t3_x.IndexOf("rs_link_") + 8)
                            t3_x1 = t3_x1.Substring(0, t3_x1.IndexOf("_"))
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{" & t3_x & "}"",deal_file_name(rs_" & data_source_name & "(""" & t3_x1 & """)))" & NL
                        End If

                        ' The row value is converted to Boolean implicitly. True adds
                        ' length-limited text output; false writes the full value in both places.
                        If a("is_substring") Then
                            ' The anchor carries two tokens: {rs_title_<col>_<name>} in the title
                            ' attribute and {rs_<col>_<name>} as the link text. preWord and
                            ' lastWord sit inside the anchor around the text token.
                            str = str & _space_level & "     <a href='" & t_item_name & "' target='" & a("data_link_target") & "' title='{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}'>" & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "</a>" & NL
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ")" & NL
                            ' Only the visible text token is wrapped in GetTitle(value,
                            ' field_len). The title token on the previous line receives the
                            ' unwrapped value, so the tooltip keeps the full text.
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_" & a("template_item_field_title") & "_" & a("name") & "}"",GetTitle(" & template_item_field_title_data & "," & a("field_len") & "))" & NL
                        Else
                            str = str & _space_level & "     <a href='" & t_item_name & "' target='" & a("data_link_target") & "' title='{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}'>" & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "</a>" & NL
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ")" & NL
                            ' Without is_substring, both the title and text tokens are replaced by
                            ' the same unwrapped expression.
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ")" & NL
                        End If
                    Else

                        '如果是 ajax显示，用标签括起来

                        If a("data_ajax_show_field").ToString = "1" Then
                            ' The element id is made unique per record by embedding the run-time
                            ' loop counter. For example, div "d1", field id 7 and ds "news" give
                            ' "ajax_d1_7_<%=i_news%>".
                            t1 = "ajax_" & div_name & "_" & a("id") & "_<%=i_" & get_data_source_name(dt, a) & "%>"

                            ' This adds the ajax.js include once, even if many fields request it,
                            ' because the IndexOf check skips it when it is already present.
                            If js_file.IndexOf("ajax.js") = -1 Then
                                js_file = js_file & "<script type=""text/javascript"" src=""js/ajax.js""></script>" & NL
                            End If

                            ' The second argument to updateTableHits is "1" when
                            ' data_ajax_update_show_field is "1" and "0" otherwise. The last
                            ' argument is an SQL fragment selecting the current record by its id
                            ' column.
                            If a("data_ajax_update_show_field").ToString = "1" Then
                                str = str & a("preWord").ToString & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','1','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<%=rs_" & get_data_source_name(dt, a) & "(""id"")%>')</script></span>" & a("lastWord").ToString & "" & NL
                            Else
                                str = str & a("preWord").ToString & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','0','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<%=rs_" & get_data_source_name(dt, a) & "(""id"")%>')</script></span>" & a("lastWord").ToString & "" & NL

                            End If

                        End If

                        ' Plain output happens only when data_ajax_show_field is "0" or blank. "1"
                        ' takes the span above, and any other value emits neither, leaving only
                        ' what earlier steps added.
                        If a("data_ajax_show_field").ToString = "0" Or a("data_ajax_show_field").ToString.Trim = "" Then

                            template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                            If a("is_substring") Then
                                ' Unlinked output has no indentation and no anchor. Only the text
                                ' token is written, and the replacement line fills it with
                                ' GetTitle(value, field_len).
                                str = str & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "" & NL
                                div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_" & a("template_item_field_title") & "_" & a("name") & "}"",GetTitle(" & template_item_field_title_data & "," & a("field_len") & "))" & NL
                            Else
                                str = str & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "" & NL
                                div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=replace(item_" & div_name & "_" & data_source_name & ",""{rs_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ")" & NL
                            End If
                        End If
                    End If
                ' Mirrors the .asp static branch, but the replacement code is C#. Each statement
                ' ends in ";", reads dt_<ds>.Rows[i_<ds>][column].ToString(), and uses
                ' String.Replace on item_<div>_<ds>.
                Case ".aspx", ".ascx" '生成 asp.net 模板
                    div_static_code = div_static_code & ss

                    '如果连接地址不为空或者连接字段不为空
                    If a("data_link").ToString = "" = False Or a("link_field").ToString = "" = False Then

                        '添加模板字段属性
                        t3_x = ""
                        ' Case where only link_field is set: the token includes the data source
                        ' name, as in the ASP form, for example "{rs_news_id_t1}" filled from
                        ' dt_news.Rows[i_news]["id"].ToString().
                        If a("link_field").ToString = "" = False And a("data_link").ToString = "" Then
                            t3_x = "{rs_" & data_source_name & "_" & a("link_field") & "_" & a("name") & "}"
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_" & data_source_name & "_" & a("link_field") & "_" & a("name") & "}"",dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("link_field") & """].ToString());" & NL
                        End If
                        If a("data_link").ToString = "" = False Then
                            If a("link_field").ToString = "" = False Then
                                ' Same separator rule as the ASP branch: "&" if data_link already
                                ' contains "?", otherwise "?", followed by
                                ' template_item_field_id=token.
                                If a("data_link").ToString.IndexOf("?") <> -1 Then
                                    t3_x = a("data_link") & "&" & a("template_item_field_id") & "=" & "{rs_" & a("link_field") & "_" & a("name") & "}"
                                    div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_" & a("link_field") & "_" & a("name") & "}"",dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("link_field") & """].ToString());" & NL
                                Else
                                    t3_x = a("data_link") & "?" & a("template_item_field_id") & "=" & "{rs_" & a("link_field") & "_" & a("name") & "}"
                                    div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_" & a("link_field") & "_" & a("name") & "}"",dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("link_field") & """].ToString());" & NL
                                End If
                            Else
                                t3_x = a("data_link")
                            End If
                        End If

                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        ' Same {rs_link_<column>_...} parsing as the ASP branch, with the same
                        ' requirement for a closing brace and an underscore. The substitution
                        ' calls cls_db.deal_file_name on the row value.
                        If t3_x.IndexOf("{rs_link_") <> -1 Then
                            t9 = t3_x.Substring(t3_x.IndexOf("{") + 1, t3_x.IndexOf("}") - t3_x.IndexOf("{") - 1)
                            t9_2 = t9.Substring(t9.IndexOf("rs_link_") + 8)
                            t9_2 = t9_2.Substring(0, t9_2.IndexOf("_"))
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{" & t9 & "}"",cls_db.deal_file_name(dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & t9_2 & """].ToString()));" & NL
                        End If

                        ' As in ASP, the title token gets the full value and the text token gets
                        ' cls_db.subStr(value, field_len).
                        If a("is_substring") Then
                            str = str & _space_level & "     <a href='" & t3_x & "' target='" & a("data_link_target") & "' title='{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}'>" & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "</a>" & NL
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ");" & NL
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_" & a("template_item_field_title") & "_" & a("name") & "}"",cls_db.subStr(" & template_item_field_title_data & "," & a("field_len") & "));" & NL
                        Else
                            str = str & _space_level & "     <a href='" & t3_x & "' target='" & a("data_link_target") & "' title='{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}'>" & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "</a>" & NL
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_title_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ");" & NL
                            div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ");" & NL
                        End If

                    Else
                        If a("data_ajax_show_field").ToString = "1" Then
                            ' The id also uses <%=i_<ds>%> here, so it depends on the same counter
                            ' name as the ASP output.
                            t1 = "ajax_" & div_name & "_" & a("id") & "_<%=i_" & get_data_source_name(dt, a) & "%>"

                            If js_file.IndexOf("ajax.js") = -1 Then
                                js_file = js_file & "<script type=""text/javascript"" src=""js/ajax.js""></script>" & NL
                            End If

                            If a("data_ajax_update_show_field").ToString = "1" Then
                                ' The record id comes from dt_<ds>.Rows[i_<ds>]["id"], so the data
                                ' table must expose an "id" column.
                                str = str & a("preWord").ToString & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','1','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<%=dt_" & get_data_source_name(dt, a) & ".Rows[i_" & get_data_source_name(dt, a) & "][""id""]%>')</script></span>" & a("lastWord").ToString & "" & NL
                            Else
                                str = str & a("preWord").ToString & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','0','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<%=dt_" & get_data_source_name(dt, a) & ".Rows[i_" & get_data_source_name(dt, a) & "][""id""]%>')</script></span>" & a("lastWord").ToString & "" & NL

                            End If

                        End If

                        '再添加模板字段
                        If a("data_ajax_show_field").ToString = "0" Or a("data_ajax_show_field").ToString.Trim = "" Then

                            ' Unlinked ASP.NET output: the text token is filled with cls_db.subStr
                            ' when is_substring is set, otherwise with the unwrapped value.
                            template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")
                            If a("is_substring") Then
                                str = str & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "" & NL
                                div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_" & a("template_item_field_title") & "_" & a("name") & "}"",cls_db.subStr(" & template_item_field_title_data & "," & a("field_len") & "));" & NL
                            Else
                                str = str & a("preWord").ToString & "{rs_" & a("template_item_field_title") & "_" & a("name") & "}" & a("lastWord").ToString & "" & NL
                                div_static_code = div_static_code & "         item_" & div_name & "_" & data_source_name & "=item_" & div_name & "_" & data_source_name & ".Replace(""{rs_" & a("template_item_field_title") & "_" & a("name") & "}""," & template_item_field_title_data & ");" & NL
                            End If

                        End If
                    End If
                ' PHP output is embedded inline even in static mode; no tokens or replacement code
                ' are produced. The line starts with indentation and preWord.
                Case ".php", ".php(Include)"
                    '生成php
                    ''生成html
                    str = str & _space_level & "     " & a("preWord").ToString
                    ' Only data_link triggers an anchor here, and link_field is not consulted in
                    ' this branch.
                    If a("data_link").ToString = "" = False Then 'html元素的标签的链接网址不能为空
                        ''如果连接地址不为空
                        t1 = ""
                        ' template_item_field_id is both the query parameter name and the $r_
                        ' column read for its value. For example, data_link "show.php", id "id"
                        ' and ds "news" give "show.php?id=<?php echo($r_news['id']);?>", or
                        ' "&id=..." if the link already contains "?".
                        If a("template_item_field_id").ToString = "" = False Then
                            ''如果连接字段不为空
                            If a("data_link").ToString.IndexOf("?") <> -1 Then
                                t1 = "&" & a("template_item_field_id") & "=<?php echo($r_" & data_source_name & "['" & a("template_item_field_id") & "']);?>"
                            Else
                                t1 = "?" & a("template_item_field_id") & "=<?php echo($r_" & data_source_name & "['" & a("template_item_field_id") & "']);?>"
                            End If
                        End If

                        ' Same zero-length warning as the other branches; output still continues.
                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        '获取控件内容
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        '添加模板字段属性
                        str = str & "<a href='" & a("data_link") & t1 & "' target='" & a("data_link_target") & "' title='<?php echo(" & template_item_field_title_data & ");?>'>"
                        If a("is_substring") Then
                            ' Length-limited text reads the raw column $r_<ds>['<title col>'],
                            ' while the title attribute uses the deal_data_format expression. The
                            ' two can therefore differ if formatting changes the value.
                            str = str & "<?php echo($utf->splite_mulit_utf8_word($r_" & data_source_name & "['" & a("template_item_field_title") & "'],0," & a("field_len") & "));?>"
                        Else
                            str = str & "<?php echo($r_" & data_source_name & "['" & a("template_item_field_title") & "']);?>"
                        End If
                        ' `+` concatenates here just like `&`, since both operands are strings.
                        str = str + "</a>"
                    Else
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        '添加模板字段属性
                        If a("is_substring") Then
                            '默认标题
                            str = str & "<?php echo($utf->splite_mulit_utf8_word(" & template_item_field_title_data & ",0," & a("field_len") & "));?>"
                        Else
                            ' Unlinked PHP echoes the formatted expression, passed through
                            ' splite_mulit_utf8_word with field_len when is_substring is set.
                            str = str & "<?php echo(" & template_item_field_title_data & ");?>"

                        End If
                    End If
                    ' lastWord and a newline close the line on both paths, matching the preWord
                    ' written before the If.
                    str = str & a("lastWord").ToString & NL
                ' JSP output is also embedded inline in static mode, using <%= %> expressions and
                ' rs_<ds>(column) lookups.
                Case ".jsp", ".jsp(Include)"
                    '生成jsp
                    str = str & _space_level & "     " & a("preWord").ToString
                    If a("data_link").ToString = "" = False Or a("link_field").ToString = "" = False Then  'html元素的标签的链接网址不能为空
                        ''如果连接地址不为空

                        t1 = ""
                        ' Case where only link_field is set: the href is the column value. When
                        ' img_field names the same column, upload_path is prefixed; for example,
                        ' upload_path "upload/", ds "news" and column "pic" give
                        ' "upload/<%=rs_news("pic")%>".
                        If a("link_field").ToString = "" = False And a("data_link").ToString = "" Then
                            ''如果连接字段不为空
                            If a("img_field").ToString = a("link_field").ToString Then
                                t1 = a("upload_path") & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"
                            Else
                                t1 = "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"
                            End If

                        End If

                        ' When both data_link and link_field are set, this overwrites t1 with
                        ' data_link plus ?/& and template_item_field_id=<column value>.
                        If a("data_link").ToString = "" = False And a("link_field").ToString = "" = False Then
                            ''如果连接字段不为空
                            If a("data_link").ToString.IndexOf("?") <> -1 Then
                                t1 = a("data_link") & "&" & a("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"

                            Else
                                t1 = a("data_link") & "?" & a("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"

                            End If


                        End If
                        ' Case where only data_link is set. Under the enclosing test exactly one
                        ' of these three conditions holds, so t1 is assigned once.
                        If a("data_link").ToString <> "" And a("link_field").ToString = "" Then t1 = a("data_link")

                        ' Zero field_len adds a warning; generation continues.
                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        '获取控件内容
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        '添加模板字段属性
                        If a("is_substring") Then
                            '默认标题
                            If a("is_txt_to_html") = "1" Then
                                ' The row value of is_txt_to_html is compared to "1" through
                                ' implicit conversion. txt_to_html wraps the GetTitle result for
                                ' the link text, while the title attribute keeps the full value.
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=txt_to_html(GetTitle(" & template_item_field_title_data & "," & a("field_len") & "))%></a>" & NL
                            Else
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=GetTitle(" & template_item_field_title_data & "," & a("field_len") & ")%></a>" & NL
                            End If
                        Else
                            '默认标题
                            If a("is_txt_to_html") = "1" Then
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=txt_to_html(" & template_item_field_title_data & ")%></a>" & NL
                            Else
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=" & template_item_field_title_data & "%></a>" & NL
                            End If
                        End If
                    Else
                        ''输出未带链接的jsp模板

                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        If a("is_substring") Then
                            ' Unlinked JSP calls cls_db.GetTitle, whereas the linked form above
                            ' calls GetTitle without the cls_db prefix.
                            str = str & "<%=cls_db.GetTitle(" & template_item_field_title_data & "," & a("field_len") & ")%>"
                        Else
                            str = str & "<%=" & template_item_field_title_data & "%>"
                        End If
                    End If
                    str = str & a("lastWord").ToString & NL
            End Select
        Else
            ' Dynamic mode: no .html case exists here, so HTML targets fall through and the
            ' function returns "".
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                    '生成asp
                    '生成html
                    str = str & _space_level & "     " & a("preWord").ToString
                    ' link_from_function "1" also forces an anchor even when data_link and
                    ' link_field are both empty.
                    If a("data_link").ToString = "" = False Or a("link_field").ToString = "" = False Or a("link_from_function").ToString = "1" Then  'html元素的标签的链接网址不能为空
                        ''如果连接地址不为空

                        t1 = ""
                        ' Same link_field-only rule as the static JSP branch, including the
                        ' upload_path prefix when img_field equals link_field.
                        If a("link_field").ToString = "" = False And a("data_link").ToString = "" Then
                            ''如果连接字段不为空
                            If a("img_field").ToString = a("link_field").ToString Then
                                t1 = a("upload_path") & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"
                            Else
                                t1 = "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"
                            End If

                        End If

                        ' If data_link is set with link_field, it is followed by ?/&
                        ' template_item_field_id=<%=rs_<ds>(column)%>. Otherwise data_link is used
                        ' verbatim.
                        If a("data_link").ToString = "" = False Then

                            If a("link_field").ToString = "" = False Then
                                ''如果连接字段不为空
                                If a("data_link").ToString.IndexOf("?") <> -1 Then
                                    t1 = a("data_link") & "&" & a("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"

                                Else
                                    t1 = a("data_link") & "?" & a("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"

                                End If
                            Else
                                t1 = a("data_link")

                            End If

                        End If

                        ' Runs after every other URL rule, so when set it replaces whatever t1
                        ' was. For example, ds "menu" gives href "<%=get_left_link(rs_menu)%>".
                        If a("link_from_function").ToString = "1" Then
                            t1 = "<%=get_left_link(rs_" & data_source_name & ")%>"
                        End If

                        ' Zero field_len adds a warning; generation continues.
                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        '获取控件内容
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        '添加模板字段属性
                        If a("is_substring") Then
                            '默认标题
                            If a("is_txt_to_html") = "1" Then
                                ' No newline is added inside the anchor; the single NL comes with
                                ' lastWord after the If.
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=txt_to_html(GetTitle(" & template_item_field_title_data & "," & a("field_len") & "))%></a>"
                            Else
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=GetTitle(" & template_item_field_title_data & "," & a("field_len") & ")%></a>"
                            End If
                        Else
                            '默认标题
                            If a("is_txt_to_html") = "1" Then
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=txt_to_html(" & template_item_field_title_data & ")%></a>"
                            Else
                                str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=" & template_item_field_title_data & "%></a>"
                            End If
                        End If
                    Else
                        ''输出未带链接的asp模板

                        If a("data_ajax_show_field").ToString = "1" Then
                            ' Per-record ajax span id built from div_name, the field id and the
                            ' run-time counter i_<ds>.
                            t1 = "ajax_" & div_name & "_" & a("id") & "_<%=i_" & get_data_source_name(dt, a) & "%>"

                            ' Adds the ajax.js include once.
                            If js_file.IndexOf("ajax.js") = -1 Then
                                js_file = js_file & "<script type=""text/javascript"" src=""js/ajax.js""></script>" & NL
                            End If

                            ' The update flag passed to updateTableHits follows
                            ' data_ajax_update_show_field: "1" gives '1', anything else gives '0'.
                            If a("data_ajax_update_show_field").ToString = "1" Then
                                str = str & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','1','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<%=rs_" & get_data_source_name(dt, a) & "(""id"")%>')</script></span>"
                            Else
                                str = str & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','0','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<%=rs_" & get_data_source_name(dt, a) & "(""id"")%>')</script></span>"
                            End If

                        End If

                        ' Only "0" or blank gives plain output; "1" was handled above and other
                        ' values emit no value.
                        If a("data_ajax_show_field").ToString = "0" Or a("data_ajax_show_field").ToString.Trim = "" Then

                            template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                            If a("is_substring") Then
                                '默认标题
                                If a("is_txt_to_html") = "1" Then
                                    ' txt_to_html wraps the GetTitle result, so conversion happens
                                    ' after the length-limited cut.
                                    str = str & "<%=txt_to_html(GetTitle(" & template_item_field_title_data & "," & a("field_len") & "))%>"
                                Else
                                    str = str & "<%=GetTitle(" & template_item_field_title_data & "," & a("field_len") & ")%>"

                                End If
                            Else
                                '默认标题
                                If a("is_txt_to_html") = "1" Then
                                    str = str & "<%=txt_to_html(" & template_item_field_title_data & ")%>"
                                Else
                                    str = str & "<%=" & template_item_field_title_data & "%>"

                                End If
                            End If
                        End If
                    End If
                    str = str & a("lastWord").ToString & NL
                ' ASP.NET dynamic output reads dt_<ds>.Rows[i_<ds>][column]. Unlike the other
                ' branches, preWord and lastWord are placed inside the anchor, or around the
                ' expression when there is no anchor.
                Case ".aspx", ".ascx"
                    '生成asp
                    '生成html
                    str = str & _space_level & "     "

                    ' The formatted expression is fetched first because the title attribute and
                    ' the link text both use it.
                    If a("data_link").ToString = "" = False Or a("link_field").ToString = "" = False Then  'html元素的标签的链接网址不能为空
                        ''如果连接地址不为空
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        t9 = ""
                        ' Case where only link_field is set: href is the row value, prefixed with
                        ' upload_path when img_field equals link_field.
                        If a("link_field").ToString = "" = False And a("data_link").ToString = "" Then
                            ''如果连接字段不为空
                            If a("img_field").ToString = a("link_field").ToString Then
                                t9 = a("upload_path") & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("link_field") & """]%>"
                            Else
                                t9 = "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("link_field") & """]%>"
                            End If
                        End If

                        ' When both are set, the href is data_link plus ?/&
                        ' template_item_field_id=<%=dt_<ds>.Rows[i_<ds>][column]%>.
                        If a("data_link").ToString = "" = False And a("link_field").ToString = "" = False Then
                            ''如果连接字段不为空
                            If a("data_link").ToString.IndexOf("?") <> -1 Then
                                t9 = a("data_link") & "&" & a("template_item_field_id") & "=" & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("link_field") & """]%>"

                            Else
                                t9 = a("data_link") & "?" & a("template_item_field_id") & "=" & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("link_field") & """]%>"

                            End If


                        End If

                        ' `= "" = True` means link_field is empty, so this is the data_link-only
                        ' case and the URL is used verbatim.
                        If a("data_link").ToString = "" = False And a("link_field").ToString = "" = True Then
                            t9 = a("data_link")
                        End If

                        ' Zero field_len adds a warning; generation continues.
                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        '添加模板字段属性
                        If a("is_substring") Then

                            ' The title attribute gets the full value, and the text gets
                            ' cls_db.subStr(value, field_len), placed between preWord and
                            ' lastWord.
                            str = str & "<a href='" & t9 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'>" & a("preWord").ToString & "<%=cls_db.subStr(" & template_item_field_title_data & "," & a("field_len") & ")%>" & a("lastWord").ToString & "</a>"
                            '默认标题
                        Else
                            str = str & "<a href='" & t9 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'>" & a("preWord").ToString & "<%=" & template_item_field_title_data & "%>" & a("lastWord").ToString & "</a>"

                        End If

                    Else
                        '添加模板字段属性
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")
                        ' t3_1 and t3_2 collect the opening and closing parts of the optional
                        ' wrappers around the value.
                        t3_1 = ""
                        t3_2 = ""
                        ' subStr is opened first so it becomes the outer call.
                        If a("is_substring") Then
                            t3_1 = t3_1 & "cls_db.subStr("
                        End If
                        If a("no_html").ToString = "1" Then
                            t3_1 = t3_1 & "cls_db.StripHTML("
                        End If
                        ' StripHTML is closed first and subStr's ", field_len)" second, keeping
                        ' the parentheses matched. With both options and field_len 20 the result
                        ' is cls_db.subStr(cls_db.StripHTML(value),20). With neither option the
                        ' value is emitted bare.
                        If a("no_html").ToString = "1" Then
                            t3_2 = t3_2 & ")"
                        End If

                        If a("is_substring") Then
                            t3_2 = t3_2 & "," & a("field_len") & ")"
                        End If

                        ' Unlinked output gets no indentation beyond the line start and ends with
                        ' a newline, unlike the linked form above.
                        str = str & a("preWord").ToString & "<%=" & t3_1 & template_item_field_title_data & t3_2 & "%>" & a("lastWord").ToString & NL
                    End If
                Case ".php", ".php(Include)"
                    '生成php
                    ''生成html
                    t3_x = ""
                    ' Any non-empty is_now_link_style gives the anchor a per-record id. For
                    ' example, name "nav" and ds "menu" give id="link_nav_<?php echo($i_menu);?>",
                    ' which the script emitted after the anchor refers to.
                    If a("is_now_link_style").ToString <> "" Then
                        t3_x = " id=""link_" & a("name") & "_<?php echo($i_" & data_source_name & ");?>"""
                    End If
                    If a("data_link").ToString = "" = False Or a("link_field").ToString = "" = False Then 'html元素的标签的链接网址不能为空
                        ''如果连接地址不为空
                        t9_2 = ""
                        ' Case where only link_field is set: href is $r_<ds>["column"], prefixed
                        ' with upload_path when img_field equals link_field.
                        If a("link_field").ToString = "" = False And a("data_link").ToString = "" Then
                            ''如果连接字段不为空
                            If a("img_field").ToString = a("link_field").ToString Then
                                t9_2 = a("upload_path") & "<?php echo($r_" & data_source_name & "[""" & a("link_field") & """]);?>"
                            Else
                                t9_2 = "<?php echo($r_" & data_source_name & "[""" & a("link_field") & """]);?>"
                            End If
                        End If

                        ' If data_link is set with link_field, ?/& and
                        ' template_item_field_id=<column value> are appended. Otherwise data_link
                        ' is used verbatim.
                        If a("data_link").ToString = "" = False Then

                            If a("link_field").ToString = "" = False Then
                                ''如果连接字段不为空
                                If a("data_link").ToString.IndexOf("?") <> -1 Then
                                    t9_2 = a("data_link") & "&" & a("template_item_field_id") & "=" & "<?php echo($r_" & data_source_name & "[""" & a("link_field") & """]);?>"

                                Else
                                    t9_2 = a("data_link") & "?" & a("template_item_field_id") & "=" & "<?php echo($r_" & data_source_name & "[""" & a("link_field") & """]);?>"

                                End If
                            Else
                                t9_2 = a("data_link")

                            End If

                        End If

                        ' Zero field_len adds a warning; generation continues.
                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        '获取控件内容
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")
                        '添加模板字段属性
                        str = str & _space_level & "<a " & t3_x & " href='" & t9_2 & "' target='" & a("data_link_target") & "' title='<?php echo(" & template_item_field_title_data & ");?>'>" & NL

                        '如果有前缀，那么添加
                        If a("preWord").ToString <> "" Then
                            str = str & _space_level & "" & a("preWord").ToString & NL
                        End If

                        ' The value passes through $_tmp_str in a fixed order: length cut, then
                        ' StripHTML, then txt_to_html. The cut is applied before tags are removed,
                        ' the reverse of the ASP.NET order above.
                        str = str & _space_level & "<?php  " & NL
                        str = str & _space_level & "  $_tmp_str=" & template_item_field_title_data & ";" & NL
                        If a("is_substring") Then
                            str = str & _space_level & "  $_tmp_str=$utf->splite_mulit_utf8_word($_tmp_str,0," & a("field_len") & ");" & NL
                        End If

                        If a("no_html").ToString = "1" Then
                            str = str & _space_level & "  $_tmp_str=StripHTML($_tmp_str);" & NL
                        End If
                        If a("is_txt_to_html").ToString = "1" Then
                            str = str & _space_level & "  $_tmp_str=txt_to_html($_tmp_str);" & NL
                        End If

                        ' Whatever the enabled steps leave in $_tmp_str is echoed once, and the
                        ' PHP block is closed on its own line.
                        str = str & _space_level & "  echo ($_tmp_str);" & NL
                        str = str & _space_level & "?>" & NL

                        If a("lastWord").ToString <> "" Then
                            str = str & _space_level & "" & a("lastWord").ToString & NL
                        End If

                        str = str & _space_level & "</a>" & NL

                        ' Pairs with the id added earlier: set_style_now_link receives that
                        ' element id and the class name link_<name>_now_url_css. The
                        ' gl_function.js include is added once, prefixed with
                        ' all_path_is_absolute.
                        If a("is_now_link_style").ToString <> "" Then
                            '如果导入了gl_function.js 函数库
                            If js_file.IndexOf("gl_function.js") = -1 Then
                                js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
                            End If

                            str = str & NL & _space_level & "     <script>set_style_now_link(""link_" & a("name") & "_<?php echo($i_" & data_source_name & ");?>"",""link_" & a("name") & "_now_url_css"");</script>"
                        End If
                    Else
                        '或者连接字段为空，标签其他输出

                        If a("data_ajax_show_field").ToString = "1" Then
                            ' The per-record ajax id uses the PHP counter $i_<ds> instead of an
                            ' ASP expression.
                            t1 = "ajax_" & div_name & "_" & a("id") & "_<?php echo($i_" & get_data_source_name(dt, a) & ");?>"

                            If js_file.IndexOf("ajax.js") = -1 Then
                                js_file = js_file & "<script type=""text/javascript"" src=""js/ajax.js""></script>" & NL
                            End If

                            If a("data_ajax_update_show_field").ToString = "1" Then
                                ' The record id is read as $r_<ds>['id'], so the row array must
                                ' contain an "id" key.
                                str = str & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','1','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<?php echo($r_" & get_data_source_name(dt, a) & "['id']);?>')</script></span>"
                            Else
                                str = str & "<span id='" & t1 & "'><script>updateTableHits('" & t1 & "','0','" & get_up_data_table(dt, a) & "','" & a("template_item_field_title") & "',' and id=<?php echo($r_" & get_data_source_name(dt, a) & "['id']);?>')</script></span>"

                            End If

                        End If

                        ' Only "0" or blank gives plain output, using the same $_tmp_str pipeline
                        ' and order as the linked form.
                        If a("data_ajax_show_field").ToString = "0" Or a("data_ajax_show_field").ToString.Trim = "" Then

                            template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")
                            If a("preWord").ToString <> "" Then
                                str = str & _space_level & "" & a("preWord").ToString & NL
                            End If

                            str = str & _space_level & "<?php  " & NL
                            str = str & _space_level & "  $_tmp_str=" & template_item_field_title_data & ";" & NL

                            If a("is_substring") Then
                                str = str & _space_level & "  $_tmp_str=$utf->splite_mulit_utf8_word($_tmp_str,0," & a("field_len") & ");" & NL
                            End If
                            If a("no_html").ToString = "1" Then
                                str = str & _space_level & "  $_tmp_str=StripHTML($_tmp_str);" & NL
                            End If
                            If a("is_txt_to_html").ToString = "1" Then
                                str = str & _space_level & "  $_tmp_str=txt_to_html($_tmp_str);" & NL
                            End If

                            str = str & _space_level & "  echo ($_tmp_str);" & NL
                            str = str & _space_level & "?>" & NL

                            If a("lastWord").ToString <> "" Then
                                str = str & _space_level & "" & a("lastWord").ToString & NL
                            End If
                        End If
                    End If

                ' JSP dynamic output is the same as the static JSP branch, except it has no
                ' txt_to_html option.
                Case ".jsp", ".jsp(Include)"
                    '生成jsp
                    ''生成html
                    str = str & _space_level & "     " & a("preWord").ToString
                    If a("data_link").ToString = "" = False Or a("link_field").ToString = "" = False Then 'html元素的标签的链接网址不能为空
                        ''如果连接地址不为空
                        t1 = ""
                        ' Case where only link_field is set: href is rs_<ds>(column), prefixed
                        ' with upload_path when img_field equals link_field.
                        If a("link_field").ToString = "" = False And a("data_link").ToString = "" Then
                            ''如果连接字段不为空
                            If a("img_field").ToString = a("link_field").ToString Then
                                t1 = a("upload_path") & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"
                            Else
                                t1 = "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"
                            End If
                        End If

                        ' When both are set, t1 is replaced with data_link plus ?/&
                        ' template_item_field_id=<%=rs_<ds>(column)%>.
                        If a("data_link").ToString = "" = False And a("link_field").ToString = "" = False Then
                            ''如果连接字段不为空
                            If a("data_link").ToString.IndexOf("?") <> -1 Then
                                t1 = a("data_link") & "&" & a("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"

                            Else
                                t1 = a("data_link") & "?" & a("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a("link_field") & """)%>"
                            End If
                        End If
                        ' Case where only data_link is set. Under the enclosing test exactly one
                        ' of the three assignments applies.
                        If a("data_link").ToString <> "" And a("link_field").ToString = "" Then t1 = a("data_link")

                        ' Zero field_len adds a warning; generation continues.
                        If a("field_len").ToString = "0" Then
                            _err = _err & a("name") & "的字符长度为0了，请检查！" & NL
                        End If

                        '获取控件内容
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        '添加模板字段属性
                        If a("is_substring") Then
                            '默认标题
                            str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=GetTitle(" & template_item_field_title_data & "," & a("field_len") & ")%></a>" & NL
                        Else
                            '默认标题
                            str = str & "<a href='" & t1 & "' target='" & a("data_link_target") & "' title='<%=" & template_item_field_title_data & "%>'><%=" & template_item_field_title_data & "%></a>" & NL

                        End If
                    Else
                        ''输出未带链接的jsp模板

                        '添加模板字段属性
                        template_item_field_title_data = deal_data_format(get_up_data_table(dt, a), data_source_name, a, "template_item_field_title")

                        ' Unlinked output calls cls_db.GetTitle, while the linked form calls
                        ' GetTitle without the prefix.
                        If a("is_substring") Then
                            str = str & "<%=cls_db.GetTitle(" & template_item_field_title_data & "," & a("field_len") & ")%>"
                        Else
                            str = str & "<%=" & template_item_field_title_data & "%>"
                        End If
                    End If
                    ' lastWord and a newline close the line that started with indentation and
                    ' preWord.
                    str = str & a("lastWord").ToString + NL
            End Select
        End If

        ' Returns only the markup. Replacement code, script includes and warnings remain in
        ' div_static_code, js_file and _err.
        Return str

    End Function
End Module
