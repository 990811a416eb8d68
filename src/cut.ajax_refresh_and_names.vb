' Builds HTML and script fragments for generated pages from rows of a control table, and deletes
' temporary image files. It covers a timer script, name and caption lookups by id, opening tags
' for containers and forms, and the CSS selector of a list's parent. The functions read
' module-level state such as dt, div_name, dt_system_set, out_css_in and is_create_static, and
' these must be set before any call. create_divname and get_ul_up_css_name also append to shared
' accumulators (div_static_code, js_file, _err) as well as returning a string.
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports System.Drawing.Imaging
Imports ImageQuantization
Imports System.Drawing.Text
Imports System.Drawing.Bitmap
Imports System.Management 'wmi 
Imports System.Web
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Partial Public Module cut
    '--------------------ajax code ok div_id start2013-06-03-----------------------
    Public Function create_ajax_auto_refresh(ByVal dt As DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As DataRow) As String
        Dim jsChangeBgCode As String = ""

        Dim ctl_name As String = ""
        jsChangeBgCode += _space_level & "<script language=javascript>" & NL

        jsChangeBgCode += _space_level & "<!--" & NL
        ' The timer and function names embed the row id, so each row gets its own function; for id
        ' 7 the script calls ajax_auto_refresh_7 every 10 milliseconds.
        jsChangeBgCode += _space_level & "window.setInterval(ajax_auto_refresh_" & a("id") & ",10);" & NL
        jsChangeBgCode += _space_level & "function ajax_auto_refresh_" & a("id") & "(){" & NL

        jsChangeBgCode += _space_level & "}" & NL
        jsChangeBgCode += _space_level & "//-->" & NL
        jsChangeBgCode += _space_level & "</script>" & NL
        Return jsChangeBgCode
    End Function
    '--------------------ajax code ok div_id end-----------------------
    Public Function get_name(ByVal id As String)
        ' The id is placed unquoted into the filter expression, so it must be numeric for the
        ' filter to match on id.
        Dim qy_id As String = "id=" & id
        Dim tmp_str As String = ""
        Dim my_dt2 As DataTable = GetDataTableFromDataTable(dt, qy_id, "")
        If my_dt2.Rows.Count > 0 Then
            ' Input-type controls (textbox, password, textarea, combo, image button, label, radio,
            ' checkbox) return their stored ctl_name. Any other row returns its name, prefixed
            ' with the module-level div_name when the name is numeric. No matching row returns an
            ' empty string.
            If my_dt2.Rows(0)("is_textbox").ToString = "1" Or my_dt2.Rows(0)("is_password").ToString = "1" Or my_dt2.Rows(0)("is_textarea").ToString = "1" _
            Or my_dt2.Rows(0)("is_combox").ToString = "1" Or my_dt2.Rows(0)("is_button_img").ToString = "1" Or _
            my_dt2.Rows(0)("is_label").ToString = "1" Or my_dt2.Rows(0)("is_radio").ToString = "1" Or my_dt2.Rows(0)("is_checkbox").ToString = "1" Then
                tmp_str = my_dt2.Rows(0)("ctl_name")


            Else
                If IsNumeric(my_dt2.Rows(0)("name")) Then
                    ' Example: with div_name "top" and name "3", the result is "top_3".
                    tmp_str = div_name & "_" & my_dt2.Rows(0)("name")
                Else
                    tmp_str = my_dt2.Rows(0)("name")
                End If


            End If
        End If
        Return tmp_str
    End Function
    Public Function get_ctl_tip(ByVal id As String)
        Dim qy_id As String = "id=" & id
        Dim tmp_str As String = ""
        Dim my_dt2 As DataTable = GetDataTableFromDataTable(dt, qy_id, "")
        If my_dt2.Rows.Count > 0 Then
            ' Only the first matching row is used; an unknown id yields an empty string.
            tmp_str = my_dt2.Rows(0)("control_caption")

        End If
        Return tmp_str
    End Function
    Public Sub clear_tmpfile()

        ' Deletes every .tif in the startup folder and then every tmp_*.png there. Each delete has
        ' its own Try, so a locked file is skipped and the loop carries on.
        Dim files() As String = System.IO.Directory.GetFiles(Application.StartupPath, "*.tif")
        Dim fl As String
        For Each fl In files
            Try
                System.IO.File.Delete(fl)
            Catch ex As Exception

            End Try
        Next

        files = System.IO.Directory.GetFiles(Application.StartupPath, "tmp_*.png")
        For Each fl In files
            Try
                System.IO.File.Delete(fl)
            Catch ex As Exception

            End Try
        Next
    End Sub
    Public Function create_divname(ByVal dt As DataTable, ByVal a As DataRow, ByVal _space_level As String, ByVal action_click As String, ByVal tmp_jsChangeBgFile As String) As String

        Dim tmp_str As String = ""
        Dim label_type As String = get_label_type(a)
        Dim ctl_name As String = ""
        Dim mouse_action As String = ""
        ' Only plain container rows get the click action; images and all form-control and
        ' data-list types are left without it.
        If a("is_img") = False And a("is_textbox").ToString <> "1" And a("is_textarea").ToString <> "1" _
            And a("is_label").ToString <> "1" And a("is_combox").ToString <> "1" And a("is_radio").ToString <> "1" _
            And a("is_data_list").ToString <> "1" And a("is_button_img").ToString <> "1" And a("is_checkbox").ToString <> "1" _
            And a("is_data_repeater").ToString <> "1" And a("is_password").ToString <> "1" Then
            mouse_action = action_click
        End If
        Dim style_str As String = ""

        ' Only mode 4 writes the row's css inline as a style attribute; modes 1 to 3 leave
        ' style_str empty.
        Select Case out_css_in
            Case 1  '把css内嵌至标签中
            Case 2

            Case 3

            Case 4
                style_str = " style=""" & a("css") & """"
        End Select
        Dim href_str As String = ""
        Dim tmp_id_str As String = ""
        Dim js As String = ""


        ' A type 12 row with a non-empty url becomes a link, with href, target and title taken
        ' from the row.
        If a("type") = 12 And a("url") <> "" Then
            href_str = " href=""" & a("url") & """ target=""" & a("url_target") & """ title=""" & a("title") & """"


        End If

        ' repeat_level is shared module state and is zeroed on every call before the ancestor
        ' lookup.
        repeat_level = 0

        Dim repeat_num As Integer = get_up_data_top_num(dt, a) '计算他们的父亲节点中是否有数据重复节点 div data中

        ' When an ancestor repeats data more than once, the id gets a per-item index part,
        ' i_<field>, so repeated elements stay distinct. In static mode this part is the
        ' placeholder {i_<field>}, and a matching replace line for the target language is added to
        ' div_static_code. In dynamic mode it is a server-side echo of the index. For .html and
        ' .htm it stays empty.
        If repeat_num > 1 Then
            Dim ds_field As String = get_up_data_source_name(dt, a)

            Dim tmp_para As String = ""
            '已修改2011.11.23
            If is_create_static Then
                Select Case dt_system_set.Rows(0)("file_ext")
                    Case ".html", ".htm"
                    Case ".asp", ".asp(Include)"
                        tmp_para = "{i_" & ds_field & "}"
                        Dim tmp_js As String = "         item_" & div_name & "_" & ds_field & "=replace(item_" & div_name & "_" & ds_field & ",""{i_" & ds_field & "}""," & "i_" & ds_field & ")" & NL

                        ' For ASP and ASP.NET, the replace line is added only if it is not already
                        ' present; the PHP and JSP branches below append without this check.
                        If div_static_code.IndexOf(tmp_js) = -1 Then  '如果还没有加入则加入

                            div_static_code += tmp_js   '加入到静态替换变量代码中
                        End If
                    Case ".aspx", ".ascx"
                        tmp_para = "{i_" & ds_field & "}"
                        Dim tmp_js As String = "         item_" & div_name & "_" & ds_field & "=item_" & div_name & "_" & ds_field & ".Replace(""{i_" & ds_field & "}""," & "i_" & ds_field & ".ToString());" & NL

                        If div_static_code.IndexOf(tmp_js) = -1 Then  '如果还没有加入则加入

                            div_static_code += tmp_js   '加入到静态替换变量代码中
                        End If
                    Case ".php", ".php(Include)"
                        tmp_para = "{i_" & ds_field & "}"

                        div_static_code = div_static_code & "         item_" & ds_field & "=replace(item_" & ds_field & ",""{i_" & ds_field & "}""," & "i_" & ds_field & ");" & NL


                    Case ".jsp", ".jsp(Include)"
                        tmp_para = "{i_" & ds_field & "}"

                        div_static_code = div_static_code & "         item_" & ds_field & "=replace(item_" & ds_field & ",""{i_" & ds_field & "}""," & "i_" & ds_field & ");" & NL

                End Select
            Else

                Select Case dt_system_set.Rows(0)("file_ext")
                    Case ".html", ".htm"
                    Case ".asp", ".asp(Include)"
                        tmp_para = "<%=i_" & ds_field & "%>"
                    Case ".aspx", ".ascx"
                        tmp_para = "<%=i_" & ds_field & "%>"
                    Case ".php", ".php(Include)"
                        tmp_para = "<?php echo($i_" & ds_field & ");?>"
                    Case ".jsp", ".jsp(Include)"
                        tmp_para = "<%=i_" & ds_field & "%>"
                End Select
            End If

            '已修改2011.11.23
            If IsNumeric(a("name")) Then
                ' Example: div_name "main", name "5" and ds_field "news" on an .asp dynamic page
                ' give id="main_5_<%=i_news%>".
                tmp_id_str = " id=""" & div_name & "_" & a("name") & "_" & tmp_para & """"
            Else
                tmp_id_str = " id=" & a("name")
            End If
            '已修改2011.11.23
            If dt_system_set.Rows(0)("ul_li_no_name") = "1" And (a("type") = "1" Or a("type") = "2") Then
                tmp_str += _space_level & "<" & label_type & href_str & tmp_jsChangeBgFile & ctl_name & mouse_action & style_str & ">"
            Else
                tmp_str += _space_level & "<" & label_type & tmp_id_str & href_str & " class=""" & div_name & "_" & a("name") & """ " & tmp_jsChangeBgFile & ctl_name & mouse_action & style_str & ">"
            End If
        Else


            '已修改2011.11.23
            If IsNumeric(a("name")) Then
                tmp_id_str = div_name & "_" & a("name")
            Else
                tmp_id_str = a("name")
            End If
            ' Non-repeating rows use css_name_style to pick between an id and a class attribute
            ' built from the same name.
            If a("css_name_style").ToString = "ID" Then
                tmp_id_str = " id=""" & tmp_id_str & """"
            Else
                tmp_id_str = " class=""" & tmp_id_str & """"
            End If
            If dt_system_set.Rows(0)("ul_li_no_name") = "1" And (a("type") = "1" Or a("type") = "2") Then

                ' js is still empty at this point; it is filled only in the form branch below.
                tmp_str += _space_level & "<" & label_type & href_str & js & tmp_jsChangeBgFile & ctl_name & mouse_action & style_str & ">"
            Else

                tmp_str += _space_level & "<" & label_type & tmp_id_str & href_str & tmp_jsChangeBgFile & ctl_name & mouse_action & style_str & ">"
            End If
        End If

        ' For a type 4 row, js collects the form attributes. aspx pages get runat="server" unless
        ' the form is AJAX, and action, target, method and enctype are added only when non-empty.
        If a("type").ToString = "4" Then
            Dim tmp_no_ctl_str As String = ""
            If dt_system_set.Rows(0)("file_ext") = ".aspx" AndAlso a("form_AJAX") <> "1" Then
                js += " runat=""server"""

            End If
            If a("form_action").ToString <> "" Then
                js += " action=""" & a("form_action").ToString & """ "

            End If
            If a("form_target").ToString <> "" Then
                js += " target=""" & a("form_target").ToString & """ "

            End If

            If a("form_method").ToString <> "" Then
                js += " method=""" & a("form_method").ToString & """ "

            End If
            If a("form_enctype").ToString <> "" Then
                js += " enctype=""" & a("form_enctype").ToString & """ "

            End If
            ' The form's validation function is generated before the tag, so the submit handlers
            ' below can call it.
            tmp_str += NL & create_form_js_submit(dt, _space_level, div_name, a)
            ' For an AJAX form, the jQuery include is added to the shared js_file only once. The
            ' submit handler runs form_<id>_submit as validation, posts via ajaxSubmit and writes
            ' the response into the document. Returning false stops the normal submit.
            If a("form_AJAX") = "1" Then

                If js_file.IndexOf("jquery-1.8.2.min.js") = -1 Then
                    js_file += "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/jquery-1.8.2.min.js""></script>" & NL
                End If

                tmp_str += NL

                tmp_str += _space_level + "<script type=""text/javascript"">" & NL
                tmp_str += _space_level + "//调用ajax提交" & NL
                tmp_str += _space_level + "$(document).ready(function(){" & NL

                tmp_str += _space_level & "    $('#form_" & a("name") & "').bind('submit', function(){" & NL
                tmp_str += _space_level & "        if(form_" & a("id") & "_submit()==false) return false;" & NL

                tmp_str += _space_level & "        ajaxSubmit(this, function(data){" & NL
                tmp_str += _space_level & "            document.write(data);" & NL
                tmp_str += _space_level & "        });" & NL
                tmp_str += _space_level & "        return false;" & NL
                tmp_str += _space_level & "    });" & NL

                tmp_str += _space_level & "});" & NL
                tmp_str += _space_level & "</script>" & NL
            Else
                ' A non-AJAX form calls its validation from onsubmit and submits only when that
                ' returns true.
                js += " onsubmit=""return form_" & a("name") & "_submit();"""
            End If

            ' The form tag is appended after the element's own opening tag, so a form row returns
            ' both tags.
            tmp_str += _space_level & "<form id=""form_" & a("name") & """ " & js & tmp_jsChangeBgFile & ctl_name & mouse_action & ">"

        End If

        Return tmp_str
    End Function
    Public Function get_ul_up_css_name(ByVal a As DataRow) As String
        Dim tmp_str As String = ""
        ' The parent is found through upid in the module-level dt, not through a parameter.
        Dim my_dt2 As DataTable = GetDataTableFromDataTable(dt, "id=" & a("upid"), "")
        Dim err As String = ""
        If my_dt2.Rows.Count > 0 Then

            ' Only a type 0 parent produces a selector. Example: div_name "main", a parent named
            ' "2" and css_name_style "ID" give " #main_2"; any other css_name_style gives "
            ' .main_2".
            If my_dt2.Rows(0)("type") = 0 Then

                If IsNumeric(my_dt2.Rows(0)("name").ToString) Then
                    tmp_str = div_name & "_" & my_dt2.Rows(0)("name")
                Else
                    tmp_str = my_dt2.Rows(0)("name")

                End If
                If my_dt2.Rows(0)("css_name_style").ToString = "ID" Then
                    tmp_str = " #" & tmp_str
                Else
                    tmp_str = " ." & tmp_str
                End If

                Return tmp_str

            Else
                ' In both failure branches, a parent that is not type 0 or is missing shows a
                ' warning, appends the message to _err and returns an empty selector.
                err = "ul编号为" & a("id") & "不能单独存在，必须在div的里面，请检查！"
                MessageBox.Show(err, "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                _err = _err & err & NL

                Return tmp_str

            End If
        Else


            err = "ul编号为" & a("id") & "不能单独存在，必须在div的里面，请检查！"
            MessageBox.Show(err, "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            _err = _err & err & NL
            Return tmp_str
        End If



    End Function


End Module
