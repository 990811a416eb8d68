' Generates the server-page markup for one image, optionally wrapped in a data-driven hyperlink,
' and returns it as a string for the caller to splice into an output page.
' create_data_img_link_code first builds the attribute fragments that every variant shares: the
' mouse-over image swap, the action attributes from create_js_action, and the optional resize
' handler. It then picks a markup dialect from file_ext in the first row of dt_system_set. For the
' chosen dialect it derives the href from data_link, link_field and template_item_field_id, and
' writes either a guarded link or a bare img. Paths and line breaks come from module-level values
' such as all_path_is_absolute, out_format and NL, not from parameters.
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic

Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Drawing.Design
Partial Public Module cut
#Region "生成输出代码的函数"

#Region "图片连接对象代码"

    ''' <summary>
    ''' Returns the markup for the image described by row a of dt, indented by _space_level, with
    ''' its file expected under images/&lt;div_name&gt;/. The result is empty when is_img is not
    ''' True or when file_ext matches none of the listed cases, so callers can concatenate it
    ''' unconditionally. Columns are read by name through Item, so row a's table must contain every
    ''' column used here or the call throws.
    ''' </summary>
    Public Function create_data_img_link_code(ByVal dt As System.Data.DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As DataRow) As String
        ' Each dialect case appends to r_str, and it is returned unchanged; nothing is appended
        ' outside the Select Case blocks.
        Dim r_str As String = ""
        Dim mouse_event_code As String
        Dim size_code As String
        ' Starts empty so that a row without a swap file adds nothing to the img attributes built
        ' later.
        Dim img_changer_code As String = ""
        Dim data_source_name As String
        Dim title_attr As String
        Dim data_link As String

        ' Holds the href value. Each link branch resets it to "" before the rules below fill it.
        Dim data_link_parameters As String
        ' A non-empty jsChangeImgFile adds an inline onMouseOver that sets the image's src to that
        ' file.
        If Not a.Item("jsChangeImgFile").ToString = "" Then
            ' With jsChangeRecovery "1", onMouseOut restores the generated file path that the src
            ' attributes also use. For all_path_is_absolute "../", div_name "top", name "logo" and
            ' out_format "png", that path is ../images/top/top_logo.png. Any other value leaves
            ' the swapped image showing after the pointer leaves.
            If a.Item("jsChangeRecovery").ToString = "1" Then
                img_changer_code = " onMouseOver=""this.src ='" & a.Item("jsChangeImgFile").ToString & "';"" onMouseOut=""this.src ='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "';"""
            Else
                img_changer_code = " onMouseOver=""this.src ='" & a.Item("jsChangeImgFile").ToString & "';"""
            End If
        End If
        ' The string from create_js_action is placed directly after img_changer_code in every img
        ' tag, with no separator added here.
        mouse_event_code = create_js_action(dt, div_name, a)
        ' Builds a call to a client-side resizeimg function with the designed size: w 120 and h 90
        ' give resizeimg(this,120,90).
        size_code = " onload=""resizeimg(this," & a.Item("w") & "," & a.Item("h") & ");"""
        ' The empty Then branch keeps the onload handler. Every other img_auto_scale value,
        ' including an empty cell, clears it.
        If a.Item("img_auto_scale").ToString = "1" Then

        Else
            size_code = ""
        End If
        ' Both branches of is_create_static hold the same Select Case, so a change to one
        ' dialect's markup has to be repeated in the other branch to keep the two modes in step.
        If power.is_create_static Then
            ' The dialect comes from file_ext of the first row of dt_system_set. Each "(Include)"
            ' variant shares markup with its plain extension, and an unlisted extension leaves
            ' r_str empty.
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                    ' data_source_name supplies the suffix of the rs_<name> recordset variable
                    ' that the generated page reads fields from.
                    data_source_name = get_data_source_name(dt, a)
                    If a.Item("is_img") = True Then
                        ' A link is written when either data_link or link_field is set. When both
                        ' are empty, the bare img in the Else branch is written instead.
                        If Not a.Item("data_link").ToString = "" Or Not a.Item("link_field").ToString = "" Then
                            data_link_parameters = ""
                            ' With only link_field set, the href is the field value itself. When
                            ' that field also supplies the image (img_field equals link_field),
                            ' upload_path is prefixed so the link points at the uploaded file:
                            ' upload_path "upload/" with field "pic" gives
                            ' upload/<%=rs_news("pic")%>.
                            If Not a.Item("link_field").ToString = "" And a.Item("data_link").ToString = "" Then
                                If a.Item("img_field").ToString = a.Item("link_field").ToString Then
                                    data_link_parameters = a.Item("upload_path") & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If


                            ' With both columns set, the field value is passed as a query
                            ' parameter named by template_item_field_id. The separator depends on
                            ' whether data_link already has a query string: "show.asp?type=2" with
                            ' id "id", field "nid" and source "news" gives
                            ' show.asp?type=2&id=<%=rs_news("nid")%>, while "show.asp" gives
                            ' show.asp?id=<%=rs_news("nid")%>.
                            If Not a.Item("data_link").ToString = "" And Not a.Item("link_field").ToString = "" Then
                                If a.Item("data_link").ToString.IndexOf("?") <> -1 Then
                                    data_link_parameters = a.Item("data_link") & "&" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = a.Item("data_link") & "?" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If

                            title_attr = ""
                            ' The title is read from the record field named in
                            ' template_item_field_title. When that column is empty, no title
                            ' attribute is written at all.
                            If Not a.Item("template_item_field_title").ToString = "" Then
                                title_attr = " title='<%=rs_" & data_source_name & "(""" & a.Item("template_item_field_title").ToString & """)%>'"
                            Else
                                title_attr = ""
                            End If

                            ' The leading NL starts the linked block on its own line. The bare img
                            ' in the Else branch gets neither this line break nor _space_level
                            ' indentation.
                            r_str = r_str & NL
                            ' The eof test wraps the link, so the rs_ field reads inside it run
                            ' only while the recordset has a current row.
                            r_str = r_str & _space_level & "     <%if(not rs_" & data_source_name & ".eof) then%>" & NL
                            ' The img inside the link always uses the generated file path, not a
                            ' field value. The target comes from data_link_target, and the
                            ' attribute fragments are joined without separators of their own.
                            r_str = r_str & _space_level & "     <a href='" & data_link_parameters & "' target='" & a.Item("data_link_target") & "'" & title_attr & "><img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL

                            r_str = r_str & _space_level & "     <%end if%>" & NL
                        Else
                            ' The unlinked img has the same attributes but no eof guard, because
                            ' this markup contains no rs_ expression of its own.
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If
                ' ASP.NET pages read fields as dt_<name>.Rows[i_<name>]["field"], so the generated
                ' page needs both a DataTable and a row index variable for each data source.
                Case ".aspx", ".ascx"
                    data_source_name = get_data_source_name(dt, a)
                    If a.Item("is_img") = True Then
                        If Not a.Item("data_link").ToString = "" Or Not a.Item("link_field").ToString = "" Then

                            data_link_parameters = ""
                            ' Applies the same href rules as the ASP case, expressed as DataTable
                            ' row indexing instead of recordset calls.
                            If Not a.Item("link_field").ToString = "" And a.Item("data_link").ToString = "" Then
                                If a.Item("img_field").ToString = a.Item("link_field").ToString Then
                                    data_link_parameters = a.Item("upload_path") & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                Else
                                    data_link_parameters = "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                End If
                            End If
                            If Not a.Item("data_link").ToString = "" And Not a.Item("link_field").ToString = "" Then
                                If a.Item("data_link").ToString.IndexOf("?") <> -1 Then
                                    data_link_parameters = a.Item("data_link") & "&" & a.Item("template_item_field_id") & "=" & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                Else
                                    data_link_parameters = a.Item("data_link") & "?" & a.Item("template_item_field_id") & "=" & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                End If
                            End If

                            ' Only the ASP.NET cases handle data_link without link_field, where
                            ' the fixed data_link becomes the href unchanged. This condition
                            ' excludes the combined case above, because that case needs
                            ' link_field.
                            If Not a.Item("data_link").ToString = "" And a.Item("link_field").ToString = "" Then
                                data_link_parameters = a.Item("data_link")
                            End If
                            title_attr = ""
                            If Not a.Item("template_item_field_title").ToString = "" Then
                                title_attr = " title='<%=dt_" & get_data_source_name(dt, a) & ".Rows[i_" & data_source_name & "][""" & a.Item("template_item_field_title").ToString & """]%>'"
                            Else
                                title_attr = ""
                            End If

                            r_str = r_str & NL

                            ' The guard compares the row count with i_<name>, so the link is
                            ' written only while the index points inside the table. With 3 rows,
                            ' indexes 0 to 2 pass and 3 skips the block.
                            r_str = r_str & _space_level & "     <%if(dt_" & get_data_source_name(dt, a) & ".Rows.Count>i_" & data_source_name & "){%>" & NL
                            r_str = r_str & _space_level & "     <a href='" & data_link_parameters & "' target='" & a.Item("data_link_target") & "'" & title_attr & "><img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL
                            ' The closing brace ends the C#-style block opened by the Rows.Count
                            ' test, so the two must change together.
                            r_str = r_str & _space_level & "     <%}%>" & NL
                        Else
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If
                ' The PHP case reads fields from $r and never calls get_data_source_name. The img
                ' src is upload_path followed by the field named in template_item_field_title, so
                ' here that column names the image field rather than a title.
                Case ".php", ".php(Include)"
                    If a.Item("is_img") = True Then
                        ' Only data_link decides whether a link is made; link_field is not
                        ' consulted in this dialect.
                        If Not a.Item("data_link").ToString = "" Then
                            data_link = ""
                            ' When template_item_field_id is set, the field of that same name is
                            ' appended. data_link "show.php" with id "pid" gives
                            ' show.php?pid=<?php echo($r['pid']);?>.
                            If Not a.Item("template_item_field_id").ToString = "" Then
                                data_link = "?" & a.Item("template_item_field_id") & "=<?php echo($r['" & a.Item("template_item_field_id") & "']);?>"
                            End If
                            ' The target comes from url_target and the title from the fixed title
                            ' column, whereas the other dialects use data_link_target and a record
                            ' field.
                            r_str = r_str & _space_level & "     <a href='" & a.Item("data_link") & data_link & "' target='" & a.Item("url_target") & "' title='" & a.Item("title") & "'><img id='img_" & a.Item("name") & "' src='" & a.Item("upload_path") & "<?php echo($r['" & a.Item("template_item_field_title") & "']);?>' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0'  " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL
                        Else
                            ' The unlinked PHP image keeps the same field-based src, without
                            ' _space_level indentation.
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & a.Item("upload_path") & "<?php echo($r['" & a.Item("template_item_field_title") & "']);?>' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0'  " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If

                ' The JSP case writes the same rs_ recordset expressions, <% %> tags and eof guard
                ' as the ASP case. Its output therefore relies on the generated page providing
                ' matching rs_ objects.
                Case ".jsp", ".jsp(Include)"
                    data_source_name = get_data_source_name(dt, a)
                    If a.Item("is_img") = True Then
                        If Not a.Item("data_link").ToString = "" Or Not a.Item("link_field").ToString = "" Then
                            data_link_parameters = ""
                            ' Same link_field-only rule as above: upload_path is prefixed only
                            ' when the link field is also the image field.
                            If Not a.Item("link_field").ToString = "" And a.Item("data_link").ToString = "" Then
                                If a.Item("img_field").ToString = a.Item("link_field").ToString Then
                                    data_link_parameters = a.Item("upload_path") & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If


                            If Not a.Item("data_link").ToString = "" And Not a.Item("link_field").ToString = "" Then
                                If a.Item("data_link").ToString.IndexOf("?") <> -1 Then
                                    data_link_parameters = a.Item("data_link") & "&" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = a.Item("data_link") & "?" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If

                            title_attr = ""
                            If Not a.Item("template_item_field_title").ToString = "" Then
                                title_attr = " title='<%=rs_" & data_source_name & "(""" & a.Item("template_item_field_title").ToString & """)%>'"
                            Else
                                title_attr = ""
                            End If

                            r_str = r_str & NL
                            ' The guard and the closing end if written after the link form one
                            ' block and must stay paired.
                            r_str = r_str & _space_level & "     <%if(not rs_" & data_source_name & ".eof) then%>" & NL
                            r_str = r_str & _space_level & "     <a href='" & data_link_parameters & "' target='" & a.Item("data_link_target") & "'" & title_attr & "><img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL
                            r_str = r_str & _space_level & "     <%end if%>" & NL
                        Else
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If
            End Select

        Else

            ' In non-static mode the dialect is chosen the same way. Each case below builds the
            ' same strings as its counterpart above.
            Select Case dt_system_set.Rows(0).Item("file_ext")


                Case ".asp", ".asp(Include)"
                    ' A row whose is_img is not True falls through this case with r_str still
                    ' empty.
                    data_source_name = get_data_source_name(dt, a)
                    If a.Item("is_img") = True Then
                        If Not a.Item("data_link").ToString = "" Or Not a.Item("link_field").ToString = "" Then
                            data_link_parameters = ""
                            ' With link_field "nid", img_field "pic" and source "news", the fields
                            ' differ, so the href is <%=rs_news("nid")%> with no upload_path.
                            If Not a.Item("link_field").ToString = "" And a.Item("data_link").ToString = "" Then
                                If a.Item("img_field").ToString = a.Item("link_field").ToString Then
                                    data_link_parameters = a.Item("upload_path") & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If


                            ' This condition and the link_field-only one above exclude each other,
                            ' so at most one of them assigns data_link_parameters.
                            If Not a.Item("data_link").ToString = "" And Not a.Item("link_field").ToString = "" Then
                                If a.Item("data_link").ToString.IndexOf("?") <> -1 Then
                                    data_link_parameters = a.Item("data_link") & "&" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = a.Item("data_link") & "?" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If

                            title_attr = ""
                            If Not a.Item("template_item_field_title").ToString = "" Then
                                title_attr = " title='<%=rs_" & data_source_name & "(""" & a.Item("template_item_field_title").ToString & """)%>'"
                            Else
                                title_attr = ""
                            End If

                            r_str = r_str & NL
                            ' The eof guard opened here is closed by the end if written after the
                            ' link.
                            r_str = r_str & _space_level & "     <%if(not rs_" & data_source_name & ".eof) then%>" & NL
                            r_str = r_str & _space_level & "     <a href='" & data_link_parameters & "' target='" & a.Item("data_link_target") & "'" & title_attr & "><img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL
                            r_str = r_str & _space_level & "     <%end if%>" & NL
                        Else
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If
                ' Same DataTable-and-index markup as the static ASP.NET case.
                Case ".aspx", ".ascx"
                    data_source_name = get_data_source_name(dt, a)
                    If a.Item("is_img") = True Then
                        If Not a.Item("data_link").ToString = "" Or Not a.Item("link_field").ToString = "" Then

                            data_link_parameters = ""
                            If Not a.Item("link_field").ToString = "" And a.Item("data_link").ToString = "" Then
                                If a.Item("img_field").ToString = a.Item("link_field").ToString Then
                                    data_link_parameters = a.Item("upload_path") & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                Else
                                    data_link_parameters = "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                End If
                            End If
                            ' With data_link "list.aspx", id "cid", field "cid" and source "cat",
                            ' this gives list.aspx?cid=<%=dt_cat.Rows[i_cat]["cid"]%>.
                            If Not a.Item("data_link").ToString = "" And Not a.Item("link_field").ToString = "" Then
                                If a.Item("data_link").ToString.IndexOf("?") <> -1 Then
                                    data_link_parameters = a.Item("data_link") & "&" & a.Item("template_item_field_id") & "=" & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                Else
                                    data_link_parameters = a.Item("data_link") & "?" & a.Item("template_item_field_id") & "=" & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a.Item("link_field") & """]%>"
                                End If
                            End If

                            ' Because this rule runs last, the ASP.NET href ends up as exactly one
                            ' of three values: the field value (with or without upload_path),
                            ' data_link plus a parameter, or data_link alone.
                            If Not a.Item("data_link").ToString = "" And a.Item("link_field").ToString = "" Then
                                data_link_parameters = a.Item("data_link")
                            End If

                            title_attr = ""
                            If Not a.Item("template_item_field_title").ToString = "" Then
                                title_attr = " title='<%=dt_" & get_data_source_name(dt, a) & ".Rows[i_" & data_source_name & "][""" & a.Item("template_item_field_title").ToString & """]%>'"
                            Else
                                title_attr = ""
                            End If

                            r_str = r_str & NL

                            ' The link is emitted only while i_<name> is below Rows.Count,
                            ' matching the static branch.
                            r_str = r_str & _space_level & "     <%if(dt_" & get_data_source_name(dt, a) & ".Rows.Count>i_" & data_source_name & "){%>" & NL
                            r_str = r_str & _space_level & "     <a href='" & data_link_parameters & "' target='" & a.Item("data_link_target") & "'" & title_attr & "><img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL
                            r_str = r_str & _space_level & "     <%}%>" & NL
                        Else
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If
                ' Unlike the linked ASP, ASP.NET and JSP output, the PHP link is not preceded by
                ' an NL.
                Case ".php", ".php(Include)"
                    If a.Item("is_img") = True Then
                        If Not a.Item("data_link").ToString = "" Then
                            data_link = ""
                            If Not a.Item("template_item_field_id").ToString = "" Then
                                ' The query parameter is always introduced with "?" and takes its
                                ' name and its record field from template_item_field_id.
                                data_link = "?" & a.Item("template_item_field_id") & "=<?php echo($r['" & a.Item("template_item_field_id") & "']);?>"
                            End If
                            r_str = r_str & _space_level & "     <a href='" & a.Item("data_link") & data_link & "' target='" & a.Item("url_target") & "' title='" & a.Item("title") & "'><img id='img_" & a.Item("name") & "' src='" & a.Item("upload_path") & "<?php echo($r['" & a.Item("template_item_field_title") & "']);?>' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0'  " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL
                        Else
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & a.Item("upload_path") & "<?php echo($r['" & a.Item("template_item_field_title") & "']);?>' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0'  " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If
                ' Same recordset-style markup as the static JSP case.
                Case ".jsp", ".jsp(Include)"
                    data_source_name = get_data_source_name(dt, a)
                    If a.Item("is_img") = True Then
                        If Not a.Item("data_link").ToString = "" Or Not a.Item("link_field").ToString = "" Then
                            data_link_parameters = ""
                            If Not a.Item("link_field").ToString = "" And a.Item("data_link").ToString = "" Then
                                If a.Item("img_field").ToString = a.Item("link_field").ToString Then
                                    data_link_parameters = a.Item("upload_path") & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If


                            If Not a.Item("data_link").ToString = "" And Not a.Item("link_field").ToString = "" Then
                                If a.Item("data_link").ToString.IndexOf("?") <> -1 Then
                                    data_link_parameters = a.Item("data_link") & "&" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                Else
                                    data_link_parameters = a.Item("data_link") & "?" & a.Item("template_item_field_id") & "=" & "<%=rs_" & data_source_name & "(""" & a.Item("link_field") & """)%>"
                                End If
                            End If

                            title_attr = ""
                            If Not a.Item("template_item_field_title").ToString = "" Then
                                title_attr = " title='<%=rs_" & data_source_name & "(""" & a.Item("template_item_field_title").ToString & """)%>'"
                            Else
                                title_attr = ""
                            End If

                            r_str = r_str & NL
                            ' The link appears only while rs_<name> is not at eof.
                            r_str = r_str & _space_level & "     <%if(not rs_" & data_source_name & ".eof) then%>" & NL
                            r_str = r_str & _space_level & "     <a href='" & data_link_parameters & "' target='" & a.Item("data_link_target") & "'" & title_attr & "><img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/></a>" & NL
                            r_str = r_str & _space_level & "     <%end if%>" & NL
                        Else
                            r_str = r_str & "     <img id='img_" & a.Item("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a.Item("name") & "." & out_format & "' width='" & a.Item("w") & "' height='" & a.Item("h") & "' border='0' " & img_changer_code & mouse_event_code & size_code & "/>" & NL
                        End If
                    End If
            End Select
        End If
        ' Returns the accumulated markup. For a row without the image flag, or an unlisted
        ' file_ext, this is the empty string r_str started as.
        Return r_str
    End Function
#End Region

#End Region
End Module
