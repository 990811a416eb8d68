' Builds markup for a password input and for a multi-line text box from one control's DataRow,
' shaping each by the output file extension in the first row of dt_system_set. The password
' builder also adds a CSS rule for the control to the shared css string and adds the
' gl_function.js script tag to js_file if it is not already there. The textarea builder may add a
' warning to _err. Both return only the markup, and both read module-level state (dt_system_set,
' is_create_edit_code, css, js_file, _err) that must already be set.
Partial Public Module cut
    Public Function create_is_password_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim _p As String = ""
        Dim _ctl_name, _ctl_value, _p1, _p2, _p3, _style As String
        _ctl_name = a("ctl_name")
        _style = "#" & _ctl_name & NL
        _style &= "{" & NL
        ' With a non-empty border_width, width, height and line-height shrink by twice the border
        ' so the box sits inside it. For example, w=200 and border_width=2 give 196px. Without a
        ' border, only line-height is reduced, to h-2.
        If a("border_width").ToString <> "" Then
            _style &= "    background-color: transparent;" & NL
            _style &= "    position:absolute;" & NL
            ' The subtraction binds tighter than &, so it is computed on the late-bound row values
            ' before being joined into the string.
            _style &= "    width:" & a("w") - (a("border_width") * 2) & "px;" & NL
            _style &= "    height:" & a("h") - (a("border_width") * 2) & "px;" & NL
            _style &= "    border:0px;" & NL

            _style &= "    line-height:" & a("h") - (a("border_width") * 2) & "px;" & NL

            _style &= "    color:" & a("is_textbox_color") & ";" & NL
            _style &= "    padding:0px; " & NL
            _style &= "    margin:0px;" & NL
        Else
            _style &= "    background-color: transparent;" & NL
            _style &= "    position:absolute;" & NL
            _style &= "    width:" & a("w") & "px;" & NL
            _style &= "    height:" & a("h") & "px;" & NL
            _style &= "    border:0px;" & NL

            _style &= "    line-height:" & a("h") - 2 & "px;" & NL

            _style &= "    color:" & a("is_textbox_color") & ";" & NL
            _style &= "    padding:0px; " & NL
            _style &= "    margin:0px;" & NL
        End If
        _style &= "}" & NL & NL
        ' The rule is appended rather than assigned, so css gathers one selector per generated
        ' control across calls.
        css &= _style

        _p1 = ""
        _p2 = ""
        _p3 = ""
        _ctl_value = a("ctl_value")
        ' The tip text becomes the value only when ctl_value is empty and a tip exists. Otherwise
        ' the value is replaced by a server-side echo of a variable named after the control, or by
        ' an empty value for HTML. An unlisted extension keeps the row's ctl_value.
        If _ctl_value = "" And a("is_textbox_tip").ToString <> "" Then
            _ctl_value = a("is_textbox_tip")
        Else
            Select Case dt_system_set.Rows(0)("file_ext")
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    _ctl_value = ""
                Case ".asp", ".asp(Include)"
                    _ctl_value = "<%=" & _ctl_name & "%>"
                Case ".jsp", ".jsp(Include)"
                    _ctl_value = "<%=" & _ctl_name & "%>"
                Case ".aspx", ".ascx"
                    _ctl_value = "<%=" & _ctl_name & "%>"
                Case ".php", ".php(Include)"
                    _ctl_value = "<?php echo($" & _ctl_name & ");?>"
            End Select
        End If

        ' The blur handler name is suffixed with the id from get_up_form_id, so each form gets its
        ' own inputBlur_ function, called with the control name.
        _p2 &= " onblur=""inputBlur_" & get_up_form_id(dt, a) & "('" & _ctl_name & "')"""
        _p3 &= " onkeydown=""keyDown()"""

        ' The IndexOf check keeps the script tag from being added again when several controls are
        ' generated into the same page.
        If js_file.IndexOf("gl_function.js") = -1 Then
            js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
        End If
        If a("is_textbox_tip").ToString <> "" Then
            ' On focus, the tip placeholder is cleared only if the field still holds exactly the
            ' tip text, and then setFocus is called.
            _p1 = "onfocus=""if(this.value=='" & a("is_textbox_tip").ToString & "') this.value='';setFocus('" & _ctl_name & "');"""
        Else
            _p1 = "onfocus=""setFocus('" & _ctl_name & "');"""
        End If
        Dim _p4 As String = _p1 & _p2 & _p3
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                _p &= "<input type=""password"" name=""" & _ctl_name & """ id=""" & _ctl_name & """ maxlength=""300"" value=""" & _ctl_value & """ " & _p4 & "/>"
            Case ".asp", ".asp(Include)"
                _p &= "<input type=""password"" name=""" & _ctl_name & """ id=""" & _ctl_name & """ maxlength=""300"" value=""" & _ctl_value & """  " & _p4 & "/>"
            Case ".jsp", ".jsp(Include)"
                ' In JSP edit mode, the value echoes a variable named by the row's name column
                ' instead of ctl_name.
                If is_create_edit_code = True Then
                    _ctl_value = "<%=" & a("name") & "%>"
                End If
                _p &= "<input type=""password"" name=""" & _ctl_name & """ id=""" & _ctl_name & """ maxlength=""300"" value=""" & _ctl_value & """ " & _p4 & "/>"
            Case ".aspx", ".ascx"
                If a("border_width").ToString <> "" Then
                    ' For ASP.NET the control becomes a server-side TextBox in Password mode, with
                    ' its width taken directly from w.
                    _p &= "<asp:TextBox ID=""" & _ctl_name & """ TextMode=""Password""  width='" & a("w") & "' runat=""server"" text=""" & _ctl_value & """   " & _p4 & "></asp:TextBox>"
                Else
                    _p &= "<asp:TextBox ID=""" & _ctl_name & """ TextMode=""Password""  width='" & a("w") & "' runat=""server"" text=""" & _ctl_value & """   " & _p4 & "></asp:TextBox>"
                End If
            Case ".php", ".php(Include)"
                _p &= "<input type=""password"" name=""" & _ctl_name & """ id=""" & _ctl_name & """ maxlength=""300"" value=""" & _ctl_value & """ " & _p4 & "/>"
        End Select

        Return _p
    End Function

    Public Function create_is_textarea_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim _p As String = ""
        Dim _ctl_name, _data_source_name, _ctl_value As String
        Dim _w, _h As Integer
        _ctl_name = a("ctl_name")
        _data_source_name = get_data_source_name(dt, a)
        ' The textarea is drawn 6px smaller in each dimension than the cell, so w=300 and h=100
        ' give 294x94.
        _w = a("w") - 6
        _h = a("h") - 6

        _ctl_value = ""
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                _ctl_value = ""
            Case ".asp", ".asp(Include)"
                _ctl_value = "<%=" & _ctl_name & "%>"
            Case ".jsp", ".jsp(Include)"
                _ctl_value = "<%=" & _ctl_name & "%>"
            Case ".aspx", ".ascx"
                _ctl_value = "<%=" & _ctl_name & "%>"
            Case ".php", ".php(Include)"
                _ctl_value = "<?php echo($" & _ctl_name & ");?>"
        End Select

        ' Only plain .htm and .html are listed here, so the (Include) HTML variants and any
        ' unlisted extension fall through and return an empty string.
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".htm", ".html"
                _p &= "<textarea name=""" & _ctl_name & """ id=""" & _ctl_name & """   style=""width:" & _w & "px;height:" & _h & "px;""></textarea>"
            Case ".asp", ".asp(Include)"
                _p &= "<textarea name=""" & _ctl_name & """ id=""" & _ctl_name & """   style=""width:" & _w & "px;height:" & _h & "px;"">" & _ctl_value & "</textarea>"
            Case ".jsp", ".jsp(Include)"
                If is_create_edit_code = True Then
                    _ctl_value = "<%=" & a("name") & "%>"
                End If
                _p &= "<textarea name=""" & _ctl_name & """ id=""" & _ctl_name & """   style=""width:" & _w & "px;height:" & _h & "px;"">" & _ctl_value & "</textarea>"
            Case ".aspx", ".ascx"
                ' The ASP.NET box ignores _ctl_value. It starts with the tip text and clears it on
                ' focus when unchanged.
                _p &= "<asp:TextBox ID=""" & _ctl_name & """  TextMode=""MultiLine""  runat=""server"" style=""width:" & _w & "px;height:" & _h & "px;"" text=""" & a("is_textbox_tip") & """  onfocus=""if(this.value=='" & a("is_textbox_tip") & "') this.value='';""></asp:TextBox>"
                If a("is_textbox_color").ToString = "" Then
                    ' This adds a warning to the shared _err log that the font colour is unset and
                    ' defaults to black.
                    _err &= a("name") & " 文本框字体颜色为空了，默认是黑色，有些情况下会出现看不清，建议设置。" & NL
                End If

            Case ".php", ".php(Include)"
                If a("ctl_bind_field").ToString <> "" Then
                    ' When a bound field is set, PHP echoes that key from the $r_ array named
                    ' after the data source from get_data_source_name.
                    _ctl_value = "<?php echo($r_" & _data_source_name & "[""" & a("ctl_bind_field") & """]);?>"
                End If
                _p &= "<textarea name=""" & _ctl_name & """ id=""" & _ctl_name & """   style=""width:" & _w & "px;height:" & _h & "px;"">" & _ctl_value & "</textarea>"
        End Select

        Return _p
    End Function

End Module
