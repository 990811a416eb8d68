Partial Public Class clsCsharp


    ''' <summary>
    ''' Emits classic ASP VBScript that opens the matching record through ADODB, deletes any
    ''' uploaded picture or video files named in its columns, and then deletes the record.
    ''' </summary>
    Private Function createDel() As String
        Dim i As Integer
        Dim i_del As String = ""
        Dim findkeylist(1) As String
        findkeylist = all.FindKey(dt)
        i_del = "   //--下面是del语句start--" & vbCrLf
        ' Unless the first FindKey entry equals the marker compared here, the query filters on
        ' that key column. A second entry of "1" wraps the key value in quotes as a string
        ' literal; any other value concatenates it unquoted. With the marker, the query takes the
        ' first row of the table.
        If findkeylist(0) <> "无" Then
            If findkeylist(1) = "1" Then
                i_del = i_del + "   sql = ""select  * from " + dt.TableName + " where " + findkeylist(0) + "='""&" + findkeylist(0) + "&""'""" & vbCrLf
            Else
                i_del = i_del + "   sql = ""select  * from " + dt.TableName + " where " + findkeylist(0) + "=""&" + findkeylist(0) + vbCrLf
            End If
        Else
            i_del = i_del + "   sql = ""select top 1 * from " + dt.TableName + """" & vbCrLf
        End If

        i_del += "    Set rsd = Server.CreateObject(""ADODB.RecordSet"")" & vbCrLf
        i_del += "    rsd.Open sql,conn,1,3" & vbCrLf
        i_del += "    If Not rsd.EOF Then" & vbCrLf
        ' Each row flagged upload adds a block that deletes ../uppic/<value>, and each row flagged
        ' uploadVedio adds one that deletes ../Video/<value>. A row with both flags gets both
        ' blocks, and each delete runs only if the file exists.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("upload") = True Then
                i_del += "         sFileName = Server.MapPath(""../uppic/"" & Trim(rsd(""" & dt.Rows(i)("Field") & """)))" & vbCrLf
                i_del += "         '''删除图片" & vbCrLf
                i_del += "         set fdel = CreateObject(""Scripting.FileSystemObject"")" & vbCrLf
                i_del += "         If fdel.FileExists(sFileName) Then" & vbCrLf
                i_del += "         fdel.DeleteFile(sFileName)" & vbCrLf
                i_del += "         End If" & vbCrLf
                i_del += "         set fdel = Nothing" & vbCrLf & vbCrLf
            End If

            If dt.Rows(i)("uploadVedio") = True Then
                i_del += "         sFileName = Server.MapPath(""../Video/"" & Trim(rsd(""" & dt.Rows(i)("Field") & """)))" & vbCrLf
                i_del += "         '''删除图片" & vbCrLf
                i_del += "         set fdel = CreateObject(""Scripting.FileSystemObject"")" & vbCrLf
                i_del += "         If fdel.FileExists(sFileName) Then" & vbCrLf
                i_del += "         fdel.DeleteFile(sFileName)" & vbCrLf
                i_del += "         End If" & vbCrLf
                i_del += "         set fdel = Nothing" & vbCrLf & vbCrLf
            End If
        Next

        ' The record delete is emitted inside the EOF check, so no delete is attempted when no
        ' record matched.
        i_del += "    rsd.Delete()" & vbCrLf
        i_del += "    rsd.Update()" & vbCrLf
        i_del += "    End If" & vbCrLf
        i_del += "    Set rsd = Nothing" & vbCrLf
        i_del += "   //--下面是del语句end--" & vbCrLf

        Return i_del
    End Function

    ''' <summary>
    ''' Emits C# validation for rows whose js flag is set. Each failed check sets lblMessage and
    ''' returns, so the first failing field, in dt row order, is the one reported. One field can
    ''' receive several checks.
    ''' </summary>
    Public Function createCheck() As String
        Dim i As Integer
        Dim i_check As String = ""
        i_check += "        //--下面是检查字段是否输入正确的语句start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("js") = True Then
                ' jsnull adds an empty-string check before the type checks, so an empty value is
                ' reported as missing rather than as badly formatted.
                If dt.Rows(i)("jsnull") = True Then
                    i_check += "        if (f_" & dt.Rows(i)("Field") + "==""""){" & vbCrLf
                    i_check += "           lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "不能为空!</font>"";" & vbCrLf
                    i_check += "           return;" & vbCrLf
                    i_check += "        }" & vbCrLf
                End If

                ' Numeric checking applies only when the type is exactly "int" or "bigint"; the
                ' date check below matches any type containing "date", ignoring case, such as
                ' datetime or smalldatetime.
                If dt.Rows(i)("type") = "int" Or dt.Rows(i)("type") = "bigint" Then
                    i_check += "        if(!cls_db.IsNumeric(f_" & dt.Rows(i)("Field") + ")){" & vbCrLf
                    i_check += "           lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "只能输入数值!</font>"";" & vbCrLf
                    i_check += "           return;" & vbCrLf
                    i_check += "        }" & vbCrLf
                End If

                If dt.Rows(i)("type").ToString().ToLower() Like "*date*" Then
                    i_check += "        if(!cls_db.IsDateTime(f_" & dt.Rows(i)("Field") + ")){" & vbCrLf
                    i_check += "           lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "日期格式不正确!</font>"";" & vbCrLf
                    i_check += "           return;" & vbCrLf
                    i_check += "        }" & vbCrLf
                End If
            End If
        Next
        i_check += "        //--下面是检查字段是否输入正确的语句end--" & vbCrLf & vbCrLf
        Return i_check
    End Function

    ''' <summary>
    ''' Emits duplicate checks for insert ("add", rows with addCheckExist) or update ("mod", rows
    ''' with editCheckExist). Any other flag returns an empty string.
    ''' </summary>
    Public Function createCheckExist(ByVal flag As String) As String
        Dim i As Integer
        Dim i_checkExist As String = ""
        If flag = "add" Then
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("addCheckExist") = True Then
                    i_checkExist += "            //检查是否重复" & vbCrLf
                    ' The user's value is quoted with single quotes doubled. The generated code
                    ' stores the query result in dt and stops with a message if any row is found.
                    i_checkExist += "            sql = ""select * from " + dt.TableName + " where " & dt.Rows(i)("field") & "='"" + f_" & dt.Rows(i)("field") & ".Replace(""'"", ""''"")+""'"";" & vbCrLf
                    i_checkExist += "            dt = cls_db.GetDataTable(sql);" & vbCrLf
                    i_checkExist += vbCrLf
                    i_checkExist += "            if (dt.Rows.Count > 0){" & vbCrLf
                    i_checkExist += "                lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "不能重复，请重新输入!</font>"";" & vbCrLf
                    i_checkExist += "                return;" & vbCrLf
                    i_checkExist += "            }" & vbCrLf
                End If
            Next
        End If

        If flag = "mod" Then
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("editCheckExist") = True Then
                    i_checkExist += "            //检查是否重复" & vbCrLf
                    ' For updates, id<> excludes the record being edited, so keeping its own value
                    ' does not count as a duplicate. The id is concatenated unquoted, so it must
                    ' be numeric in the generated page.
                    i_checkExist += "            sql = ""select * from " + dt.TableName + " where id<> "" + id + "" and " & dt.Rows(i)("field") & "='"" + f_" & dt.Rows(i)("field") & ".Replace(""'"", ""''"")+""'"";" & vbCrLf
                    i_checkExist += "            dt = cls_db.GetDataTable(sql);" & vbCrLf
                    i_checkExist += vbCrLf
                    i_checkExist += "            if (dt.Rows.Count > 0){" & vbCrLf
                    i_checkExist += "                lblMessage.Text = ""<font color=red>" & dt.Rows(i)("caption") & "不能重复，请重新输入!</font>"";" & vbCrLf
                    i_checkExist += "                return;" & vbCrLf
                    i_checkExist += "            }" & vbCrLf
                End If
            Next
        End If
        Return i_checkExist
    End Function

    ''' <summary>
    ''' Emits code that clears the form controls after a save. Only textbox rows shown on the form
    ''' get a line: HTML editors are cleared through .Value, and plain text boxes through .Text.
    ''' Other edit types produce nothing.
    ''' </summary>
    Public Function createClearActive() As String
        Dim i As Integer
        Dim i_clearActiveControl As String = ""
        i_clearActiveControl += "//--下面是生成清空控件语句start--" & vbCrLf
        Dim controlName As String
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                controlName = dt.Rows(i)("EditType").ToString()
                Select Case controlName
                    Case "textbox"
                        If dt.Rows(i)("html") = True Then
                            i_clearActiveControl += "   " + dt.Rows(i)("Field") + ".Value ="""";" & vbCrLf
                        Else
                            i_clearActiveControl += "   " + dt.Rows(i)("Field") + ".Text ="""";" & vbCrLf
                        End If
                End Select
            End If
        Next
        i_clearActiveControl += "//--下面是生成清空控件语句end--" & vbCrLf & vbCrLf
        Return i_clearActiveControl
    End Function

    ''' <summary>
    ''' Emits one string f_Field = ""; declaration for each dt row. Every branch writes the same
    ''' line, so the output depends only on the rows, not on flag or Type.
    ''' </summary>
    Public Function createDefineVar(ByVal flag As Boolean) As String
        Dim i As Integer
        Dim defineVar As String = ""
        defineVar += "//--下面是定义变量start--" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If flag = True Then
                If dt.Rows(i)("Type") = "*varchar*" Or dt.Rows(i)("Type") = "*char*" Then
                    defineVar += "        string f_" + dt.Rows(i)("Field") + "="""";" & vbCrLf
                Else
                    defineVar += "        string f_" + dt.Rows(i)("Field") + "="""";" & vbCrLf
                End If
            Else
                defineVar += "        string f_" + dt.Rows(i)("Field") + "="""";" & vbCrLf
            End If
        Next
        defineVar += "//--下面是定义变量end--" & vbCrLf & vbCrLf

        Return defineVar
    End Function

    ''' <summary>
    ''' Builds a C# statement that assigns an INSERT to sql, with one column for each row flagged
    ''' add. Each value is either the fixed addValue text or concatenated code that reads f_Field at
    ''' run time.
    ''' </summary>
    Private Function createInsert() As String
        Dim i As Integer
        Dim i_insert As String = ""
        i_insert += "//--下面是insert语句start--" & vbCrLf

        Dim strField As String = ""
        Dim strValue As String = ""

        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Then
                strField += dt.Rows(i)("Field") + ","
                ' Character and text types are single-quoted, and user input has its quotes
                ' doubled; a non-empty addValue is inserted verbatim inside the quotes.
                If LCase(dt.Rows(i)("Type")) Like "*char*" Or LCase(dt.Rows(i)("Type")) Like "*text*" Then
                    If dt.Rows(i)("addValue") <> "" Then
                        strValue += "'" + dt.Rows(i)("addValue") + "',"
                    Else
                        strValue += "'""+f_" + dt.Rows(i)("Field") + ".Replace(""'"", ""''"")+""',"
                    End If
                Else
                    ' Other types depend on databaseType. A datetime is wrapped in # for Access
                    ' and in single quotes for the SQL Server variants, and any other type is
                    ' concatenated unquoted. In these cases a non-empty addValue is used verbatim
                    ' without quotes.
                    Select Case databaseType
                        Case "access"
                            If LCase(dt.Rows(i)("Type")) Like "*datetime*" Then
                                If dt.Rows(i)("addValue") <> "" Then
                                    strValue += "" + dt.Rows(i)("addValue") + ","
                                Else
                                    strValue += "#""+f_" + dt.Rows(i)("Field") + "+""#,"
                                End If
                            Else
                                If dt.Rows(i)("addValue") <> "" Then
                                    strValue += "" + dt.Rows(i)("addValue") + ","
                                Else
                                    strValue += """+f_" + dt.Rows(i)("Field") + "+"","
                                End If
                            End If
                        Case "mssql"
                            If LCase(dt.Rows(i)("Type")) Like "*datetime*" Then
                                If dt.Rows(i)("addValue") <> "" Then
                                    strValue += "" + dt.Rows(i)("addValue") + ","
                                Else
                                    strValue += "'""+f_" + dt.Rows(i)("Field") + ".Replace(""'"", ""''"")+""',"
                                End If
                            Else
                                If dt.Rows(i)("addValue") <> "" Then
                                    strValue += "" + dt.Rows(i)("addValue") + ","
                                Else
                                    strValue += """+f_" + dt.Rows(i)("Field") + "+"","
                                End If
                            End If
                        Case "sql2005"
                            If LCase(dt.Rows(i)("Type")) Like "*datetime*" Then
                                If dt.Rows(i)("addValue") <> "" Then
                                    strValue += "" + dt.Rows(i)("addValue") + ","
                                Else
                                    strValue += "'""+f_" + dt.Rows(i)("Field") + ".Replace(""'"", ""''"")+""',"
                                End If
                            Else
                                If dt.Rows(i)("addValue") <> "" Then
                                    strValue += "" + dt.Rows(i)("addValue") + ","
                                Else
                                    strValue += """+f_" + dt.Rows(i)("Field") + "+"","
                                End If
                            End If
                    End Select
                End If
            End If
        Next

        ' Removes the trailing comma from each list. For name (varchar) and age (int) on mssql,
        ' the result is sql="insert into T(name,age) values ('"+f_name.Replace("'",
        ' "''")+"',"+f_age+")";
        If strField.Length > 0 Then strField = strField.Substring(0, strField.Length - 1)
        If strValue.Length > 0 Then strValue = strValue.Substring(0, strValue.Length - 1)

        i_insert = i_insert + "sql=""insert into " + dt.TableName + "(" + strField + ") values (" + strValue + ")"";" & vbCrLf
        i_insert += "//--下面是insert语句end--" & vbCrLf & vbCrLf
        Return i_insert
    End Function

End Class
