' Builds the markup for label, checkbox and radio controls as strings, along with their JavaScript
' event attributes, for a target page type read from the file_ext column of the first row of
' dt_system_set. Each control builder reads its settings from one DataRow and selects a template
' by file_ext. Pages served by a server script get embedded ASP, JSP, ASP.NET or PHP code, so the
' checked state is decided when the generated page runs. The checkbox and radio builders call
' create_js_action to add onClick, onmouseover and onmouseout attributes. get_div_name turns a
' row's name into a CSS selector and adds the jQuery script tag to the shared js_file string the
' first time it is needed.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Web
Imports System.Math
Imports System.Data.OleDb
Imports welvidor.power
Imports welvidor.Img_process
Imports welvidor.data_str
Partial Module cut

#Region "§7.1.生成标签Lable"
    ''' <summary>
    ''' Static HTML, ASP, JSP and PHP outputs get a plain label showing is_textbox_tip. ASP.NET
    ''' outputs get a server asp:Label sized from the w and h columns, with empty Text. Any other
    ''' extension returns an empty string.
    ''' </summary>
    Public Function create_is_label_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim _Temp_text As String = ""
        Dim labelID As String = ""
        labelID = a("ctl_name")

        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)", ".asp", ".asp(Include)", ".jsp", ".jsp(Include)", ".php", ".php(Include)"
                _Temp_text = _Temp_text & "<label ID=""" & labelID & """>" & a("is_textbox_tip") & "</Label>"
            Case ".aspx", ".ascx"
                _Temp_text = _Temp_text & "<asp:Label ID=""" & labelID & """ runat=""server"" width='" & a("w") & "'  height='" & a("h") & "' Text=""""></asp:Label>"
        End Select

        Return _Temp_text
    End Function
#End Region

#Region "§7.2.生成复选框is_checkbox"
    Public Function create_is_checkbox_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim _Temp_text As String = ""
        Dim action As String = ""
        Dim rows_data_src_name As String = ""
        action = create_js_action(dt, div_name, a)

        ' _Str holds the server-side fragment that writes checked='checked' when the posted or
        ' current value of ctl_name equals ctl_value. For static HTML it stays empty.
        Dim _Str As String = ""

        Dim rows_field As String = a("ctl_name")
        Dim rows_field_select As String = a("ctl_value")

        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                _Str = _Str & ""
            Case ".asp", ".asp(Include)"
                _Str = _Str & "<% if(" & rows_field & "=""" & rows_field_select & """) then response.write("" checked='checked'"")%>"
            Case ".jsp", ".jsp(Include)"
                _Str = _Str & "<% if(""" & rows_field_select & """.equals(request.getParameter(""" & rows_field & """))) out.print("" checked='checked'"");%>"
            ' No checked fragment is produced for ASP.NET, so _Str stays empty, and the ASP.NET
            ' checkbox below also leaves it out.
            Case ".aspx", ".ascx"

            Case ".php", ".php(Include)"
                _Str = _Str & "<?php  if($" & rows_field & "=='" & rows_field_select & "') echo "" checked='checked'"";?>"
        End Select

        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""checkbox"" value="""" " & _Str & action & " />"
            Case ".asp", ".asp(Include)"
                ' When template_item_field_title is set, the value is read at run time from the
                ' recordset rs_<source name> for that field. For example, with source name news
                ' and field title, the output is <%=rs_news("title")%>. Without it, the value
                ' falls back to the literal ctl_value.
                Dim Rs_data_src = a("template_item_field_title").ToString
                If Rs_data_src <> "" Then
                    rows_data_src_name = get_data_source_name(dt, a)
                    _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""checkbox"" value=""<%=rs_" & rows_data_src_name & "(""" & a("template_item_field_title") & """)%>"" " & _Str & action & " />"
                Else
                    _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""checkbox"" value=""" & rows_field_select & """ " & _Str & action & "/>"
                End If
            Case ".jsp", ".jsp(Include)"
                _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""checkbox"" value=""" & rows_field_select & """ " & _Str & action & " />"
            Case ".aspx", ".ascx"
                ' The ASP.NET checkbox always gets an empty value and no checked logic. Only the
                ' event attributes are added.
                _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""checkbox"" value="""" " & action & " />"
            Case ".php", ".php(Include)"
                _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""checkbox"" value=""" & rows_field_select & """ " & _Str & action & " />"
        End Select

        Return _Temp_text
    End Function
#End Region

#Region "§7.3.生成单选框is_radio"
    Public Function create_is_radio_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim _Temp_text As String = ""
        Dim action As String = ""
        Dim rows_data_src_name As String = ""
        action = create_js_action(dt, div_name, a)

        Dim _Str As String = ""

        Dim rows_field As String = a("ctl_name")
        Dim rows_field_select As String = a("ctl_value")

        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                _Str = _Str & ""
            Case ".asp", ".asp(Include)"
                _Str = _Str & "<% if(" & rows_field & "=""" & rows_field_select & """) then Response.write("" checked='checked'"")%>"
            Case ".jsp", ".jsp(Include)"
                _Str = _Str & "<% if(""" & rows_field_select & """.equals(request.getParameter(""" & rows_field & """))) out.print("" checked='checked'"");%>"
            Case ".aspx", ".ascx"
                ' Unlike the checkbox, the ASP.NET radio compares Request[ctl_name] with
                ' ctl_value, so the choice made on the last request stays checked.
                _Str = _Str & "<% if(Request[""" & rows_field & """]==""" & rows_field_select & """) Response.Write("" checked='checked'"");%>"
            Case ".php", ".php(Include)"
                _Str = _Str & "<?php  if($" & rows_field & "=='" & rows_field_select & "') echo "" checked='checked'"";?>"
        End Select

        Select Case dt_system_set.Rows(0).Item("file_ext")
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                ' Static HTML radios still carry ctl_value as their value, while static HTML
                ' checkboxes get an empty value.
                _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""radio"" value=""" & rows_field_select & """ " & _Str & action & " />"
            Case ".asp", ".asp(Include)"
                Dim Rs_data_src = a("template_item_field_title").ToString
                If Rs_data_src <> "" Then
                    rows_data_src_name = get_data_source_name(dt, a)
                    _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""radio"" value=""<%=rs_" & rows_data_src_name & "(""" & a("template_item_field_title") & """)%>"" " & _Str & action & " />"
                Else
                    _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""radio"" value=""" & rows_field_select & """ " & _Str & action & "/>"
                End If
            Case ".jsp", ".jsp(Include)"
                _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""radio"" value=""" & rows_field_select & """ " & _Str & action & "/>"
            Case ".aspx", ".ascx"
                _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""radio"" value=""" & rows_field_select & """ " & _Str & action & " />"
            Case ".php", ".php(Include)"
                ' PHP reads a bound value from the row array $r_<source name>[field], in the same
                ' way the ASP branch uses rs_<source name>.
                Dim Rs_data_src = a("template_item_field_title").ToString
                If Rs_data_src <> "" Then
                    Dim r_data_src As String = get_data_source_name(dt, a)
                    _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""radio"" value=""<?php echo($r_" & r_data_src & "[""" & a("template_item_field_title") & """]);?>"" " & _Str & action & " />"
                Else
                    _Temp_text = _Temp_text & "<input name=""" & rows_field & """ id=""" & rows_field & """  type=""radio"" value=""" & rows_field_select & """ " & _Str & action & "/>"
                End If
        End Select

        Return _Temp_text
    End Function
#End Region

#Region "§7.4.生成js动作,供生成控件时调用"
    ''' <summary>
    ''' Returns the event attributes, starting with a space, ready to append inside an input tag. It
    ''' returns an empty string when no action columns are set.
    ''' </summary>
    Function create_js_action(ByVal dt As DataTable, ByVal div_name As String, ByVal a As DataRow)
        Dim result As String = ""

        ' Resets the module-level repeat_level before the enclosing data source is looked up.
        repeat_level = 0
        Dim loop_tag_name As String = ""
        Dim _nums As Integer = get_up_data_top_num(dt, a)
        Dim ActionScript_click As String
        Dim ActionScript_over As String
        Dim ActionScript_out As String

        ' The index suffix is built only when the enclosing data source repeats more than once, so
        ' each repeated control's scripts can target their own copy. For example, for PHP with
        ' source news the suffix becomes _<?php echo($i_news);?>.
        If _nums > 1 Then
            loop_tag_name = get_up_data_source_name(dt, a)
            Select Case dt_system_set.Rows(0).Item("file_ext")
                ' For .html and .htm, and for the Include HTML variants, which match no case,
                ' loop_tag_name keeps the raw source name with no underscore or script wrapper.
                Case ".html", ".htm"
                Case ".asp", ".asp(Include)"
                    loop_tag_name = "_<%=i_" & loop_tag_name & "%>"
                Case ".aspx", ".ascx"
                    loop_tag_name = "_<%=i_" & loop_tag_name & "%>"
                Case ".php", ".php(Include)"
                    loop_tag_name = "_<?php echo($i_" & loop_tag_name & ");?>"
                Case ".jsp", ".jsp(Include)"
                    loop_tag_name = "_<%=i_" & loop_tag_name & "%>"
            End Select
        End If

        ' Each attribute is added only when its action column is non-empty and
        ' create_js_action_detail returns text for it. Attributes are added in the order click,
        ' mouse over, mouse out.
        If a("action_click").ToString <> "" Then
            ActionScript_click = create_js_action_detail(dt, div_name, a, loop_tag_name, a("action_click").ToString)
            If ActionScript_click <> "" Then
                result = result & " onClick=""" & ActionScript_click & """"
            End If
        End If

        If a("action_mouse_over").ToString <> "" Then
            ActionScript_over = create_js_action_detail(dt, div_name, a, loop_tag_name, a("action_mouse_over").ToString)
            If ActionScript_over <> "" Then
                result = result & " onmouseover=""" & ActionScript_over & """"
            End If
        End If

        If a("action_mouse_out").ToString <> "" Then
            ActionScript_out = create_js_action_detail(dt, div_name, a, loop_tag_name, a("action_mouse_out").ToString)
            If ActionScript_out <> "" Then
                result = result & " onmouseout=""" & ActionScript_out & """"
            End If
        End If

        Return result
    End Function
#End Region

#Region "§7.5.1.把div的名字处理成标准css控件名"
    ''' <summary>
    ''' Besides returning the selector, this has a side effect. It appends the jQuery 1.8.2 script
    ''' tag to js_file, built on all_path_is_absolute, unless that file name already appears there,
    ''' so the tag is added only once.
    ''' </summary>
    Function get_div_name(ByVal a As DataRow) As String

        If js_file.IndexOf("jquery-1.8.2.min.js") = -1 Then
            js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/jquery-1.8.2.min.js""></script>" & NL
        End If

        Dim div_name_new As String = ""

        ' A purely numeric name is prefixed so that it forms a usable selector. For example,
        ' div_name box and name 3 give box_3.
        If IsNumeric(a("name").ToString) Then
            div_name_new = div_name & "_" & a("name")
        Else
            div_name_new = a("name")
        End If

        ' A css_name_style of ID gives an id selector, such as #box_3. Any other value, including
        ' empty, gives a class selector, such as .box_3.
        If a("css_name_style").ToString = "ID" Then
            div_name_new = "#" & div_name_new
        Else
            div_name_new = "." & div_name_new
        End If

        Return div_name_new
    End Function

#End Region

End Module
