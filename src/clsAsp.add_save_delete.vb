Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class clsAsp
    ''' <summary>
    ''' Writes the VBScript that inserts one row through an ADO recordset. It opens the table with
    ''' lock type 3 (optimistic), calls AddNew, assigns every add field and then calls Update. The
    ''' select with top 1 only supplies an updatable recordset; the new row does not depend on which
    ''' row it returns.
    ''' </summary>
    Private Function createAdd() As String
        Dim str As String = ""
        str = "   '''--下面是add语句start--" & vbNewLine
        str = str & "   sql = ""select top 1 * from " & dt.TableName & """" & vbNewLine
        str = str & "   rs.Open sql,conn,1,3" & vbNewLine
        str = str & "   rs.AddNew" & vbNewLine
        For m As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(m).Item("add") = True Then
                ' A non-empty addValue replaces the posted value. For char or text types it is
                ' written as a quoted string literal, and otherwise as a bare VBScript expression.
                ' For example, addValue "now()" on a datetime field gives rs("addtime")=now().
                If dt.Rows(m).Item("addValue") <> "" Then
                    If LCase(dt.Rows(m).Item("Type")) Like "*char*" Or LCase(dt.Rows(m).Item("Type")) Like "*text*" Then
                        str = str & "   rs(""" & dt.Rows(m).Item("Field") & """)=""" & dt.Rows(m).Item("addValue") & """" & vbNewLine
                    Else
                        str = str & "   rs(""" & dt.Rows(m).Item("Field") & """)=" & dt.Rows(m).Item("addValue") & vbNewLine
                    End If
                Else
                    ' With no addValue, the field takes the variable of the same name, which the
                    ' caller's code must already have read from the request.
                    str = str & "   rs(""" & dt.Rows(m).Item("Field") & """)=" & dt.Rows(m).Item("Field") & vbNewLine
                End If
            End If
        Next
        str = str & "   rs.Update" & vbNewLine
        str = str & "   rs.Close" & vbNewLine

        str = str & "   '''--下面是add语句end--" & vbNewLine

        Return str
    End Function
    ''' <summary>
    ''' Writes the VBScript that updates the record selected by the key. It opens the record with an
    ''' updatable lock, assigns each edit field from the variable of the same name and calls Update.
    ''' With no key field, the first row of the table is the one changed.
    ''' </summary>
    Private Function createSave() As String
        Dim td As String = ""
        Dim ArringName(1) As String
        ArringName = all.FindKey(dt)
        td = "   '''--下面是save语句start--" & vbNewLine
        If ArringName(0) <> "无" Then
            ' Key quoting follows FindKey's second element, as in the edit page: "1" gives a
            ' quoted string with its single quotes doubled, and anything else gives a clng number.
            If ArringName(1) = "1" Then
                td = td & "   sql = ""select top 1 * from " & dt.TableName & " where " & ArringName(0) & "='""&replace(" & ArringName(0) & ",""'"",""''"")&""'""" & vbNewLine
            Else
                td = td & "   sql = ""select top 1 * from " & dt.TableName & " where " & ArringName(0) & "=""&clng(" & ArringName(0) & ")" & vbNewLine
            End If
        Else
            td = td & "   sql = ""select top 1 * from " & dt.TableName & """" & vbNewLine
        End If
        td = td & "   rs.Open sql,conn,1,3" & vbNewLine
        For m As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(m).Item("edit") = True Then
                td = td & "   rs(""" & dt.Rows(m).Item("Field") & """)=" & dt.Rows(m).Item("Field") & vbNewLine
            End If
        Next
        td = td & "   rs.Update" & vbNewLine
        td = td & "   rs.Close" & vbNewLine
        td = td & "   '''--下面是save语句end--" & vbNewLine
        Return td
    End Function
    ''' <summary>
    ''' Writes the VBScript that deletes the record selected by the key, together with any files
    ''' named in its upload fields. Both createDataList and createDatagrid place this text at their
    ''' {delcode} placeholder.
    ''' </summary>
    Public Function createDel() As String
        Dim td As String = ""
        Dim ArringName(1) As String
        ArringName = all.FindKey(dt)

        td = "   '''--下面是del语句start--" & vbNewLine
        If ArringName(0) <> "无" Then
            If ArringName(1) = "1" Then
                td = td & "   sql = ""select  * from " & dt.TableName & " where " & ArringName(0) & "='""&replace(" & ArringName(0) & ",""'"",""''"")&""'""" & vbNewLine
            Else
                td = td & "   sql = ""select  * from " & dt.TableName & " where " & ArringName(0) & "=""&clng(" & ArringName(0) & ")" & vbNewLine
            End If
        Else
            td = td & "   sql = ""select top 1 * from " & dt.TableName & """" & vbNewLine
        End If
        ' The delete uses its own recordset, rsd, so any rs the page has open elsewhere is left
        ' alone.
        td = td & "    Set rsd = Server.CreateObject(""ADODB.RecordSet"")" & vbNewLine
        td = td & "    rsd.Open sql,conn,1,3" & vbNewLine
        ' When the key matches no row, nothing is deleted and no file is touched.
        td = td & "    If Not rsd.EOF Then" & vbNewLine

        ' The files are deleted before the row, because their names are read from the row's own
        ' fields. Fields marked upload map to ../uppic/ and fields marked uploadVedio map to
        ' ../Video/. A row marked both writes two removals.
        For m As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(m).Item("upload") = True Then
                td = td & "         sFileName = Server.MapPath(""../uppic/"" & Trim(rsd(""" & dt.Rows(m).Item("Field") & """)))" & vbNewLine
                td = td & "         '''删除图片" & vbNewLine
                td = td & "         set fdel = CreateObject(""Scripting.FileSystemObject"")" & vbNewLine
                ' FileExists is checked before DeleteFile, so a missing file does not stop the
                ' page.
                td = td & "         If fdel.FileExists(sFileName) Then" & vbNewLine
                td = td & "         fdel.DeleteFile(sFileName)" & vbNewLine
                td = td & "         End If" & vbNewLine
                td = td & "         set fdel = Nothing" & vbNewLine & vbNewLine
            End If
            If dt.Rows(m).Item("uploadVedio") = True Then
                td = td & "         sFileName = Server.MapPath(""../Video/"" & Trim(rsd(""" & dt.Rows(m).Item("Field") & """)))" & vbNewLine
                td = td & "         '''删除图片" & vbNewLine
                td = td & "         set fdel = CreateObject(""Scripting.FileSystemObject"")" & vbNewLine
                td = td & "         If fdel.FileExists(sFileName) Then" & vbNewLine
                td = td & "         fdel.DeleteFile(sFileName)" & vbNewLine
                td = td & "         End If" & vbNewLine
                td = td & "         set fdel = Nothing" & vbNewLine & vbNewLine
            End If
        Next
        td = td & "    rsd.Delete()" & vbNewLine
        td = td & "    rsd.Update()" & vbNewLine
        td = td & "    End If" & vbNewLine
        td = td & "    Set rsd = Nothing" & vbNewLine
        td = td & "   '''--下面是del语句end--" & vbNewLine

        Return td
    End Function
    ''' <summary>
    ''' Writes one duplicate test for each field marked addCheckExist. Each test queries the table
    ''' for the posted value. On a match it shows an alert naming the Caption, steps the browser
    ''' back and ends the response, so no later statement of the page runs.
    ''' </summary>
    Public Function createCheckExist() As String
        Dim td As String = ""
        td = "   '''生成检查重复代码" & vbNewLine
        For m As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(m).Item("addCheckExist") = True Then
                ' Char and text types are compared as quoted strings, and any other type is
                ' compared as a bare value.
                If LCase(dt.Rows(m).Item("Type")) Like "*text*" Or LCase(dt.Rows(m).Item("Type")) Like "*char*" Then
                    td = td & "   sql=""select * from " & dt.TableName & " where " & dt.Rows(m).Item("Field") & "='"" & " & dt.Rows(m).Item("Field") & "&""'""" & vbNewLine
                Else
                    td = td & "   sql=""select * from " & dt.TableName & " where " & dt.Rows(m).Item("Field") & "="" & " & dt.Rows(m).Item("Field") & vbNewLine
                End If
                td = td & "   rs.open sql, conn, 1, 1" & vbNewLine
                td = td & "   If Not rs.eof Then" & vbNewLine
                td = td & "      response.write(""<SCRIPT>alert('" & dt.Rows(m).Item("Caption") & "重复了!');history.go(-1);</SCRIPT>"")" & vbNewLine
                td = td & "      response.end()" & vbNewLine
                td = td & "   End If" & vbNewLine
                ' rs is closed after each test so that the next test, and createAdd after them,
                ' can open it again.
                td = td & "   rs.close()" & vbNewLine & vbNewLine
            End If
        Next
        Return td
    End Function
    ''' <summary>
    ''' Builds an insert statement as a VBScript string assignment rather than as recordset code.
    ''' Field names and value expressions are collected in two lists in the same order, so each
    ''' value lines up with its column.
    ''' </summary>
    Public Function createInsert() As String
        Dim td As String = ""
        td = td & "'''--下面是insert语句start--" & vbNewLine
        Dim strs As String = ""
        Dim strvalue As String = ""
        For m As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(m).Item("add") = True Then
                strs = strs & dt.Rows(m).Item("Field") & ","
                ' A char or text addValue is embedded as a quoted SQL literal. Without an
                ' addValue, the posted variable is concatenated in between single quotes.
                If LCase(dt.Rows(m).Item("Type")) Like "*char*" Or LCase(dt.Rows(m).Item("Type")) Like "*text*" Then
                    If dt.Rows(m).Item("addValue") <> "" Then
                        strvalue = strvalue & "'" & dt.Rows(m).Item("addValue") & "',"
                    Else
                        strvalue = strvalue & "'""&" & dt.Rows(m).Item("Field") & "&""',"
                    End If
                Else
                    ' Only when databaseType is "access" is a datetime value wrapped in # signs.
                    ' For any other database, a non-text value is concatenated without quotes.
                    If databaseType = "access" Then
                        If LCase(dt.Rows(m).Item("Type")) Like "*datetime*" Then
                            If dt.Rows(m).Item("addValue") <> "" Then
                                strvalue = strvalue & "" & dt.Rows(m).Item("addValue") & ","
                            Else
                                strvalue = strvalue & "#""&" & dt.Rows(m).Item("Field") & "&""#,"
                            End If
                        Else
                            If dt.Rows(m).Item("addValue") <> "" Then
                                strvalue = strvalue & "" & dt.Rows(m).Item("addValue") & ","
                            Else
                                strvalue = strvalue & """&" & dt.Rows(m).Item("Field") & "&"","
                            End If
                        End If
                    Else
                        If dt.Rows(m).Item("addValue") <> "" Then
                            strvalue = strvalue & "" & dt.Rows(m).Item("addValue") & ","
                        Else
                            strvalue = strvalue & """&" & dt.Rows(m).Item("Field") & "&"","
                        End If
                    End If

                End If
            End If
        Next
        ' Both lists end with a comma, which is cut off here. With title as varchar and hits as
        ' int with addValue 0 on table news, the result is sql="insert into news(title,hits)
        ' values ('"&title&"',0)". With no add fields, the guard skips the cut and the brackets
        ' stay empty.
        If strs.Length > 0 Then
            strs = strs.Substring(0, strs.Length - 1)
            strvalue = strvalue.Substring(0, strvalue.Length - 1)
        End If
        td = td & "sql=""insert into " & dt.TableName & "(" & strs & ") values (" & strvalue & ")""" & vbNewLine
        td = td & "'''--下面是insert语句end--" & vbNewLine & vbNewLine
        Return td
    End Function
    ''' <summary>
    ''' Builds an update statement as a VBScript string whose parts are joined with +. For key id
    ''' with a second element other than "1", table news and edit field title, it yields sql="update
    ''' news set title='"+title+"' where id="+id.
    ''' </summary>
    Public Function createUpdate() As String
        Dim td As String = ""
        td = td & "'''--下面是update语句start--" & vbNewLine
        Dim strs As String = "sql=""update " & dt.TableName & " set "
        For m As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(m).Item("edit") = True Then
                If LCase(dt.Rows(m).Item("Type")) Like "*char*" Or LCase(dt.Rows(m).Item("Type")) Like "*text*" Then
                    strs = strs & dt.Rows(m).Item("Field") & "='""+" & dt.Rows(m).Item("Field") & "+""',"
                Else
                    strs = strs & dt.Rows(m).Item("Field") & "=""+" & dt.Rows(m).Item("Field") & "+"","
                End If
            End If
        Next
        Dim ArringName(1) As String
        ArringName = all.FindKey(dt)
        ' This drops the last comma. With no edit fields, it drops the space after set instead.
        strs = strs.Substring(0, strs.Length - 1)
        ' The where clause is always written, using FindKey's first element as the key name.
        If ArringName(1) = "1" Then
            td = td & strs & " where " & ArringName(0) & "='""+" & ArringName(0) & "+""'""" & vbNewLine
        Else
            td = td & strs & " where " & ArringName(0) & "=""+" & ArringName(0) & vbNewLine
        End If
        td = td & "'''--下面是update语句end--" & vbNewLine & vbNewLine
        Return td
    End Function
End Class
