' Turns slice records and encoded action strings into client-side script for generated pages.
' get_div_name resolves a slice id in power.dt to a jQuery selector. create_js_action_detail turns
' an action string into a run of jQuery or DOM statements, one per recognised action code, and
' uses get_div_name to find its targets. create_data_bg_code writes a background-image script
' block whose server-side tag fits the configured output file type. Script includes collect in
' power.js_file and problems in power._err, so callers should read both after generating code.
Partial Public Module cut
    Public Function get_div_name(ByVal id As String) As String
        ' The IndexOf test adds the jQuery include only once per run, however many selectors are
        ' resolved.
        If power.js_file.IndexOf("jquery-1.8.2.min.js") = -1 Then
            power.js_file &= "<script type=""text/javascript"" src=""" & power.all_path_is_absolute & "js/jquery-1.8.2.min.js""></script>" & power.NL
        End If

        ' An unknown id leaves this empty, so callers emit an empty selector such as $('') instead
        ' of failing.
        Dim _return_v As String = ""

        ' Only the first matching row is used; duplicate ids past the first are ignored.
        Dim dt As Data.DataTable = power.GetDataTableFromDataTable(power.dt, "id=" & id, "")
        If dt.Rows.Count > 0 Then
            Dim b As Data.DataRow = dt.Rows(0)


            ' Purely numeric slice names get the page prefix so the selector is a valid
            ' identifier, e.g. div_name "top" with name "3" gives "top_3", while "menu" stays
            ' "menu".
            If IsNumeric(b("name").ToString) Then
                _return_v = power.div_name & "_" & b("name")
            Else
                _return_v = b("name")
            End If


            ' Only the exact value "ID" gives an id selector ("#top_3"); any other value,
            ' including empty, gives a class selector (".top_3").
            If b("css_name_style").ToString = "ID" Then
                _return_v = "#" & _return_v
            Else
                _return_v = "." & _return_v
            End If
        Else
            ' The message is appended, so one pass can report several missing slices together.
            power._err = power._err & "No found " & id & " slice." & power.NL
        End If
        Return _return_v
    End Function


    ''' <summary>
    ''' Parses action into entries separated by ♣. In each entry the text after ☂ is split on ₭; the
    ''' first field is the action code and the rest are its arguments. Each recognised code appends
    ''' one statement, or one validation check, to the returned string. For example
    ''' "x☂7₭12,5₭pic.gif" gives {"7","12,5","pic.gif"} and emits $('&lt;selector of
    ''' 12&gt;').attr('src','pic.gif').
    ''' </summary>
    Public Function create_js_action_detail(ByVal dt As Data.DataTable, ByVal div_name As String, ByVal a As Data.DataRow, ByVal num_i As String, ByVal action As String)
        Dim html_code As String = ""
        ' Validation codes 21, 22, 24 and 25 call isDateLongTime, isInteger, IsURL and isBank, so
        ' the helper script is included once here.
        If power.js_file.IndexOf("gl_function.js") = -1 Then
            power.js_file = power.js_file & "<script type=""text/javascript"" src=""" & power.all_path_is_absolute & "js/gl_function.js""></script>" & power.NL
        End If
        Dim action_s() As String = action.Split("♣"c)
        Dim action_ss() As String, action_v_s() As String, action_id As String, action_v As String
        Dim i As Integer
        For i = 0 To action_s.Length - 1
            ' Entries without ☂ are skipped silently, which also covers the empty pieces left by
            ' leading or trailing ♣.
            If action_s(i).IndexOf("☂") <> -1 Then
                action_ss = action_s(i).Split("☂"c)
                ' Text before ☂ (action_ss(0)) is never read; only the part after it carries the
                ' code and arguments.
                action_v_s = action_ss(1).Split("₭"c)
                Select Case action_v_s(0)
                    Case "1"
                        ' The argument is written unquoted into the css call, so it has to be a
                        ' full CSS value such as url(x.gif).
                        html_code &= "$('" & get_div_name(a) & "').css('background-image','" & action_v_s(1) & "');"

                    Case "2"

                        html_code &= "$('" & get_div_name(a) & "').attr('src','" & action_v_s(1) & "');"


                    Case "3" '使用选中图片更改目标图片"
                        Dim x_1() As String
                        If action_v_s.Length >= 2 Then
                            x_1 = action_v_s(1).Split(","c)
                            ' The argument may be a comma list, but only its first id becomes the
                            ' target.
                            action_id = x_1(0)
                            html_code &= "$('" & get_div_name(action_id) & "').attr('src',this.src);"
                        Else
                            power._err &= "Error occurs on ""Use Selected Image to Change Target Image""." & power.NL
                        End If

                    Case "4" '使用选中图片更改目标背景"
                        Dim x_1() As String
                        If action_v_s.Length >= 2 Then
                            x_1 = action_v_s(1).Split(","c)
                            action_id = x_1(0)
                            html_code &= "$('" & get_div_name(action_id) & "').css('background-image',this.src);"
                        Else
                            power._err &= "Error occurs on ""Use Selected Image to Change Target Background""." & power.NL
                        End If

                    Case "5" '恢复正常

                        html_code &= "$('" & get_div_name(a) & "').css('background-image','none');"

                    Case "6" '使用外部图片更改目标背景

                        Dim x_1() As String
                        ' Codes 6 and 7 need both a target id (field 1) and an image path (field
                        ' 2); with fewer fields only an error line is added.
                        If action_v_s.Length >= 3 Then
                            x_1 = action_v_s(1).Split(","c)
                            action_id = x_1(0)
                            action_v = action_v_s(2)
                            html_code &= "$('" & get_div_name(action_id) & "').css('background-image','" & action_v & "');"
                        Else
                            power._err &= "Error occurs on ""Use External Image to Change Target Background""." & power.NL
                        End If

                    Case "7"
                        Dim x_1() As String
                        If action_v_s.Length >= 3 Then '使用外部图片更改目标图片
                            x_1 = action_v_s(1).Split(","c)
                            action_id = x_1(0)
                            action_v = action_v_s(2)
                            html_code &= "$('" & get_div_name(action_id) & "').attr('src','" & action_v & "');"
                        Else
                            power._err &= "Error occurs on ""Use External Image to Change Target Image""." & power.NL
                        End If

                    Case "8"
                        ' Builds the rollover image path from the slice name, e.g.
                        ' all_path_is_absolute "/", div_name "top", name "3" and out_format "jpg"
                        ' give "/images/top/top_3.jpg".
                        html_code &= "this.src='" & power.all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & "';"

                    Case "9"
                        html_code &= "this.style.backgroundImage='url(" & power.all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & a("name") & "." & out_format & ")';"

                    Case "10"
                        ' Codes 10 to 12 act on the row's own slice, not on an id taken from the
                        ' arguments.
                        html_code &= "$('" & get_div_name(a) & "').hide();"

                    Case "11"
                        html_code &= "$('" & get_div_name(a) & "').show();"

                    Case "12"
                        html_code &= "$('" & get_div_name(a) & "').show();"

                    Case "13"
                        Dim x1() As String
                        Dim x_1() As String
                        If action_v_s.Length >= 3 Then
                            x1 = action_v_s(1).Split(","c)
                            action_id = x1(0)
                            x_1 = action_v_s(2).Split(","c)
                            action_v = x_1(0)
                            ' The content is copied from the first id in field 1 into the first id
                            ' in field 2.
                            html_code &= "$('" & get_div_name(action_v) & "').html($('" & get_div_name(action_id) & "').html());"
                        Else
                            power._err &= "Error occurs on ""Use Selected Content to Change Target Content""." & power.NL
                        End If

                    ' Codes 14–16 and 27–30 are matched but emit nothing, just like any code not
                    ' listed.
                    Case "14"
                    Case "15"
                    Case "16"
                    Case "17" '设为主页
                        ' Codes 17–19 are skipped silently when their arguments are missing, with
                        ' no error logged.
                        If action_v_s.Length >= 2 Then
                            html_code &= "this.style.behavior='url(#default#homepage)';this.setHomePage('" & action_v_s(1) & "');"
                        End If

                    Case "18" '加入收藏
                        If action_v_s.Length >= 3 Then
                            html_code &= "window.external.AddFavorite('" & action_v_s(1) & "','" & action_v_s(2) & "');"
                        End If


                    Case "19"
                        If action_v_s.Length >= 2 Then '跳转到网址
                            action_v = action_v_s(1)
                            html_code &= "location.href='" & action_v & "';"
                        End If

                    Case "20" '文本框内容不能为空"
                        ' Codes 20–26 index action_v_s(1) without a length check, so an entry with
                        ' no ₭ argument throws IndexOutOfRangeException. Each check returns false
                        ' at the first failing field, so later checks in the same string do not
                        ' run.
                        html_code &= "if($$('" & get_name(action_v_s(1)) & "').value==''){alert('" & get_ctl_tip(get_name(action_v_s(1))) & " cannot be empty!'); $$('" & get_name(get_name(action_v_s(1))) & "').focus();return false;}" & power.NL

                    Case "21" '文本框内容只能为日期时间"
                        html_code &= "if($$('" & get_name(action_v_s(1)) & "').value!='' && !isDateLongTime($$('" & get_name(action_v_s(1)) & "').value)){alert('" & get_ctl_tip(get_name(action_v_s(1))) & " The date entered is not valid!'); $$('" & get_name(get_name(action_v_s(1))) & "').focus();return false;}" & power.NL

                    Case "22" '文本框内容只能为整数"
                        html_code &= "if($$('" & get_name(action_v_s(1)) & "').value!='' && !isInteger($$('" & get_name(action_v_s(1)) & "').value)){alert('" & get_ctl_tip(get_name(action_v_s(1))) & " The integer entered is not valid!'); $$('" & get_name(get_name(action_v_s(1))) & "').focus();return false;}" & power.NL

                    Case "23" '文本框内容只能为浮点数"
                        ' The pattern accepts "-1.5", "3." and ".5" but rejects "." and "1e5"; an
                        ' empty field passes, so only code 20 enforces presence.
                        html_code &= "if($$('" & get_name(action_v_s(1)) & "').value!='' && !/^[-+]?(\d+\.?\d*|\.\d+)$/.test($$('" & get_name(action_v_s(1)) & "').value)){alert('" & get_ctl_tip(get_name(action_v_s(1))) & " The floating-point number entered is not valid!'); $$('" & get_name(get_name(action_v_s(1))) & "').focus();return false;}" & power.NL

                    Case "24" '文本框内容格式为网址
                        html_code &= "if($$('" & get_name(action_v_s(1)) & "').value!='' && !IsURL($$('" & get_name(action_v_s(1)) & "').value)){alert('" & get_ctl_tip(get_name(action_v_s(1))) & " The URL entered is not valid!'); $$('" & get_name(get_name(action_v_s(1))) & "').focus();return false;}" & power.NL

                    Case "25" '验证为银行账号
                        html_code &= "if($$('" & get_name(action_v_s(1)) & "').value!='' && !isBank($$('" & get_name(action_v_s(1)) & "').value)){alert('" & get_ctl_tip(get_name(action_v_s(1))) & ", The bank account number entered is not valid!'); $$('" & get_name(get_name(action_v_s(1))) & "').focus();return false;}" & power.NL

                    Case "26" '检查所有复选框是否均选中
                        Dim x1() As String
                        ' Field 1 is a comma list of checkbox names; each non-empty one gets its
                        ' own check, so "a,b," yields checks for a and b only.
                        x1 = action_v_s(1).Split(","c)
                        Dim j As Integer
                        For j = 0 To x1.Length - 1
                            If x1(j) <> "" Then
                                html_code &= "if(!($$('" & get_name(x1(j)) & "').checked)){alert('" & get_ctl_tip(get_name(x1(j))) & " is not checked!'); $$('" & get_name(x1(j)) & "').focus();return false;}" & power.NL
                            End If
                        Next

                    Case "27"
                    Case "28"
                    Case "29"
                    Case "30"
                End Select
            End If


        Next


        Return html_code
    End Function

    ''' <summary>
    ''' Emits a &lt;script&gt; block, indented by _space_level, that sets the region's background
    ''' from an image field of the current data row. The server-side expression is chosen by
    ''' file_ext in the first row of dt_system_set.
    ''' </summary>
    Public Function create_data_bg_code(ByVal dt As Data.DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As Data.DataRow) As String
        Dim div_name_code As String = ""
        Dim _return_v As String = ""


        ' Uses the same numeric-name prefix rule as get_div_name, but with no # or . because the
        ' id goes to $$.
        If IsNumeric(a("name")) Then
            div_name_code = div_name & "_" & a("name")
        Else
            div_name_code = a("name")
        End If

        Dim data_source_name As String
        Dim data_source_name1 As String
        Dim data_source_name2 As String
        Dim data_source_name3 As String


        ' A file_ext that matches no case returns an empty string, so no background script is
        ' written.
        Select Case power.dt_system_set.Rows(0).Item("file_ext")
            Case ".asp", ".asp(Include)"
                data_source_name = get_data_source_name(dt, a)
                _return_v &= _space_level & "     <script>" & power.NL
                ' The ASP and JSP forms both read the field from a recordset named rs_ plus the
                ' data source name.
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.background ='url(uppic/<%=rs_" & data_source_name & "(""" & a("img_field") & """)%>)';" & power.NL
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.backgroundPosition='center center ';" & power.NL
                _return_v &= _space_level & "     </script>" & power.NL

            Case ".aspx", ".ascx"
                data_source_name1 = get_data_source_name(dt, a)
                _return_v &= _space_level & "     <script>" & power.NL
                ' The .aspx form indexes the current row through a loop variable named i_ plus the
                ' data source name, so the output has to sit inside that generated loop.
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.background ='url(uppic/<%=dt_" & data_source_name1 & ".Rows[i_" & data_source_name1 & "][""" & a("img_field") & """]%>)';" & power.NL
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.backgroundPosition='center center ';" & power.NL
                _return_v &= _space_level & "     </script>" & power.NL

            Case ".php", ".php(Include)"
                data_source_name2 = get_data_source_name(dt, a)
                _return_v &= _space_level & "     <script>" & power.NL
                ' The PHP form reads the field from the row array named $r_ plus the data source
                ' name.
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.background ='url(uppic/<?php echo($r_" & data_source_name2 & "[""" & a("img_field") & """]);?>)';" & power.NL
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.backgroundPosition='center center ';" & power.NL
                _return_v &= _space_level & "     </script>" & power.NL

            Case ".jsp", ".jsp(Include)"
                data_source_name3 = get_data_source_name(dt, a)
                _return_v &= _space_level & "     <script>" & power.NL
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.background ='url(uppic/<%=rs_" & data_source_name3 & "(""" & a("img_field") & """)%>)';" & power.NL
                _return_v &= _space_level & "     $$('" & div_name_code & "').style.backgroundPosition='center center ';" & power.NL
                _return_v &= _space_level & "     </script>" & power.NL
        End Select


        Return _return_v
    End Function


End Module
