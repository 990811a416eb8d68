Imports System.IO
Imports System.Text

Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client


Partial Public Class clsCsharp


#Region "生成html源码"
    '生成html代码
    Public Function createHtmlAddEditCode() As String
        ' The page is generated by filling placeholders in a template read from the "C#-asp.net"
        ' folder beside the running executable, so a missing template makes the StreamReader
        ' constructor throw before anything is built.
        Dim tempFile As String = "listAdd_html1.aspx" '操作html模板
        Dim tempSql As String = System.Windows.Forms.Application.StartupPath & "\C#-asp.net\" & tempFile
        ' Encoding.Default is the system's ANSI code page, so the template must be saved in that
        ' encoding for its non-ASCII text to survive the read.
        Dim sr1 As New StreamReader(tempSql, System.Text.Encoding.Default)
        Dim template As String = sr1.ReadToEnd
        sr1.Close()

        Dim formstr As String = ""
        Dim onefield As String = ""
        Dim i As Integer


        ' First pass over the field rows: every row with FormShow set adds one line of the form,
        ' made of the caption, a colon, the control markup, an optional grey tip and a line break;
        ' an EditType with no matching case leaves the control part empty.
        For i = 0 To dt.Rows.Count - 1
            onefield = ""
            ' "Field" and "field" both index the same column, because DataRow column lookup falls
            ' back to case-insensitive matching when there is no exact match.
            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString
                    Case "textbox"
                        If dt.Rows(i)("multi") = True Then
                            ' The <%= %> expression prints the page member of the same name, which
                            ' control_define declares and setControlValue fills, so the textarea
                            ' shows the stored value.
                            onefield = "<textarea id=""" & dt.Rows(i)("Field") & """ name=""" & dt.Rows(i)("Field") & """  cols=""50"" rows=""2""><%=" & dt.Rows(i)("field") & "%></textarea>"
                        Else
                            onefield = "<input id=""" & dt.Rows(i)("Field") & """ name=""" & dt.Rows(i)("Field") & """ type=""text"" onchange=""change_events()"" value=""<%=" & dt.Rows(i)("field") & "%>"" />"
                        End If

                    Case "combox"
                        ' An empty comboxTable means the options are typed into comboxValue;
                        ' otherwise the select is filled at run time by cls_db.createHtmlCombox,
                        ' which gets the table, the title, relation, condition and order fields,
                        ' and the current value.
                        If dt.Rows(i)("comboxTable") = "" Then
                            onefield = "<select id=""" & dt.Rows(i)("Field") & """ name=""" & dt.Rows(i)("Field") & """ onchange=""change_events()"">"
                            Dim aa As String = Trim(dt.Rows(i)("comboxValue"))
                            Dim title As String
                            Dim value As String
                            Dim k As Integer
                            Dim aas() As String
                            Dim B() As String
                            aas = aa.Split(vbCr)
                            For k = 0 To aas.Length - 1
                                ' The pipe must come after at least one character, so "|A", a line
                                ' with no pipe, or an empty comboxValue (which splits to one empty
                                ' piece) shows the warning. That line is skipped and generation
                                ' goes on. Text after a second pipe is dropped.
                                If aas(k).IndexOf("|") > 0 Then
                                    aas(k) = aas(k).Replace(vbCrLf, "")
                                    B = aas(k).Split("|")
                                    title = B(1)
                                    value = B(0).Replace(Chr(10), "")
                                    onefield = onefield & "<option Value=""" & value & """>" & title & "</option>" & vbCrLf
                                Else
                                    MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Next

                            onefield = onefield & "</select>"
                        Else
                            ' The generated call passes the page member named after the field
                            ' without quotes, so the combo preselects the current value.
                            onefield = "<select id=""" & dt.Rows(i)("Field") & """ name=""" & dt.Rows(i)("Field") & """ onchange=""change_events()""><%=cls_db.createHtmlCombox(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTabletjField") & """, """ & dt.Rows(i)("comboxTableOrderbyField") & """, " & dt.Rows(i)("field") & ") %></select>"

                        End If
                    Case "listbox" '多选框
                        ' The decision uses listTable, but the inline options are still read from
                        ' comboxValue with the same value|title parsing as the combo box above.
                        If dt.Rows(i)("listTable") = "" Then
                            onefield = "<select id=""" & dt.Rows(i)("Field") & """ name=""" & dt.Rows(i)("Field") & """ multiple=""true"" onchange=""change_events()"">"
                            Dim aa As String = Trim(dt.Rows(i)("comboxValue"))
                            Dim title As String '选项文字
                            Dim value As String '选项值
                            Dim k As Integer
                            Dim aas() As String ' 选项值
                            Dim B() As String ' 选项值
                            aas = aa.Split(vbCr)
                            For k = 0 To aas.Length - 1
                                If aas(k).IndexOf("|") > 0 Then
                                    aas(k) = aas(k).Replace(vbCrLf, "")
                                    B = aas(k).Split("|")
                                    title = B(1)
                                    value = B(0).Replace(Chr(10), "")
                                    onefield = onefield & "<option Value=""" & value & """>" & title & "</option>" & vbCrLf

                                Else
                                    MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Next

                            onefield = onefield & "</select>"
                        Else
                            ' With a listTable set, the multi-select is emitted with no options
                            ' and no server call to fill it.
                            onefield = "<select id=""" & dt.Rows(i)("Field") & """ name=""" & dt.Rows(i)("Field") & """ multiple=""true"" onchange=""change_events()""></select>"
                        End If


                    ' Radio and check boxes produce no control, so only their caption and tip
                    ' reach the form.
                    Case "optionbox"  '单选框
                        onefield = ""
                    Case "checkbox"  '多选按钮
                        onefield = ""
                End Select

                formstr += dt.Rows(i)("caption") & ":" & onefield
                If dt.Rows(i)("tip") <> "" Then
                    formstr += "&nbsp;<font color='#666666'>" & dt.Rows(i)("tip") & "</font>"
                End If
                If dt.Rows(i)("jsnull") = True Then

                End If
                formstr += vbCrLf

            End If

        Next


        '控件值变化（用于保存事件）
        Dim change_js As String = "document.getElementById(""events"").value =" & ChrW(34) & ChrW(34) & ";" & vbCrLf
        ' The generated script first empties the element with id "events" and then appends each
        ' shown textbox's value, or the visible text of each combo box's selected option, wrapped
        ' in red font tags and in row order. List, radio and check boxes add nothing.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString
                    Case "textbox"
                        change_js += "document.getElementById(""events"").value +=" & ChrW(34) & "<font color=red>" & ChrW(34) & "+document.getElementById(""" & dt.Rows(i)("Field") & """).value+" & ChrW(34) & "</font>" & ChrW(34) & ";" & vbCrLf
                    Case "combox"
                        change_js += "document.getElementById(""events"").value +=" & ChrW(34) & "<font color=red>" & ChrW(34) & "+document.getElementById(""" & dt.Rows(i)("Field") & """).options[document.getElementById(""" & dt.Rows(i)("Field") & """).selectedIndex].text+" & ChrW(34) & "</font>" & ChrW(34) & ";" & vbCrLf
                    Case "listbox" '多选框
                        change_js += ""
                    Case "optionbox"  '单选框
                        change_js += ""
                    Case "checkbox"  '多选按钮
                        change_js += ""
                End Select

            End If
        Next


        '定义变量
        Dim control_define As String = ""
        ' One public string member is declared per row, whether shown or not, except a field named
        ' id in any letter case. Each starts as an empty string so the <%= %> expressions print
        ' nothing on a new record.
        control_define += "//--下面是定义变量start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If LCase(dt.Rows(i)("field").ToString()) <> "id" Then
                control_define += "    public string " + dt.Rows(i)("Field") + "="""";" & vbCrLf
            End If

        Next
        control_define += "//--下面是定义变量end--" + vbCrLf

        ' The replacements run in order on the growing template, so text inserted here is also
        ' searched by every later Replace call.
        template = template.Replace("{control_define}", control_define)

        '给控件赋值
        Dim setControlValue As String = "" '给控件赋值事件
        setControlValue = setControlValue + "//--下面是赋值start--" + vbCrLf
        ' The generated code copies column values from row 0 of a table named dt in the page into
        ' the matching members, so that table must hold at least one row when this code runs.
        ' Check boxes get no assignment.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString
                    Case "textbox"
                        setControlValue = setControlValue + "        if (dt.Rows[0][""" & dt.Rows(i)("Field") & """]!=null)" & vbCrLf
                        setControlValue = setControlValue + "        {" + vbCrLf
                        setControlValue = setControlValue + "            " & dt.Rows(i)("Field") & " = dt.Rows[0][""" & dt.Rows(i)("Field") & """].ToString();" + vbCrLf
                        setControlValue = setControlValue + "        }" + vbCrLf
                    Case "combox"
                        setControlValue = setControlValue + "        if (dt.Rows[0][""" & dt.Rows(i)("Field") & """]!=null)" & vbCrLf
                        setControlValue = setControlValue + "        {" + vbCrLf
                        setControlValue = setControlValue + "            " & dt.Rows(i)("Field") & " = dt.Rows[0][""" & dt.Rows(i)("Field") & """].ToString();" + vbCrLf
                        setControlValue = setControlValue + "        }" + vbCrLf
                    Case "listbox" '多选框
                        setControlValue = setControlValue + "        if (dt.Rows[0][""" & dt.Rows(i)("Field") & """]!=null)" & vbCrLf
                        setControlValue = setControlValue + "        {" + vbCrLf
                        setControlValue = setControlValue + "            " & dt.Rows(i)("Field") & " = dt.Rows[0][""" & dt.Rows(i)("Field") & """].ToString();" + vbCrLf
                        setControlValue = setControlValue + "        }" + vbCrLf
                    Case "optionbox"  '单选框
                        setControlValue = setControlValue & "        if (dt.Rows[0][""" & dt.Rows(i)("Field") & """]!=null)" & vbCrLf
                        setControlValue = setControlValue + "        {" + vbCrLf
                        setControlValue = setControlValue & "            " & dt.Rows(i)("Field") & " = dt.Rows[0][""" & dt.Rows(i)("Field") & """].ToString();" + vbCrLf
                        setControlValue = setControlValue + "        }" + vbCrLf
                    Case "checkbox"  '多选按钮

                End Select

            End If
        Next
        setControlValue = setControlValue + "//--下面是赋值end--" + vbCrLf

        template = template.Replace("{setControlValue}", setControlValue)

        ' Any dt.TableName is substituted as is.
        template = template.Replace("{tablename}", dt.TableName)
        template = template.Replace("{js}", change_js) '控件值事件
        ' The {js_check} placeholder is filled by CreateJS_CHECK. The js_check string built
        ' further down goes into {check} instead.
        template = template.Replace("{js_check}", CreateJS_CHECK())

        template = template.Replace("{form}", formstr)

        Dim outstr As String = ""
        Dim js_check As String = ""

        Dim request As String = ""
        Dim clear_control As String = ""
        Dim get_insert_id_tj As String

        ' Every shown field, whatever its EditType, gets the same statement: when the posted form
        ' value exists, it is passed through cls_db.filterHtml and stored in an f_-prefixed
        ' variable. The three branches differ only in indentation.
        request = request & "//--下面是requst语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString
                    Case "combox"
                        request = request & "        if (Request.Form[""" & dt.Rows(i)("Field") & """] != null){" & vbCrLf
                        request = request & "            f_" & dt.Rows(i)("Field") & "=cls_db.filterHtml(Request.Form[""" & dt.Rows(i)("Field") & """].ToString());" & vbCrLf
                        request = request & "        }" & vbCrLf
                    Case "textbox"
                        request = request & "        if (Request.Form[""" & dt.Rows(i)("Field") & """] != null){" & vbCrLf
                        request = request & "        f_" & dt.Rows(i)("Field") & "=cls_db.filterHtml(Request.Form[""" & dt.Rows(i)("Field") & """].ToString());" & vbCrLf
                        request = request & "        }" & vbCrLf
                    Case Else
                        request = request & "        if (Request.Form[""" & dt.Rows(i)("Field") & """] != null){" & vbCrLf
                        request = request & "        f_" & dt.Rows(i)("Field") & "=cls_db.filterHtml(Request.Form[""" & dt.Rows(i)("Field") & """].ToString());" & vbCrLf
                        request = request & "        }" & vbCrLf
                End Select

            End If

        Next

        request = request & "//--下面是requst语句end--" & vbCrLf & vbCrLf


        ' These checks are server-side C#, chosen by the js flag even on rows not shown in the
        ' form. Each failure writes an alert script that goes back one page and then returns, so
        ' only the first failing field is reported.
        js_check = js_check & "        //--下面是检查字段是否输入正确的语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("js") = True Then
                If dt.Rows(i)("jsnull") = True Then
                    js_check = js_check & "        if (f_" + dt.Rows(i)("Field") & "==""""){" & vbCrLf
                    js_check = js_check & "           Response.Write(""<script>alert('" & dt.Rows(i)("caption") & "不能为空!');history.go(-1);</script>"");" & vbCrLf
                    js_check = js_check & "           return;" & vbCrLf
                    js_check = js_check & "        }" & vbCrLf
                End If
                ' The numeric test matches "int" and "bigint" exactly and is case-sensitive, while
                ' the date test below lowercases the type first. Example: "datetime" becomes
                ' "datetime", which matches *date* and gets an IsDateTime check.
                If dt.Rows(i)("type") = "int" Or dt.Rows(i)("type") = "bigint" Then
                    js_check = js_check & "        if(!cls_db.IsNumeric(f_" & dt.Rows(i)("Field") & ")){" & vbCrLf
                    js_check = js_check & "           Response.Write(""<script>alert('" & dt.Rows(i)("caption") & "只能输入数值!');history.go(-1);</script>"");" & vbCrLf
                    js_check = js_check & "           return;" & vbCrLf
                    js_check = js_check & "        }" & vbCrLf
                End If
                If LCase(dt.Rows(i)("type").ToString()) Like "*date*" Then
                    js_check = js_check & "        if(!cls_db.IsDateTime(f_" & dt.Rows(i)("Field") & ")){" & vbCrLf
                    js_check = js_check & "           Response.Write(""<script>alert('" & dt.Rows(i)("caption") & "日期格式不正确!');history.go(-1);</script>"");" & vbCrLf
                    js_check = js_check & "           return;" & vbCrLf
                    js_check = js_check & "        }" & vbCrLf
                End If

            End If

        Next
        js_check = js_check & "        //--下面是检查字段是否输入正确的语句end--" & vbCrLf & vbCrLf


        '生成清空控件语句
        clear_control = clear_control & "//--下面是生成清空控件语句start--" & vbCrLf
        ' Only shown textboxes are reset, by assigning an empty string to their page member; the
        ' other control types keep their values.
        For i = 0 To dt.Rows.Count - 1

            If dt.Rows(i)("FormShow") = True Then
                Select Case dt.Rows(i)("EditType").ToString

                    Case "textbox"
                        clear_control = clear_control & "   " + dt.Rows(i)("Field") & " =" & ChrW(34) & ChrW(34) & ";" & vbCrLf
                    Case Else

                End Select

            End If
        Next

        clear_control = clear_control & "//--下面是生成清空控件语句end--"


        ' For each row flagged add, a condition is built for splicing into a C# string literal in
        ' the template. Each fragment closes the literal, appends the posted variable, and reopens
        ' it.
        get_insert_id_tj = ""

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Then
                ' Text, char and date types are quoted, with single quotes doubled. A char field
                ' name yields: and name='"+f_name.Replace("'", "''")+"'. Any other type is
                ' inserted bare, so an int field age yields: and age="+f_age+".
                If LCase(dt.Rows(i)("type").ToString()) Like "*char*" Or LCase(dt.Rows(i)("type").ToString()) Like "*text*" Or LCase(dt.Rows(i)("type").ToString()) Like "*date*" Then
                    get_insert_id_tj = get_insert_id_tj & " and " & dt.Rows(i)("field") & "='""+f_" & dt.Rows(i)("field") & ".Replace(""'"", ""''"")+""'"
                Else
                    get_insert_id_tj = get_insert_id_tj & " and " & dt.Rows(i)("field") & "=""+f_" & dt.Rows(i)("field") & "+"""
                End If

            End If

        Next


        ' The existence checks for add and update, the insert and update SQL, and the variable
        ' definitions come from other members of this class, which are called here with fixed
        ' arguments.
        template = template.Replace("{createDefineVar}", createDefineVar(False))  '定义变量
        template = template.Replace("{request}", request)
        template = template.Replace("{check}", js_check)
        template = template.Replace("{sql_exsit_insert}", createCheckExist("add")) '检查记录是否存在
        template = template.Replace("{sql_insert}", createInsert())
        template = template.Replace("{get_insert_id_tj}", get_insert_id_tj)
        template = template.Replace("{clear_control}", clear_control)

        template = template.Replace("{sql_exsit_update}", createCheckExist("mod")) '检查记录是否存在
        template = template.Replace("{sql_update}", createUpdate())
        ' Replace leaves the template unchanged when a placeholder is absent, so a template
        ' without one of these markers simply drops that generated part.
        Return template
    End Function


#End Region

End Class
