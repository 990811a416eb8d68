Imports System.IO

Partial Public Class clsCsharp

    ''' <summary>
    ''' Reads the code-behind template listAdd_html.aspx.cs from the C#-asp.net folder under the
    ''' startup path. It builds C# fragments from the field table dt and puts them in place of the
    ''' template's placeholders. Each fragment comes from its own pass over dt in row order, so the
    ''' generated statements keep the order of the rows. Any exception, a missing template included,
    ''' shows a message box and yields an empty string.
    ''' </summary>
    Public Function CreateForm_html_control_code() As String
        Try
            Dim i As Int32

            Dim my_file_name As String
            my_file_name = "listAdd_html.aspx.cs"
            Dim sr As StreamReader = New StreamReader(Application.StartupPath & "\C#-asp.net\" & my_file_name, System.Text.Encoding.Default)
            Dim content As String
            content = sr.ReadToEnd
            sr.Close()
            Dim setControlValue As String
            setControlValue = ""
            ' Only FormShow rows emit anything, and only the textbox, combox and listbox edit
            ' types produce a statement, so a control of any other type is left unfilled. The
            ' emitted C# reads row 0 of a variable named dt where {setControlValue} sits, so that
            ' table needs at least one row at run time.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("FormShow") = True Then
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "textbox"
                            ' Only the textbox branch tests the cell for null before calling
                            ' ToString. The combo and list branches call ToString directly.
                            setControlValue = setControlValue + "        if (dt.Rows[0][""" & dt.Rows(i)("Field") & """]!=null)" & vbCrLf
                            setControlValue = setControlValue + "        {" & vbCrLf
                            setControlValue = setControlValue + "            " & dt.Rows(i)("Field") & ".Value = dt.Rows[0][""" & dt.Rows(i)("Field") & """].ToString();" & vbCrLf
                            setControlValue = setControlValue + "        }" & vbCrLf
                        Case "combox"
                            setControlValue = setControlValue + "        cls_db.setCombox(" & dt.Rows(i)("Field") & ", dt.Rows[0][""" & dt.Rows(i)("Field") & """].ToString());" & vbCrLf
                        Case "listbox"
                            setControlValue = setControlValue + "        cls_db.setListbox(" & dt.Rows(i)("Field") & ", dt.Rows[0][""" & dt.Rows(i)("Field") & """].ToString());" & vbCrLf
                    End Select
                End If
            Next

            Dim combox_init As String
            combox_init = ""
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("FormShow") = True Then
                    ' And does not short-circuit, so comboxTable is read for every shown row, not
                    ' only for combo rows, and the column must exist. The five settings are copied
                    ' verbatim between quotes, so an empty setting becomes an empty C# string
                    ' literal.
                    If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxTable") <> "" Then
                        combox_init = combox_init + "cls_db.initCombox(" & dt.Rows(i)("Field") & ", """ & dt.Rows(i)("comboxTable") & """,""" & dt.Rows(i)("comboxTableTitleField") & """,""" & dt.Rows(i)("comboxTableRelationField") & """,""" & dt.Rows(i)("comboxTabletjField") & """,""" & dt.Rows(i)("comboxTableOrderbyField") & """);" & vbCrLf
                    End If
                    If dt.Rows(i)("EditType") = "listbox" And dt.Rows(i)("listTable") <> "" Then
                        combox_init = combox_init + "cls_db.initListBox(" & dt.Rows(i)("Field") & ", """ & dt.Rows(i)("listTable") & """,""" & dt.Rows(i)("listTableTitleField") & """,""" & dt.Rows(i)("listTableRelationField") & """,""" & dt.Rows(i)("listTabletjField") & """,""" & dt.Rows(i)("listTableOrderbyField") & """);" & vbCrLf
                    End If
                End If
            Next
            Dim get_insert_id_tj As String
            get_insert_id_tj = ""

            Dim request As String
            Dim check As String

            request = ""
            request = request + "//--下面是requst语句start--" & vbCrLf
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("FormShow") = True Then
                    Dim sdt_type As String
                    sdt_type = dt.Rows(i)("EditType").ToString
                    Select Case sdt_type
                        Case "combox"
                            ' A combo with a fixed comboxValue list is read through filterHtml.
                            ' One whose comboxValue is blank has its Value copied raw after a null
                            ' check, with no Trim and no filtering.
                            If Trim(dt.Rows(i)("comboxValue")) <> "" Then

                                request = request + "        f_" + dt.Rows(i)("Field") + "=cls_db.filterHtml(" + dt.Rows(i)("Field") + ".Value);" & vbCrLf
                            Else

                                request = request + "        if(" + dt.Rows(i)("Field") + ".Value!=null)" + vbCrLf
                                request = request + "        {" & vbCrLf
                                request = request + "             f_" + dt.Rows(i)("Field") + "=" + dt.Rows(i)("Field") + ".Value;" & vbCrLf
                                request = request + "        }" & vbCrLf
                            End If
                        Case "textbox"
                            request = request + "        f_" + dt.Rows(i)("Field") + "=cls_db.filterHtml(" + dt.Rows(i)("Field") + ".Value.Trim());" & vbCrLf
                        ' Every other shown type, listbox included, gets the same trimmed and
                        ' filtered read as a textbox.
                        Case Else
                            request = request + "        f_" + dt.Rows(i)("Field") + "=cls_db.filterHtml(" + dt.Rows(i)("Field") + ".Value.Trim());" & vbCrLf
                    End Select
                End If
            Next
            request = request + "//--下面是requst语句end--" & vbCrLf & vbCrLf
            '--下面是添加检查格式语句start
            check = ""
            check = check + "        //--下面是检查字段是否输入正确的语句start--" + vbCrLf
            For i = 0 To dt.Rows.Count - 1
                ' These checks depend on js alone, not on FormShow. Each failing branch sets
                ' lblMessage and returns, so the first failing field in row order stops the
                ' generated handler.
                If dt.Rows(i)("js") = True Then
                    If dt.Rows(i)("jsnull") = True Then
                        check = check + "        if (f_" + dt.Rows(i)("Field") + "==""""){" + vbCrLf
                        check = check + "           lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "不能为空!</font>"";" & vbCrLf
                        check = check + "           return;" + vbCrLf
                        check = check + "        }" + vbCrLf
                    End If
                    ' Only the exact, case-sensitive names int and bigint get a numeric check, so
                    ' smallint or tinyint get none. The date test lowercases first and matches any
                    ' name containing date, such as date, datetime or smalldatetime.
                    If dt.Rows(i)("type") = "int" Or dt.Rows(i)("type") = "bigint" Then
                        check = check + "        if(!cls_db.IsNumeric(f_" + dt.Rows(i)("Field") + ")){" & vbCrLf
                        check = check + "           lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "只能输入数值!</font>"";" & vbCrLf
                        check = check + "           return;" + vbCrLf
                        check = check + "        }" + vbCrLf
                    End If
                    If dt.Rows(i)("type").ToString.ToLower Like "*date*" Then
                        check = check + "        if(!cls_db.IsDateTime(f_" & dt.Rows(i)("Field") & ")){" & vbCrLf
                        check = check + "           lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "日期格式不正确!</font>"";" & vbCrLf
                        check = check + "           return;" + vbCrLf
                        check = check + "        }" + vbCrLf
                    End If
                End If
            Next
            '--上面是添加检查格式语句end
            check = check + "        //--下面是检查字段是否输入正确的语句end--" + vbCrLf & vbCrLf
            Dim clear_control As String
            clear_control = ""
            clear_control = clear_control + "//--下面是生成清空控件语句start--" + vbCrLf
            ' Only textbox fields are reset. Combo and list controls keep their current selection.
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("FormShow") = True Then
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "textbox"
                            clear_control = clear_control + "   " + dt.Rows(i)("Field") + ".Value =""""" + ";" + vbCrLf
                    End Select
                End If
            Next
            clear_control = clear_control + "//--下面是生成清空控件语句end--"
            Dim get_last_insert_id_tj As String
            get_last_insert_id_tj = ""
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("add") = True Then
                    ' Character, text and date types are quoted, with single quotes doubled. For
                    ' example, field name gives: and name='"+f_name.Replace("'", "''")+"'. Other
                    ' types go in unquoted, so age gives: and age="+f_age+". Each piece closes and
                    ' reopens a C# string, so {get_insert_id_tj} must sit inside a double-quoted
                    ' literal. Each piece also starts with and, so a condition must already
                    ' precede it there.
                    If dt.Rows(i)("type").ToString.ToLower Like "*char*" Or dt.Rows(i)("type").ToString.ToLower Like "*text*" Or dt.Rows(i)("type").ToString.ToLower Like "*date*" Then
                        get_insert_id_tj = get_insert_id_tj + " and " + dt.Rows(i)("field") + "='""+f_" + dt.Rows(i)("field") + ".Replace(""'"", ""''"")+""'"
                    Else
                        get_insert_id_tj = get_insert_id_tj + " and " + dt.Rows(i)("field") + "=""+f_" + dt.Rows(i)("field") + "+"""
                    End If
                End If
            Next

            ' Each Replace swaps every occurrence and acts on the text built so far. A placeholder
            ' that appears inside a fragment inserted earlier is therefore also replaced by any
            ' later call, so new placeholders must be added with that in mind.
            content = content.Replace("{tablename}", dt.TableName)

            content = content.Replace("{setControlValue}", setControlValue)


            content = content.Replace("{combox_init}", combox_init)
            content = content.Replace("{createDefineVar}", createDefineVar(False))

            content = content.Replace("{request}", request)
            content = content.Replace("{check}", check)
            content = content.Replace("{sql_exsit_insert}", createCheckExist("add"))
            content = content.Replace("{sql_insert}", createInsert())
            content = content.Replace("{get_insert_id_tj}", get_insert_id_tj)
            content = content.Replace("{clear_control}", clear_control)

            content = content.Replace("{sql_exsit_update}", createCheckExist("mod"))
            content = content.Replace("{sql_update}", createUpdate())

            content = content.Replace("{pic_deal}", createPictureDeal())
            Return content
        Catch ex As Exception
            ' The stack trace goes to a message box, not to the caller. The caller only receives
            ' an empty string.
            MessageBox.Show(ex.StackTrace + vbCrLf + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Builds script text that opens a one-row recordset on the table, calls AddNew, assigns each
    ''' field whose add flag is set, then calls Update and Close.
    ''' </summary>
    Private Function createAdd() As String
        Dim i As Int32
        Dim add As String
        add = ""
        '--生成add语句
        add = "   //--下面是add语句start--" + vbCrLf
        add = add + "   sql = ""select top 1 * from " + dt.TableName + """" + vbCrLf
        add = add + "   rs.Open sql,conn,1,3" + vbCrLf
        add = add + "   rs.AddNew" + vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Then
                ' With an addValue set, the value is quoted for char and text types and inserted
                ' raw otherwise. For example, title (nvarchar) with abc gives rs("title")="abc",
                ' and count (int) with 0 gives rs("count")=0.
                If dt.Rows(i)("addValue") <> "" Then
                    If LCase(dt.Rows(i)("Type")) Like "*char*" Or LCase(dt.Rows(i)("Type")) Like "*text*" Then
                        add = add & "   rs(""" & dt.Rows(i)("Field") & """)=""" & dt.Rows(i)("addValue") & """" & vbCrLf
                    Else
                        add = add & "   rs(""" & dt.Rows(i)("Field") & """)=" & dt.Rows(i)("addValue") & vbCrLf
                    End If
                Else
                    ' With no addValue, the field is assigned from a script variable of the same
                    ' name, so the surrounding script must define that variable.
                    add = add & "   rs(""" & dt.Rows(i)("Field") & """)=" & dt.Rows(i)("Field") & vbCrLf

                End If
            End If
        Next
        add = add & "   rs.Update" & vbCrLf
        add = add & "   rs.Close" & vbCrLf
        add = add + "   //--下面是add语句end--" + vbCrLf
        Return add
    End Function
    ''' <summary>
    ''' Builds script text that selects the row to save by its key, writes each field whose edit
    ''' flag is set, then calls Update and Close. The add and edit flags are independent, so this
    ''' method and createAdd may write different sets of fields.
    ''' </summary>
    Private Function createSave() As String
        Dim i As Int32
        Dim save As String
        Dim key() As String
        save = ""
        ReDim key(1)
        ' key(0) holds either the key column or 无. key(1) is read only when key(0) is not 无, and
        ' the value "1" makes the key compared as a quoted string.
        key = all.FindKey(dt)
        save = "   //--下面是save语句start--" + vbCrLf
        If key(0) <> "无" Then
            If key(1) = "1" Then
                ' For key id with key(1) = "1", the line reads: sql = "select top 1 * from T where
                ' id='"&id&"'". Otherwise the variable is concatenated without quotes.
                save = save + "   sql = ""select top 1 * from " + dt.TableName + " where " + key(0) + "='""&" + key(0) + "&""'""" + vbCrLf
            Else
                save = save + "   sql = ""select top 1 * from " + dt.TableName + " where " + key(0) + "=""&" + key(0) + vbCrLf
            End If
        Else
            ' With no key the query has no where clause, so the update goes to whichever row the
            ' query returns first.
            save = save + "   sql = ""select top 1 * from " + dt.TableName + """" + vbCrLf
        End If
        save = save + "   rs.Open sql,conn,1,3" + vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("edit") = True Then
                ' Each edited field is written from a script variable of the same name, which the
                ' surrounding script must define.
                save = save + "   rs(""" + dt.Rows(i)("Field") + """)=" + dt.Rows(i)("Field") + vbCrLf
            End If
        Next
        save = save & "   rs.Update" & vbCrLf
        save = save & "   rs.Close" & vbCrLf
        save = save + "   //--下面是save语句end--" + vbCrLf

        Return save
    End Function
End Class
