' Turns one control row into page markup for a text box or a hidden field, choosing the syntax
' from file_ext in the first row of dt_system_set. The text box path appends a CSS rule to the
' shared css string, adds script includes to the shared js_file string at most once, builds the
' focus, blur, key and date-picker attributes, then emits an HTML input, an asp:TextBox or a tag
' holding a server-side value expression. The hidden path skips CSS and scripts and only emits the
' tag. Both return an empty string for an extension outside the listed cases.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Resources
Imports System.Data.OleDb

Imports ICSharpCode.TextEditor.Document

Partial Public Module cut

#Region "生成文本框,数字文本框,密码文本框"
    ''' <summary>
    ''' Each call appends a new rule to css, so calling it twice for the same control leaves a
    ''' duplicate rule.
    ''' </summary>
    Function create_is_textbox_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim temp_code As String = ""
        Dim l_name, l_value, l_id, tip, function_str, data_source_name, one_css, backcolor As String
        l_name = a("ctl_name")
        data_source_name = get_data_source_name(dt, a)


        one_css = "#" & l_name & NL
        one_css = one_css & "{" & NL
        ' With a border width set, the box shrinks by twice that width on each axis; subtraction
        ' binds tighter than &, so w=100 and border_width=2 give "width:96px;".
        If a("border_width").ToString <> "" Then
            one_css = one_css & "    background-color: transparent;" & NL
            one_css = one_css & "    position:absolute;" & NL
            one_css = one_css & "    width:" & a("w") - (a("border_width") * 2) & "px;" & NL
            one_css = one_css & "    height:" & a("h") - (a("border_width") * 2) & "px;" & NL
            one_css = one_css & "    border:0px;" & NL
            one_css = one_css & "    line-height:" & a("h") - (a("border_width") * 2) & "px;" & NL
            one_css = one_css & "    color:" & a("is_textbox_color") & ";" & NL
            one_css = one_css & "    padding:0px; " & NL
            one_css = one_css & "    margin:0px;" & NL
        Else
            one_css = one_css & "    background-color: transparent;" & NL
            one_css = one_css & "    position:absolute;" & NL
            one_css = one_css & "    width:" & a("w") & "px;" & NL
            one_css = one_css & "    height:" & a("h") & "px;" & NL
            one_css = one_css & "    border:0px;" & NL
            one_css = one_css & "    line-height:" & a("h") - 2 & "px;" & NL
            one_css = one_css & "    color:" & a("is_textbox_color") & ";" & NL
            one_css = one_css & "    padding:0px; " & NL
            one_css = one_css & "    margin:0px;" & NL
        End If
        one_css = one_css & "}" & NL & NL

        css = css & one_css

        l_value = a("ctl_value")
        ' An empty value falls back to the tip text. Otherwise the literal value is replaced by
        ' extension: plain HTML and ASP.NET get an empty value, ASP and JSP a <%= %> echo of the
        ' variable named after the control, and PHP an echo of that variable. An unlisted
        ' extension keeps the literal value.
        If l_value = "" Then
            l_value = a("is_textbox_tip").ToString
        Else
            Select Case dt_system_set.Rows(0)("file_ext")
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    l_value = ""
                Case ".asp", ".asp(Include)"
                    l_value = "<%=" & l_name & "%>"
                Case ".jsp", ".jsp(Include)"
                    l_value = "<%=" & l_name & "%>"
                Case ".aspx", ".ascx"
                    l_value = ""
                Case ".php", ".php(Include)"
                    l_value = "<?php echo($" & l_name & ");?>"
            End Select
        End If

        tip = ""

        l_id = ""
        function_str = ""
        ' one_css is cleared here and reused below to hold the date-picker attributes, not CSS.
        one_css = ""
        ' The IndexOf check stops a script tag from being added again when several controls share
        ' one page.
        If js_file.IndexOf("gl_function.js") = -1 Then
            js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
        End If
        ' With a tip, focusing clears the field only while it still shows exactly the tip text,
        ' then calls setFocus; l_id carries this onfocus attribute.
        If a("is_textbox_tip").ToString <> "" Then
            l_id = "onfocus=""if(this.value=='" & a("is_textbox_tip").ToString & "') this.value='';setFocus('" & l_name & "');"""
        Else
            l_id = "onfocus=""setFocus('" & l_name & "');"""
        End If

        ' A blur handler is added only when get_up_form_id returns a non-empty id, and its name is
        ' inputBlur_ followed by that id.
        If get_up_form_id(dt, a) <> "" Then
            function_str = " onblur=""inputBlur_" & get_up_form_id(dt, a) & "('" & l_name & "')"""
        End If

        function_str &= " onkeydown=""keyDown()"""

        ' Only the value "1" enables the date picker: the field becomes readonly, a click calls
        ' JTC.setday, and JTimer.js is included once.
        If a("is_textbox_jsdate").ToString = "1" Then
            If js_file.IndexOf("JTimer.js") = -1 Then
                js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/JTimer.js""></script>" & NL
            End If
            one_css = " readonly onclick=""JTC.setday(this)"" "
        End If

        ' 组合成所有属性
        backcolor = one_css & l_id & function_str

        ' No case matches an extension outside this list, so the function returns an empty string.
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                temp_code = temp_code & "<input  name=""" & l_name & """ id=""" & l_name & """ maxlength=""300"" value=""" & l_value & """ " & backcolor & "/>"
            Case ".asp", ".asp(Include)"
                temp_code = temp_code & "<input  name=""" & l_name & """ id=""" & l_name & """ maxlength=""300"" value=""" & l_value & """ " & backcolor & "/>"
            Case ".jsp", ".jsp(Include)"
                ' In edit-code mode, JSP and ASP.NET values switch to an expression on the row's
                ' name column instead of the control name.
                If is_create_edit_code Then
                    l_value = "<%=" & a("name") & "%>"
                End If
                temp_code = temp_code & "<input  name=""" & l_name & """ id=""" & l_name & """ maxlength=""300"" value=""" & l_value & """ " & backcolor & "/>"
            Case ".aspx", ".ascx"
                If is_create_edit_code Then
                    l_value = "<%=" & a("name") & "%>"
                End If
                ' This form carries the row's width but no name or maxlength, while the input
                ' forms cap entry at 300 characters.
                temp_code = temp_code & "<asp:TextBox ID=""" & l_name & """ width='" & a("w") & "' runat=""server"" text=""" & l_value & """ " & backcolor & "></asp:TextBox>"
            Case ".php", ".php(Include)"
                ' A bound field overrides the PHP value with an echo from the $r_ array named
                ' after the data source, so source "news" and field "title" give $r_news["title"].
                If a("ctl_bind_field").ToString <> "" Then
                    l_value = "<?php echo($r_" & data_source_name & "[""" & a("ctl_bind_field") & """]);?>"
                End If
                temp_code = temp_code & "<input  name=""" & l_name & """ id=""" & l_name & """ maxlength=""300"" value=""" & l_value & """ " & backcolor & "/>"
        End Select
        create_is_textbox_code = temp_code
    End Function

#End Region

#Region "生成隐藏框代码"
    Function create_is_hidden_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim temp_code As String = ""
        Dim l_name, l_value, data_source_name As String
        l_name = a("ctl_name")
        data_source_name = get_data_source_name(dt, a)
        l_value = a("ctl_value")
        ' The tip text becomes the value only when ctl_value is empty.
        If l_value = "" And a("is_textbox_tip").ToString <> "" Then
            l_value = a("is_textbox_tip")
        End If

        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                temp_code = temp_code & "<input type=""hidden"" name=""" & l_name & """ id=""" & l_name & """  value=""" & l_value & """/>"
            Case ".asp", ".asp(Include)"
                temp_code = temp_code & "<input type=""hidden"" name=""" & l_name & """ id=""" & l_name & """  value=""" & l_value & """ />"
            Case ".jsp", ".jsp(Include)"
                temp_code = temp_code & "<input type=""hidden"" name=""" & l_name & """ id=""" & l_name & """  value=""" & l_value & """ />"
            ' For .aspx and .ascx an asp:TextBox sized by the row's width is emitted rather than a
            ' hidden input.
            Case ".aspx", ".ascx"
                temp_code = temp_code & "<asp:TextBox ID=""" & l_name & """ width='" & a("w") & "' runat=""server"" text=""" & l_value & """></asp:TextBox>"
            Case ".php", ".php(Include)"
                temp_code = temp_code & "<input type=""hidden"" name=""" & l_name & """ id=""" & l_name & """  value=""" & l_value & """/>"
        End Select
        Return temp_code
    End Function
#End Region

End Module
