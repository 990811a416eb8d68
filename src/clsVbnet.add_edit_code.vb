Imports System.Data.OleDb
Imports ScintillaNet
Partial Public Class clsVbnet

    ''' <summary>
    ''' Emits code that copies each shown field's control value into its f_&lt;Field&gt; variable.
    ''' Rows are filtered on FormShow exactly as createControl does, so every control name
    ''' referenced here is one that createControl generated.
    ''' </summary>
    Function createRequest() As String
        Dim strResult, wd As String
        Dim i As Integer
        strResult = ""
        strResult &= "'--下面是requst语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("FormShow") = True Then
                Select Case dt.Rows(i).Item("EditType").ToString()
                    Case "checkbox"
                        wd = ""
                        If dt.Rows(i).Item("checkValue") <> "" Then
                            Dim checkValue As String = Trim(dt.Rows(i).Item("checkValue"))
                            ' vbCrLf reaches Split as its first character only, so entries after
                            ' the first keep a leading line feed. That is harmless here because
                            ' only the index j is used.
                            Dim values As String() = checkValue.Split(vbCrLf)
                            Dim j As Integer
                            For j = 0 To values.Length - 1
                                ' This uses the same "value|text" test as createControl, and j is
                                ' not renumbered. Field & j therefore names the same checkbox that
                                ' createControl created, even when earlier entries were skipped.
                                If values(j).IndexOf("|") > 0 Then

                                    strResult += "        If " & dt.Rows(i).Item("Field") & j & ".Checked Then" & vbCrLf
                                    ' The generated code appends each checked box's Tag plus a
                                    ' comma. For example, with boxes 0 and 2 checked and tags "1"
                                    ' and "3", it builds "1,3,", which createControl's loader
                                    ' later splits on commas.
                                    strResult += "             f_" & dt.Rows(i).Item("Field") & "+=" & dt.Rows(i).Item("Field") & j & ".Tag & "",""" & vbCrLf
                                    strResult += "        End If" + vbCrLf

                                End If
                            Next
                        Else
                            ' Only a warning is shown. No read code is emitted for this field and
                            ' the loop continues.
                            MessageBox.Show("请设置多选框" & dt.Rows(i).Item("Field") & "(" & dt.Rows(i).Item("caption") & ")" & "的选项值!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Case "MaskedBox"
                        strResult += "f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".text.trim()" & vbCrLf
                    Case "combox"
                        ' A fixed-value list is read from its Text. A table-backed list is read
                        ' from SelectedValue, guarded against DBNull; when no row is selected, f_
                        ' is left untouched.
                        If Trim(dt.Rows(i).Item("comboxValue")) <> "" Then
                            strResult += "f_" + dt.Rows(i).Item("Field") + "=power.filterHtml(" + dt.Rows(i).Item("Field") + ".Text)" & vbCrLf
                        Else
                            strResult += "If Not IsDBNull(" + dt.Rows(i).Item("Field") + ".SelectedValue) Then" & vbCrLf
                            strResult += "     f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".SelectedValue" & vbCrLf
                            strResult &= "End If" & vbCrLf
                        End If
                    Case "numericupdown"
                        strResult += "f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".value" & vbCrLf
                    Case "datetimepicker"
                        strResult += "f_" + dt.Rows(i).Item("Field") + "=" + dt.Rows(i).Item("Field") + ".value" & vbCrLf
                    Case Else
                        ' Upload fields are skipped entirely, so no read line is emitted for them.
                        If dt.Rows(i).Item("upload") Then
                            Continue For
                        End If
                        strResult += "f_" + dt.Rows(i).Item("Field") + "=power.filterHtml(" + dt.Rows(i).Item("Field") + ".text.trim())" & vbCrLf
                End Select

            End If
        Next
        strResult &= "'--下面是requst语句end--" & vbCrLf & vbCrLf
        Return strResult
    End Function

    ''' <summary>
    ''' Emits per-field validation for rows flagged js. Each failed test shows a message, focuses
    ''' the control and exits, so only the first failure is reported.
    ''' </summary>
    Function createCheck() As String
        Dim strResult As String
        Dim i As Integer
        strResult = ""
        strResult &= "'--下面是检查字段是否输入正确的语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("js") = True Then
                ' The empty test applies to jsnull rows but never to upload rows.
                If dt.Rows(i).Item("jsnull") = True And dt.Rows(i).Item("upload") = False Then
                    strResult += "if f_" & dt.Rows(i).Item("Field") + "="""" then" & vbCrLf
                    strResult += "   MessageBox.Show(""" & dt.Rows(i).Item("caption") & "不能为空!"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Information)" & vbCrLf
                    ' A checkbox field has no control named after the field itself, so focus goes
                    ' to its box 0.
                    If dt.Rows(i).Item("EditType") = "checkbox" Then
                        strResult += "   " & dt.Rows(i).Item("Field") & "0.focus()" & vbCrLf
                    Else
                        strResult += "   " & dt.Rows(i).Item("Field") & ".focus()" & vbCrLf
                    End If
                    strResult = strResult & "   exit sub" & vbCrLf
                    strResult = strResult & "end if" & vbCrLf
                End If
                ' Like "*int*" also matches bigint, tinyint and smallint. An empty value fails
                ' IsNumeric, so when jsnull is set the empty-value message fires first.
                If dt.Rows(i).Item("type").ToString.ToLower Like "*int*" Or dt.Rows(i).Item("type").ToString.ToLower Like "*decimal*" Then
                    strResult += "if  Not IsNumeric(f_" & dt.Rows(i).Item("Field") + ") then" & vbCrLf
                    strResult += "   MessageBox.Show(""" & dt.Rows(i).Item("caption") & "只能输入数值!"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Information)" & vbCrLf
                    strResult += "   " & dt.Rows(i).Item("Field") & ".focus()" & vbCrLf
                    strResult = strResult & "   exit sub" & vbCrLf
                    strResult = strResult & "end if" & vbCrLf
                End If
            End If
        Next
        strResult &= "'--下面是检查字段是否输入正确的语句end--" & vbCrLf & vbCrLf
        Return strResult
    End Function
    ''' <summary>
    ''' Emits a single If that is true only when every js+jsnull field is empty. Unlike createCheck,
    ''' upload rows are not excluded here.
    ''' </summary>
    Function create_Contrl_Check_All(ByVal flag As Boolean) As String
        'flag 判断是布局控件(False),还是检查控件(True)
        Dim strResult As String
        Dim i As Integer
        strResult = ""
        strResult &= "'--下面是检查是否都为空，如果为空则退出start--" & vbCrLf
        ' The "1=1" seed lets each condition be appended with a leading "and". For fields A and B,
        ' the result reads `If 1=1  and  f_A=""  and  f_B="" Then Exit Sub`.
        strResult &= " If 1=1 "
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("js") = True Then
                If dt.Rows(i).Item("jsnull") = True Then
                    strResult += " and  f_" & dt.Rows(i).Item("Field") + "=""""" 'check not null
                End If
            End If
        Next
        ' When no field qualifies, "and 1=0" makes the condition always false, so the generated
        ' code never bails out on an empty list.
        If strResult.EndsWith(" If 1=1 ") Then strResult &= " and 1=0"
        ' True produces "return 2" for the check function built by
        ' createAddEditCode_control_check. False produces "Exit Sub" for the save routine.
        If flag Then
            strResult &= " Then return 2" & vbCrLf
        Else
            strResult &= " Then Exit Sub" & vbCrLf
        End If

        strResult &= "'--下面是检查是否都为空，如果为空则退出end--" & vbCrLf & vbCrLf
        Return strResult
    End Function
    ''' <summary>
    ''' Order matters: variables are declared, then values are read, then checked. Insert and update
    ''' blocks are emitted only for mssql or sql2005; any other database type gets read and check
    ''' code only.
    ''' </summary>
    Function createAddEditCode_binnay() As String
        Dim strResult As String
        strResult = ""
        strResult = "dim sql as string" & vbCrLf
        strResult &= createDefineVar(False) '生成参数
        strResult &= createRequest() '生成读取表单值的代码
        strResult &= createCheck() '生成检查的代码
        If databaseType.ToLower = "mssql" Or databaseType.ToLower = "sql2005" Then
            strResult &= "If flag = ""add"" Then" & vbCrLf
            strResult &= createBinaryInsert() '生成添加数据的代码
            strResult &= vbCrLf & "End If" & vbCrLf
            strResult &= "If flag = ""mod"" Then" & vbCrLf
            strResult &= createBinaryUpdate() '生成修改数据的代码
            strResult &= vbCrLf & "End If" & vbCrLf
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' The generated routine branches on the form's flag. Each branch runs the duplicate checks,
    ''' builds sql, executes it, and on success reports, returns DialogResult.OK and closes the
    ''' form.
    ''' </summary>
    Function createAddEditCode() As String
        Dim strResult As String
        strResult = ""
        strResult = "dim sql as string" & vbCrLf
        strResult &= createDefineVar(False) '生成参数
        strResult &= createRequest() '生成读取表单值的代码
        strResult &= createCheck() '生成检查的代码
        If databaseType.ToLower = "mssql" Or databaseType.ToLower = "sql2005" Then
            strResult &= "If flag = ""add"" Then" & vbCrLf
            ' The duplicate checks assign the same generated sql variable and the form's dt. They
            ' must be emitted before createInsert builds the statement, or the query they run
            ' would replace the insert.
            strResult &= createCheckExist("add") '添加时检查是否存在相同值 

            strResult &= createInsert("mssql") '生成添加数据的代码
            strResult &= "  If ExecuteSql(sql) Then" & vbCrLf
            strResult &= "    MessageBox.Show(""添加成功!"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Information)" & vbCrLf
            strResult &= "    DialogResult = DialogResult.OK" & vbCrLf
            strResult &= "    Me.Close()" & vbCrLf
            strResult &= "  End If" & vbCrLf
            strResult &= "End If" & vbCrLf
            strResult &= "If flag = ""mod"" Then" & vbCrLf
            strResult &= createCheckExist("mod") '修改时检查是否存在相同值 

            strResult &= createUpdate("mssql") '生成修改数据的代码
            strResult &= "  If ExecuteSql(sql) Then" & vbCrLf
            strResult &= "    MessageBox.Show(""修改成功!"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Information)" & vbCrLf
            strResult &= "    DialogResult = DialogResult.OK" & vbCrLf
            strResult &= "    Me.Close()" & vbCrLf
            strResult &= "  End If" & vbCrLf
            strResult &= "End If" & vbCrLf
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' This is for a table holding at most one record: the generated code inserts when the table is
    ''' empty and updates otherwise. No duplicate checks are emitted.
    ''' </summary>
    Function createEditCode_binnay() As String
        Dim strResult As String
        strResult = ""
        strResult = "dim sql as string" & vbCrLf
        strResult &= createDefineVar(False) '生成参数
        strResult &= createRequest() '生成读取表单值的代码

        strResult &= createCheck() '生成检查的代码
        If databaseType.ToLower = "mssql" Or databaseType.ToLower = "sql2005" Then
            ' For table T, this produces `If power.getCount("T","")=0 Then`.
            strResult &= "If power.getCount(""" & dt.TableName & ""","""""
            strResult &= ")=0 Then" & vbCrLf
            strResult &= createBinaryInsert() '生成添加数据的代码
            strResult &= vbCrLf & "Else" & vbCrLf
            strResult &= createBinaryUpdate() '生成修改数据的代码
            strResult &= vbCrLf & "End If" & vbCrLf
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' Unlike createAddEditCode, a completely blank form exits quietly before any validation runs.
    ''' </summary>
    Function createAddEditCode_control() As String
        Dim strResult As String
        strResult = ""
        strResult = "dim sql as string" & vbCrLf
        strResult &= createDefineVar(False) '生成参数
        strResult &= createRequest() '生成读取表单值的代码
        strResult &= create_Contrl_Check_All(False) '布局控件判断所有空就退出
        strResult &= createCheck() '生成检查的代码
        If databaseType.ToLower = "mssql" Or databaseType.ToLower = "sql2005" Then
            strResult &= "If flag = ""add"" Then" & vbCrLf
            strResult &= createCheckExist("add") '添加时检查是否存在相同值 

            strResult &= createInsert("mssql") '生成添加数据的代码
            strResult &= "  If ExecuteSql(sql) Then" & vbCrLf
            ' The success message, DialogResult and Close lines are emitted commented out, so the
            ' generated form stays open after saving.
            strResult &= "    'MessageBox.Show(""添加成功!"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Information)" & vbCrLf
            strResult &= "    'DialogResult = DialogResult.OK" & vbCrLf
            strResult &= "    'Me.Close()" & vbCrLf
            strResult &= "  End If" & vbCrLf
            strResult &= "End If" & vbCrLf
            strResult &= "If flag = ""mod"" Then" & vbCrLf
            strResult &= createCheckExist("mod") '修改时检查是否存在相同值 

            strResult &= createUpdate("mssql") '生成修改数据的代码
            strResult &= "  If ExecuteSql(sql) Then" & vbCrLf
            strResult &= "    'MessageBox.Show(""修改成功!"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Information)" & vbCrLf
            strResult &= "    'DialogResult = DialogResult.OK" & vbCrLf
            strResult &= "    'Me.Close()" & vbCrLf
            strResult &= "  End If" & vbCrLf
            strResult &= "End If" & vbCrLf
        End If
        Return strResult
    End Function

    ''' <summary>
    ''' 生成一个检查控件的检查函数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function createAddEditCode_control_check() As String
        ' Produces check-only code with no insert or update, whatever databaseType is. The
        ' generated code returns 2 when all required fields are empty and 0 on the first failed
        ' check.
        Dim strResult As String
        strResult = ""
        strResult = "dim sql as string" & vbCrLf
        strResult &= createDefineVar(False) '生成参数
        strResult &= createRequest() '生成读取表单值的代码
        strResult &= create_Contrl_Check_All(True) '添加控件判断所有空就返回2
        strResult &= createCheck() '生成检查的代码
        ' Replace is case-sensitive. It changes the lowercase "exit sub" that createCheck emits,
        ' and leaves the "return 2" already written by create_Contrl_Check_All untouched.
        strResult = strResult.Replace("exit sub", "return 0") '用return 0退出代码块  
        Return strResult
    End Function

    Function createCheckExist(ByVal flag As String) As String
        Dim strResult As String
        Dim i As Integer
        strResult = ""
        ' Any flag other than "add" or "mod" yields an empty string.
        If flag = "add" Then
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("addCheckExist") = True Then
                    strResult &= "            '检查是否重复" & vbCrLf
                    ' Single quotes in the value are doubled inside the generated SQL. For
                    ' example, f_code = O'Neil gives where code='O''Neil'.
                    strResult += "            sql = ""select * from " & dt.TableName & " where " & dt.Rows(i).Item("field") & "='"" & Replace(f_" & dt.Rows(i).Item("field") & ", ""'"", ""''"") &""'""" & vbCrLf
                    ' The generated code overwrites the form's dt with the lookup result.
                    strResult &= "            dt = Power.GetDataTable(sql)" & vbCrLf
                    strResult &= "" & vbCrLf
                    strResult &= "            If dt.Rows.Count > 0 Then" & vbCrLf
                    strResult += "                MessageBox.Show(""" & dt.Rows(i).Item("caption") & "不能重复！"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)" & vbCrLf
                    strResult += "                " & dt.Rows(i).Item("field") & ".Focus()" & vbCrLf
                    ' The first duplicate found stops the save. Later fields are not checked.
                    strResult &= "                Exit Sub" & vbCrLf
                    strResult &= "            End If" & vbCrLf
                End If
            Next
        End If
        If flag = "mod" Then
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("editCheckExist") = True Then
                    strResult &= "            '检查是否重复" & vbCrLf
                    ' On edit, the current record is excluded with id<> id so it does not count as
                    ' its own duplicate. The id is concatenated without quotes.
                    strResult += "            sql = ""select * from " & dt.TableName & " where id<> "" & id & "" and " & dt.Rows(i).Item("field") & "='"" & Replace(f_" & dt.Rows(i).Item("field") & ", ""'"", ""''"") &""'""" & vbCrLf
                    strResult &= "            dt = Power.GetDataTable(sql)" & vbCrLf
                    strResult &= "" & vbCrLf
                    strResult &= "            If dt.Rows.Count > 0 Then" & vbCrLf
                    strResult += "                MessageBox.Show(""" & dt.Rows(i).Item("caption") & "不能重复！"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)" & vbCrLf
                    strResult += "                " & dt.Rows(i).Item("field") & ".Focus()" & vbCrLf
                    strResult &= "                Exit Sub" & vbCrLf
                    strResult &= "            End If" & vbCrLf
                End If
            Next
        End If
        Return strResult
    End Function

End Class
