' Builds the markup for one template word that is rendered as a hyperlink, choosing the output
' syntax from the target file extension held in the first row of dt_system_set. The single
' function reads link settings from a field row, turns them into an href that may embed a
' server-side expression for the current record, and wraps the word in an anchor. Static HTML
' targets get only the word. The ASP and PHP branches also append a warning to _err when field_len
' is "0".
Partial Public Module cut
    ''' <summary>
    ''' Returns the markup for row a. dt and a go to get_data_source_name, and the name it returns
    ''' is spliced into every generated record variable. _space_level is used only by the
    ''' .aspx/.ascx branch.
    ''' </summary>
    Public Function create_word_data_link_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim html_code As String = ""
        Dim link_code As String = ""
        Dim dt_name As String = get_data_source_name(dt, a)
        ' Any extension not listed here matches no case, so the function returns an empty string.
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".html", ".html(Include)", ".htm", ".htm(Include)"
                ' Static pages have no record to read, so the word is written without any link.
                html_code &= a("word")
            Case ".asp", ".asp(Include)"
                Dim temp_img As String = ""
                ' This case applies only when link_field is set and data_link is empty. The href
                ' is then just the current record's link_field value.
                If a("link_field").ToString <> "" And Not (a("data_link").ToString <> "") Then
                    ' When the link field is also the image field, the stored value is treated as
                    ' a file name, so upload_path is put in front of it.
                    If a("img_field").ToString = a("link_field").ToString Then
                        temp_img = a("upload_path") & "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                    Else
                        temp_img = "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                    End If
                End If
                ' A non-empty data_link replaces whatever the block above set.
                If a("data_link").ToString <> "" Then
                    If a("link_field").ToString <> "" Then
                        ' The parameter is joined with "&" if data_link already has a query string
                        ' and with "?" otherwise. For example, "list.asp?cat=1" with
                        ' template_item_field_id "id", link_field "nid" and dt_name "news" gives
                        ' list.asp?cat=1&id=<%=rs_news("nid")%>.
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            temp_img = a("data_link") & "&" & a("template_item_field_id") & "=" & "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                        Else
                            temp_img = a("data_link") & "?" & a("template_item_field_id") & "=" & "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                        End If
                    Else
                        ' With no link field, data_link is used as written.
                        temp_img = a("data_link")
                    End If
                End If
                ' This only records a message naming the field. The anchor is still emitted.
                If (a("field_len").ToString = "0") Then
                    _err &= a("name") & "的字符长度为0了，请检查！" & NL
                End If
                ' The anchor is written even when both link settings are empty, which leaves the
                ' href blank.
                html_code &= "<a href='" & temp_img & "' target='" & a("data_link_target") & "'>" & a("word") & "</a>"
            Case ".aspx", ".ascx"
                ' Indentation is added even when no anchor follows.
                html_code += _space_level + "     "
                ' Unlike the other branches, this one writes no anchor at all when neither
                ' data_link nor link_field is set.
                If (a("data_link").ToString <> "") Or (a("link_field").ToString <> "") Then
                    Dim temp_img As String = ""
                    If (a("link_field").ToString <> "") And Not (a("data_link").ToString <> "") Then
                        If a("img_field").ToString = a("link_field").ToString Then
                            ' The generated expression indexes dt_<name> by the loop counter
                            ' i_<name> with square brackets.
                            temp_img = a("upload_path") & "<%=dt_" & dt_name & ".Rows[i_" & dt_name & "][""" & a("link_field") & """]%>"
                        Else
                            temp_img = "<%=dt_" & dt_name & ".Rows[i_" & dt_name & "][""" & a("link_field") & """]%>"
                        End If
                    End If
                    If (a("data_link").ToString <> "") And (a("link_field").ToString <> "") Then
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            temp_img = a("data_link") & "&" & a("template_item_field_id") & "=" & "<%=dt_" & dt_name & ".Rows[i_" & dt_name & "][""" & a("link_field") & """]%>"
                        Else
                            temp_img = a("data_link") & "?" & a("template_item_field_id") & "=" & "<%=dt_" & dt_name & ".Rows[i_" & dt_name & "][""" & a("link_field") & """]%>"
                        End If
                    End If
                    ' These three ifs cover separate cases, so at most one of them assigns
                    ' temp_img.
                    If (a("data_link").ToString <> "") And (a("link_field").ToString = "") Then
                        temp_img = a("data_link")
                    End If
                    html_code &= "<a href='" & temp_img & "' target='" & a("data_link_target") & "'>" & a("word").ToString & "</a>"
                End If
            ' Same rules as the ASP branch, but the value is read from the PHP array $r_<name>.
            Case ".php", ".php(Include)"
                Dim temp_img As String = ""
                If a("link_field").ToString <> "" And Not (a("data_link").ToString <> "") Then
                    If a("img_field").ToString = a("link_field").ToString Then
                        temp_img = a("upload_path") & "<?php echo($r_" & dt_name & "[""" & a("link_field") & """]);?>"
                    Else
                        temp_img = "<?php echo($r_" & dt_name & "[""" & a("link_field") & """]);?>"
                    End If
                End If
                If a("data_link").ToString <> "" Then
                    If a("link_field").ToString <> "" Then
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            temp_img = a("data_link") & "&" & a("template_item_field_id") & "=" & "<?php echo($r_" & dt_name & "[""" & a("link_field") & """]);?>"
                        Else
                            temp_img = a("data_link") & "?" & a("template_item_field_id") & "=" & "<?php echo($r_" & dt_name & "[""" & a("link_field") & """]);?>"
                        End If
                    Else
                        temp_img = a("data_link")
                    End If
                End If
                If (a("field_len").ToString = "0") Then
                    _err &= a("name") & "的字符长度为0了，请检查！" & NL
                End If
                html_code &= "<a href='" & temp_img & "' target='" & a("data_link_target") & "'>" & a("word") & "</a>"
            ' The record expression here is identical to the one the ASP branch emits.
            Case ".jsp", ".jsp(Include)"
                Dim temp_img As String = ""
                If a("link_field").ToString <> "" And Not (a("data_link").ToString <> "") Then
                    If a("img_field").ToString = a("link_field").ToString Then
                        temp_img = a("upload_path") & "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                    Else
                        temp_img = "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                    End If
                End If
                If (a("data_link").ToString <> "") And (a("link_field").ToString <> "") Then
                    If a("data_link").ToString.IndexOf("?") <> -1 Then
                        temp_img = a("data_link") & "&" & a("template_item_field_id") & "=" & "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                    Else
                        temp_img = a("data_link") & "?" & a("template_item_field_id") & "=" & "<%=rs_" & dt_name & "(""" & a("link_field") & """)%>"
                    End If
                End If
                If (a("data_link").ToString <> "") And (a("link_field").ToString = "") Then
                    temp_img = a("data_link")
                End If
                ' Only this branch ends the anchor with NL.
                html_code &= "<a href='" & temp_img & "' target='" & a("data_link_target") & "'>" & a("word") & "</a>" & NL
        End Select

        ' The result is empty when the extension matched no case or the .aspx branch had no link
        ' to write.
        Return html_code
    End Function
End Module
