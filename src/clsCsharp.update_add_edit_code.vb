Partial Public Class clsCsharp
    ''' <summary>
    ''' Builds C# text that assigns an UPDATE statement to a variable named sql. Each row with edit
    ''' True adds one "Field=value," fragment. Type names are lowercased and matched with Like, so
    ''' "varchar", "nvarchar" and "char" all take the quoted branch. For SQL Server with a varchar
    ''' column name and an int column age, the text becomes update user set
    ''' name='"+Convert.ToString(f_name).Replace("'","''")+"',age="+f_age+"," before the last comma
    ''' is cut.
    ''' </summary>
    Private Function createUpdate() As String
        Dim i As Integer
        Dim htmlCode As String, tmp As String
        Dim key(1) As String
        htmlCode = ""
        htmlCode = htmlCode & "//--下面是update语句start--" & vbCrLf
        tmp = "sql=""update " & dt.TableName & " set "
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("edit") = True Then
                ' Only "access", "mssql" and "sql2005" add fragments; for any other databaseType
                ' the set list stays empty.
                If databaseType = "access" Then
                    If LCase(dt.Rows(i).Item("Type").ToString) Like "*char*" Or LCase(dt.Rows(i).Item("Type").ToString) Like "*text*" Then
                        ' Single quotes inside the value are doubled so the generated string
                        ' literal stays closed.
                        tmp = tmp & dt.Rows(i).Item("Field") & "='""+Convert.ToString(f_" & dt.Rows(i).Item("Field") & ").Replace(""'"",""''"")+""',"
                    ElseIf LCase(dt.Rows(i).Item("Type").ToString) Like "*date*" Then
                        ' Access date literals are wrapped in # rather than quotes.
                        tmp = tmp & dt.Rows(i).Item("Field") & "=#""+f_" & dt.Rows(i).Item("Field") & "+""#,"
                    Else
                        tmp = tmp & dt.Rows(i).Item("Field") & "=""+f_" & dt.Rows(i).Item("Field") & "+"","
                    End If
                End If
                If databaseType = "mssql" Or databaseType = "sql2005" Then
                    ' Unlike the Access branch, SQL Server dates are quoted like text.
                    If LCase(dt.Rows(i).Item("Type").ToString) Like "*char*" Or LCase(dt.Rows(i).Item("Type").ToString) Like "*date*" Or LCase(dt.Rows(i).Item("Type").ToString) Like "*text*" Then
                        tmp = tmp & dt.Rows(i).Item("Field") & "='""+Convert.ToString(f_" & dt.Rows(i).Item("Field") & ").Replace(""'"",""''"")+""',"
                    Else
                        tmp = tmp & dt.Rows(i).Item("Field") & "=""+f_" & dt.Rows(i).Item("Field") & "+"","
                    End If
                End If

            End If
        Next
        If all.isHaveKey(dt) Then
            key = all.FindKey(dt)
            ' Every fragment ends with a comma, so the last character is cut before the where
            ' clause is added.
            tmp = tmp.Substring(0, tmp.Length - 1)
            ' A second key element of "1" makes the key value quoted. The where clause reads a C#
            ' variable that has the same name as the key column.
            If key(1) = "1" Then
                htmlCode = htmlCode & tmp & " where " & key(0) & "='""+" & key(0) & "+""'"";" & vbCrLf
            Else
                htmlCode = htmlCode & tmp & " where " & key(0) & "=""+" & key(0) & ";" & vbCrLf
            End If
        Else
            ' Without a key, the statement is closed with no where clause.
            tmp = tmp.Substring(0, tmp.Length - 1)
            htmlCode = htmlCode & tmp & """;" & vbCrLf
        End If
        htmlCode = htmlCode & "//--下面是update语句end--" & vbCrLf & vbCrLf
        createUpdate = htmlCode

    End Function

    ''' <summary>
    ''' Emits a classic ASP block that reads the posted action and field values, filters text, and
    ''' on "add" runs the existence check and the insert. It then resets the form variables.
    ''' </summary>
    Public Function createAddCode() As String
        Dim i As Integer
        Dim htmlCode As String
        Dim key(1) As String
        htmlCode = ""
        key = all.FindKey(dt)

        htmlCode = "<%" & vbCrLf
        htmlCode = htmlCode & "action=REQUEST(""action"")" & vbCrLf
        ' The marker 无 from FindKey means no key, so no key variable is read.
        If key(0) <> "无" Then
            htmlCode = htmlCode & "" & key(0) & "=REQUEST(""" & key(0) & """)" & vbCrLf
        End If
        htmlCode = htmlCode & "if action<>"""" then" & vbCrLf
        htmlCode = htmlCode & "" & vbCrLf
        htmlCode = htmlCode & "'''下面是取值语句" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                htmlCode = htmlCode & "   " & dt.Rows(i).Item("Field") & "=REQUEST(""" & dt.Rows(i).Item("Field") & """)" & vbCrLf
            End If
        Next
        htmlCode = htmlCode & "'''下面是过滤语句" & vbCrLf
        ' This loop ignores the add and edit flags. Every text or char column except the primary
        ' key is filtered, and html or htmlEditorMini columns use filterContent instead of
        ' filterStr.
        For i = 0 To dt.Rows.Count - 1
            If (LCase(dt.Rows(i).Item("Type")) Like "*text*" Or LCase(dt.Rows(i).Item("Type")) Like "*char*") And dt.Rows(i).Item("Key") <> "PRI" Then
                If dt.Rows(i).Item("html") = True Or dt.Rows(i).Item("htmlEditorMini") = True Then
                    htmlCode = htmlCode & "   " & dt.Rows(i).Item("Field") & "=filterContent(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                Else
                    htmlCode = htmlCode & "   " & dt.Rows(i).Item("Field") & "=filterStr(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                End If
            End If
        Next

        htmlCode = htmlCode & "" & vbCrLf
        htmlCode = htmlCode & "   if action=""add"" then" & vbCrLf
        htmlCode = htmlCode & createCheckExist("add")
        htmlCode = htmlCode & createAdd()
        htmlCode = htmlCode & "   response.write ""<script>alert('添加成功!')</script>""" & vbCrLf
        htmlCode = htmlCode & "   end if" & vbCrLf
        htmlCode = htmlCode & "end if" & vbCrLf & vbCrLf
        ' These defaults follow the action block, so the form always starts empty. The Type value
        ' is not lowercased here, so only a lowercase "int" gets 0.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("add") = True Or dt.Rows(i).Item("edit") = True Then
                If dt.Rows(i).Item("Type") Like "*int*" Then
                    htmlCode = htmlCode & "   " & dt.Rows(i).Item("Field") & "=0" & vbCrLf
                Else
                    htmlCode = htmlCode & "   " & dt.Rows(i).Item("Field") & "=""""" & vbCrLf
                End If
            End If
        Next
        htmlCode = htmlCode & "   tmp=""add""" & vbCrLf
        htmlCode = htmlCode & "%>" & vbCrLf & vbCrLf
        createAddCode = htmlCode


    End Function
    ''' <summary>
    ''' Order matters: createRequest fills the f_ variables that the insert and update text read.
    ''' The generated code branches on a variable named flag, null for add and "mod" for edit.
    ''' </summary>
    Public Function createAddEditCode() As String
        Dim htmlCode As String
        htmlCode = ""
        htmlCode = htmlCode & createDefineVar(False)
        htmlCode = htmlCode & createRequest()
        htmlCode = htmlCode & createCheck()
        htmlCode = htmlCode & "        if (flag == null){" & vbCrLf
        ' The existence check is placed inside each branch, before the statement it guards.
        htmlCode = htmlCode & createCheckExist("add")
        htmlCode = htmlCode & createInsert()
        htmlCode = htmlCode & "          if(cls_db.ExecuteSql(sql)){" & vbCrLf
        htmlCode = htmlCode & "             lblMessage.Text = ""<font color=red>添加成功!</font>"";" & vbCrLf
        htmlCode = htmlCode & "" & createClearActive() & vbCrLf
        htmlCode = htmlCode & "          }" & vbCrLf
        htmlCode = htmlCode & "        }" & vbCrLf
        htmlCode = htmlCode & "        if (flag == ""mod""){" & vbCrLf
        htmlCode = htmlCode & createCheckExist("mod")
        htmlCode = htmlCode & createUpdate()
        htmlCode = htmlCode & "          if (cls_db.ExecuteSql(sql)){" & vbCrLf
        ' A successful edit returns to the URL held in ViewState["ReferrerUrl"], which the page
        ' must have stored earlier.
        htmlCode = htmlCode & "             Response.Redirect(ViewState[""ReferrerUrl""].ToString());" & vbCrLf
        htmlCode = htmlCode & "          }else{" & vbCrLf
        htmlCode = htmlCode & "             lblMessage.Text = ""<font color=red>出现错误!</font>"";" & vbCrLf
        htmlCode = htmlCode & "          }" & vbCrLf
        htmlCode = htmlCode & "        }" & vbCrLf
        createAddEditCode = htmlCode
    End Function
    ''' <summary>
    ''' Generates code for a table that holds a single record. It selects the whole table, inserts
    ''' when no row comes back and otherwise updates.
    ''' </summary>
    Public Function createEditCode() As String
        Dim htmlCode As String
        htmlCode = ""
        htmlCode = htmlCode & createDefineVar(False)
        htmlCode = htmlCode & createRequest()
        htmlCode = htmlCode & createCheck()


        ' The generated code reuses dt and sql as C# variables, so the page must declare both.
        htmlCode = htmlCode & "sql = ""select * from " & dt.TableName & """;" & vbCrLf
        htmlCode = htmlCode & "dt = cls_db.GetDataTable(sql);" & vbCrLf
        htmlCode = htmlCode & "if(dt.Rows.Count==0){" & vbCrLf
        htmlCode = htmlCode & createCheckExist("add")
        htmlCode = htmlCode & createInsert()
        htmlCode = htmlCode & "          if (cls_db.ExecuteSql(sql)){" & vbCrLf
        htmlCode = htmlCode & "              lblMessage.Text = ""<font color=red>添加成功!</font>"";" & vbCrLf
        htmlCode = htmlCode & "          }else{" & vbCrLf
        htmlCode = htmlCode & "              lblMessage.Text = ""<font color=red>出现错误!</font>"";" & vbCrLf
        htmlCode = htmlCode & "          }" & vbCrLf
        htmlCode = htmlCode & "}else{" & vbCrLf
        htmlCode = htmlCode & createCheckExist("mod")
        htmlCode = htmlCode & createUpdate()
        htmlCode = htmlCode & "          if (cls_db.ExecuteSql(sql)){" & vbCrLf
        htmlCode = htmlCode & "              lblMessage.Text = ""<font color=red>修改成功!</font>"";" & vbCrLf
        htmlCode = htmlCode & "          }else{" & vbCrLf
        htmlCode = htmlCode & "              lblMessage.Text = ""<font color=red>出现错误!</font>"";" & vbCrLf
        htmlCode = htmlCode & "          }" & vbCrLf
        htmlCode = htmlCode & "}" & vbCrLf
        createEditCode = htmlCode
    End Function

    Public Function CreateEdit() As String

    End Function

End Class
