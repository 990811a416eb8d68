Partial Public Class clsAsp

    ''' <summary>
    ''' Builds the ASP block for an add-only page as one VBScript string. Form values are read and
    ''' filtered only when the request carries an action, and the insert runs only for action "add".
    ''' Every field variable is then reset, so the page always ends in add mode.
    ''' </summary>
    Public Function createAddCode() As String
        Dim str As String = ""
        Dim keyInfo(1) As String
        ' keyInfo(0) is used as the key field name and is compared with the "无" marker. keyInfo(1)
        ' is not used in this method.
        keyInfo = all.FindKey(dt)
        str = "<%" & vbCrLf
        str = str & "action=REQUEST(""action"")" & vbCrLf
        ' The key variable is read outside the action test, so it is set on every request whenever
        ' a key field exists.
        If keyInfo(0) <> "无" Then
            str = str & "" & keyInfo(0) & "=REQUEST(""" & keyInfo(0) & """)" & vbCrLf
        End If
        str = str & "if action<>"""" then" & vbCrLf
        str = str & "" & vbCrLf
        str = str & "'''下面是取值语句" & vbCrLf
        Dim i As Integer
        ' Each row with add or edit set becomes a VBScript variable named after its Field and
        ' filled from the request value of the same name. createCheckExist and createAdd later
        ' refer to these variables by name.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Or dt.Rows(i)("edit") = True Then
                str += "   " + dt.Rows(i)("Field") + "=REQUEST(""" + dt.Rows(i)("Field") + """)" + vbCrLf
            End If
        Next


        str = str & "'''下面是过滤语句" & vbCrLf

        For i = 0 To dt.Rows.Count - 1

            ' Only text and character types are filtered, and the primary-key row is skipped. The
            ' type is lowercased first, so "NVARCHAR(50)" matches "*char*".
            If (LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*") And dt.Rows(i)("Key") <> "PRI" Then
                ' Rows marked html or htmlEditorMini go through filterContent and the rest through
                ' filterStr. Both are VBScript functions that the generated page must supply.
                If dt.Rows(i)("html") = True Or dt.Rows(i)("htmlEditorMini") = True Then
                    str += "   " + dt.Rows(i)("Field") + "=filterContent(" + dt.Rows(i)("Field") + ")" + vbCrLf
                Else
                    str += "   " + dt.Rows(i)("Field") + "=filterStr(" + dt.Rows(i)("Field") + ")" + vbCrLf
                End If
            End If
        Next


        str = str & "" & vbCrLf
        str = str & "   if action=""add"" then" & vbCrLf
        ' The duplicate check must come before the insert, because a match ends the response
        ' before createAdd's code is reached.
        str = str & createCheckExist()   '创建检测是否存在的语句
        str = str & createAdd()
        str = str & "   response.write ""<script>alert('添加成功!')</script>""" & vbCrLf
        str = str & "   end if" & vbCrLf
        str = str & "end if" & vbCrLf & vbCrLf


        ' This reset sits after the closing end if, so it runs on every request, including right
        ' after a successful insert, and leaves the form fields empty. Unlike the filter loop,
        ' this test does not lowercase the type: "int" or "bigint" gives 0, and anything not
        ' matching "*int*" gives an empty string.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Or dt.Rows(i)("edit") = True Then
                If dt.Rows(i)("Type") Like "*int*" Then
                    str += "   " + dt.Rows(i)("Field") + "=0" + vbCrLf
                Else
                    str += "   " + dt.Rows(i)("Field") + "=""""" + vbCrLf
                End If
            End If
        Next
        str = str & "   tmp=""add""" & vbCrLf
        str = str & "%>" & vbCrLf & vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' Builds the ASP block for an edit page. A posted action "mod" saves the record through
    ''' createSave, and every request then reloads the record named by the key so the form shows its
    ''' current values.
    ''' </summary>
    Public Function createEditCode() As String
        Dim str As String = ""
        Dim keyInfo(1) As String
        keyInfo = all.FindKey(dt)
        str = "<%" & vbCrLf
        str = str & "action=REQUEST(""action"")" & vbCrLf
        str = str & "flag=REQUEST(""flag"")" & vbCrLf
        If keyInfo(0) <> "无" Then
            str = str & "" & keyInfo(0) & "=REQUEST(""" & keyInfo(0) & """)" & vbCrLf
        End If
        str = str & "if action<>"""" then" & vbCrLf
        str = str & "" & vbCrLf
        str = str & "'''下面是取值语句" & vbCrLf
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Or dt.Rows(i)("edit") = True Then
                str += "   " + dt.Rows(i)("Field") + "=REQUEST(""" + dt.Rows(i)("Field") + """)" + vbCrLf
            End If
        Next

        str = str & "'''下面是过滤语句" & vbCrLf

        For i = 0 To dt.Rows.Count - 1

            If (LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*") And dt.Rows(i)("Key") <> "PRI" Then
                If dt.Rows(i)("html") = True Or dt.Rows(i)("htmlEditorMini") = True Then
                    str += "   " + dt.Rows(i)("Field") + "=filterContent(" + dt.Rows(i)("Field") + ")" + vbCrLf
                Else
                    str += "   " + dt.Rows(i)("Field") + "=filterStr(" + dt.Rows(i)("Field") + ")" + vbCrLf
                End If
            End If
        Next
        str = str & "" & vbCrLf
        ' The record is saved before it is read again below, so the reloaded fields show the
        ' stored values.
        str = str & "   if action=""mod"" then" & vbCrLf
        str = str & createSave()
        str = str & "   url=request(""url"")" & vbCrLf
        ' The page redirects to the posted url only when goUrl is True. Otherwise it falls through
        ' and reloads the record.
        If goUrl = True Then
            str = str & "   response.Redirect(url)" & vbCrLf
        End If
        str = str & "   end if" & vbCrLf
        str = str & "end if" & vbCrLf & vbCrLf
        str = str & "'''读取记录信息" & vbCrLf
        If keyInfo(0) <> "无" Then
            ' A second element of "1" means the key is quoted. With key id and table news this
            ' yields sql="select * from news where id='"&replace(id,"'","''")&"'". Any other value
            ' wraps the key in clng instead, giving ... where id="&clng(id).
            If keyInfo(1) = "1" Then
                str = str & "   sql=""select * from " & dt.TableName & " where " & keyInfo(0) & "='""&replace(" & keyInfo(0) & ",""'"",""''"")&""'""" & vbCrLf
            Else
                str = str & "   sql=""select top 1 * from " & dt.TableName & " where " & keyInfo(0) & "=""&clng(" & keyInfo(0) & ")" & vbCrLf

            End If
        Else
            ' Without a key field, the page opens the first row of the table.
            str = str & "   sql=""select top 1 * from " & dt.TableName & """" & vbCrLf
        End If

        ' Cursor type 1 and lock type 1 are ADO's keyset cursor and read-only lock, which is
        ' enough for reading the values.
        str = str & "   rs.open sql,conn,1,1" & vbCrLf
        str = str & "   tmp=""mod""" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            ' Rows with EditType "showValue" are loaded here even though they are never read from
            ' the request. They can be displayed but are not posted back.
            If dt.Rows(i)("add") = True Or dt.Rows(i)("edit") = True Or dt.Rows(i)("EditType") = "showValue" Then
                str += "   " + dt.Rows(i)("Field") + "=rs(""" + dt.Rows(i)("Field") + """)" + vbCrLf
            End If
        Next
        
        str = str & "   rs.close" & vbCrLf
        ' The referrer is captured so the edit form can post it back as url, which the mod branch
        ' then uses for its redirect.
        str = str & "   url = request.ServerVariables(""HTTP_REFERER"")" & vbCrLf
        str = str & "%>" & vbCrLf & vbCrLf

        Return str
    End Function

    ''' <summary>
    ''' Combines the add and edit blocks in one page. The action decides whether to insert or to
    ''' save, and a flag of "edit" decides whether the form is filled from the stored record or
    ''' reset to blank defaults.
    ''' </summary>
    Public Function createAddEditCode() As String
        Dim str As String = ""
        Dim keyInfo(1) As String
        keyInfo = all.FindKey(dt)

        str = "<%" & vbCrLf
        str = str & "action=REQUEST(""action"")" & vbCrLf
        str = str & "flag=REQUEST(""flag"")" & vbCrLf
        If keyInfo(0) <> "无" Then
            str = str & "" & keyInfo(0) & "=REQUEST(""" & keyInfo(0) & """)" & vbCrLf
        End If
        str = str & "if action<>"""" then" & vbCrLf
        str = str & "" & vbCrLf
        str = str & "'''下面是取值语句" & vbCrLf
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Or dt.Rows(i)("edit") = True Then
                str += "   " + dt.Rows(i)("Field") + "=REQUEST(""" + dt.Rows(i)("Field") + """)" + vbCrLf
            End If
        Next

        str = str & "'''下面是过滤语句" & vbCrLf

        For i = 0 To dt.Rows.Count - 1

            If (LCase(dt.Rows(i)("Type")) Like "*text*" Or LCase(dt.Rows(i)("Type")) Like "*char*") And dt.Rows(i)("Key") <> "PRI" Then
                If dt.Rows(i)("html") = True Or dt.Rows(i)("htmlEditorMini") = True Then
                    str += "   " + dt.Rows(i)("Field") + "=filterContent(" + dt.Rows(i)("Field") + ")" + vbCrLf
                Else
                    str += "   " + dt.Rows(i)("Field") + "=filterStr(" + dt.Rows(i)("Field") + ")" + vbCrLf
                End If
            End If
        Next

        str = str & "" & vbCrLf
        str = str & "   if action=""add"" then" & vbCrLf
        str = str & createCheckExist()   '创建检测是否存在的语句
        str = str & createAdd()
        str = str & "   response.write ""<script>alert('添加成功!')</script>""" & vbCrLf
        str = str & "   end if" & vbCrLf
        str = str & "   if action=""mod"" then" & vbCrLf
        str = str & createSave()
        str = str & "   url=request(""url"")" & vbCrLf
        ' Unlike createEditCode, a saved record always redirects here, without checking goUrl.
        str = str & "   response.Redirect(url)" & vbCrLf
        str = str & "   end if" & vbCrLf
        str = str & "end if" & vbCrLf & vbCrLf
        str = str & "'''读取记录信息" & vbCrLf
        ' Only a request with flag "edit" loads the record. Any other flag falls to the else
        ' branch and starts a new entry.
        str = str & "if flag=""edit"" then" & vbCrLf
        If keyInfo(0) <> "无" Then
            If keyInfo(1) = "1" Then
                str = str & "   sql=""select * from " & dt.TableName & " where " & keyInfo(0) & "='""&replace(" & keyInfo(0) & ",""'"",""''"")&""'""" & vbCrLf
            Else
                str = str & "   sql=""select top 1 * from " & dt.TableName & " where " & keyInfo(0) & "=""&clng(" & keyInfo(0) & ")" & vbCrLf

            End If
        Else
            str = str & "   sql=""select top 1 * from " & dt.TableName & """" & vbCrLf
        End If

        str = str & "   rs.open sql,conn,1,1" & vbCrLf
        str = str & "   tmp=""mod""" & vbCrLf
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("add") = True Or dt.Rows(i)("edit") = True Or dt.Rows(i)("EditType") = "showValue" Then
                str += "   " + dt.Rows(i)("Field") + "=rs(""" + dt.Rows(i)("Field") + """)" + vbCrLf
            End If
        Next
        str = str & "   rs.close" & vbCrLf
        str = str & "   url = request.ServerVariables(""HTTP_REFERER"")" & vbCrLf
        str = str & "else" & vbCrLf


        For i = 0 To dt.Rows.Count - 1
            ' This reset also covers showValue rows, which the reset in createAddCode leaves
            ' unset.
            If dt.Rows(i)("add") = True Or dt.Rows(i)("edit") = True Or dt.Rows(i)("EditType") = "showValue" Then
                If dt.Rows(i)("Type") Like "*int*" Then
                    str += "   " + dt.Rows(i)("Field") + "=0" + vbCrLf
                Else
                    str += "   " + dt.Rows(i)("Field") + "=""""" + vbCrLf
                End If
            End If
        Next
        str = str & "   tmp=""add""" & vbCrLf
        str = str & "end if" & vbCrLf
        str = str & "%>" & vbCrLf & vbCrLf

        Return str
    End Function


End Class
