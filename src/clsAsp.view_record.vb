Partial Public Class clsAsp
#Region "生成查看记录"
    ''' <summary>
    ''' Builds a classic ASP fragment that shows one record of dt's table and returns it as text
    ''' without writing any file. It emits a script block of lookup functions for list-style fields,
    ''' then an HTML table with a caption/value row for each field flagged for viewing. While it
    ''' runs it also writes viewValue back into the rows of the shared dt.
    ''' </summary>
    Public Function createViewRecord() As String
        Dim str As String = ""
        str = "<%" + vbCrLf
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            ' Only combo rows whose comboxValue is non-empty get a lookup function; comboxValue
            ' holds one "key|text" pair per line, and each pair becomes one Case of a Select on
            ' the passed value.
            If dt.Rows(i).Item("EditType") = "combox" And (dt.Rows(i).Item("comboxValue") <> "") Then
                str += "'生成函数" & dt.Rows(i).Item("caption") & vbCrLf
                str += "function get_" & dt.Rows(i).Item("Field") & "(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                str += "    Select Case " & dt.Rows(i).Item("Field") & vbCrLf
                Dim cValueCatch As String = dt.Rows(i).Item("comboxValue")
                ' Worked example with "1|男" CRLF "2|女": splitting on the carriage return gives
                ' "1|男" and LF+"2|女". The second piece passes the pipe test at index 2, its key
                ' has the LF stripped to "2", and the function gains Case "2" returning "女". A
                ' trailing line break leaves a last piece holding only a line feed, which has no
                ' pipe and shows the warning below.
                Dim arr As String() = cValueCatch.Split(Chr(13))
                Dim j As Integer
                For j = 0 To (arr.Length - 1)
                    ' IndexOf > 0 needs at least one character before the pipe. Only the first two
                    ' pipe-separated parts are used, so any text after a second pipe is dropped.
                    If (arr(j).IndexOf("|") > 0) Then
                        arr(j) = arr(j).Replace(vbCrLf, "")
                        Dim arrValue As String() = arr(j).Split("|")
                        Dim zValue As String = arrValue(1)
                        Dim cValue As String = arrValue(0).Replace(vbLf, "").Replace(vbLf, "")
                        str += "    Case """ + cValue + """" + vbCrLf
                        str += "        get_" & dt.Rows(i).Item("Field") & " = """ & zValue & """" & vbCrLf
                    Else
                        ' A malformed line only warns; generation goes on and the function simply
                        ' has no Case for it.
                        MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                str += "    End Select" + vbCrLf
                str += "end function" + vbCrLf
                ' Stores in the row's viewValue the ASP call that renders this field, so the
                ' expression stays in the shared dt after this method returns; option rows below
                ' get a function but no viewValue here.
                dt.Rows(i).Item("viewValue") = "get_" & dt.Rows(i).Item("Field") & "(rs(""" & dt.Rows(i).Item("Field") & """))"
            End If

            ' Option lists use the same "key|text" format and produce the same shape of function
            ' as combos.
            If dt.Rows(i).Item("EditType") = "optionbox" And (dt.Rows(i).Item("optionValue") <> "") Then
                str += "'生成函数" & dt.Rows(i).Item("caption") & vbCrLf
                str += "function get_" & dt.Rows(i).Item("Field") & "(" & dt.Rows(i).Item("Field") & ")" & vbCrLf
                str += "    Select Case " & dt.Rows(i).Item("Field") & vbCrLf
                Dim oValueCatch As String = dt.Rows(i).Item("optionValue")
                Dim arr2 As String() = oValueCatch.Split(Chr(13))
                Dim j As Integer
                For j = 0 To (arr2.Length - 1)
                    If (arr2(j).IndexOf("|") > 0) Then
                        arr2(j) = arr2(j).Replace(vbCrLf, "")
                        Dim arrValue As String() = arr2(j).Split("|")
                        Dim zValue As String = arrValue(1)
                        Dim cValue As String = arrValue(0).Replace(vbLf, "").Replace(vbLf, "")
                        str += "    Case """ + cValue + """" + vbCrLf
                        str += "        get_" & dt.Rows(i).Item("Field") & " = """ & zValue & """" & vbCrLf
                    Else
                        MessageBox.Show("单选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                str += "    End Select" + vbCrLf
                str += "end function" + vbCrLf
            End If
        Next
        ' Closes the function block and starts the record query; the emitted code uses conn, rs
        ' and id without defining them, so the page that includes it has to provide them.
        str += "%>" + vbCrLf
        str += "<%'''生成查看记录%>" + vbCrLf
        str += "<table align='center'>" + vbCrLf
        str += "<%" + vbCrLf
        str += "sql=""select * from " + dt.TableName + " where id=""&id" + vbCrLf
        ' ADO open with cursor type 1 and lock type 1, a keyset cursor with read-only locking.
        str += "rs.open sql,conn,1,1" + vbCrLf
        str += "%>" + vbCrLf
        For i = 0 To dt.Rows.Count - 1
            ' Fields without the view flag are left out of the table entirely.
            If dt.Rows(i).Item("view") = True Then
                Select Case dt.Rows(i).Item("EditType").ToString()
                    Case "combox"
                        ' Without a related table the value goes through the get_ function
                        ' generated above. With one, the emitted getComboxTitle call receives the
                        ' table, relation field, title field, the record's value and the condition
                        ' field, in that order.
                        If dt.Rows(i).Item("comboxTable") = "" Then
                            str += "<tr><td> " & dt.Rows(i).Item("Caption") & ": </td><td>  <%=get_" & dt.Rows(i).Item("Field") & "(rs(""" & dt.Rows(i).Item("Field") & """))%>  </td></tr>" & vbCrLf
                        Else
                            str += "<tr><td> " & dt.Rows(i).Item("Caption") & ": </td><td>  <%=getComboxTitle(""" & dt.Rows(i).Item("comboxTable") & """,""" & dt.Rows(i).Item("comboxTableRelationField") & """,""" & dt.Rows(i).Item("comboxTableTitleField") & """,rs(""" & dt.Rows(i).Item("field") & """),""" & dt.Rows(i).Item("comboxTabletjField") & """)%>  </td></tr>" & vbCrLf
                        End If

                    Case "optionbox"
                        str += "<tr><td> " & dt.Rows(i).Item("Caption") & ": </td><td>  <%=get_" & dt.Rows(i).Item("Field") & "(rs(""" & dt.Rows(i).Item("Field") & """))%>  </td></tr>" & vbCrLf
                    Case "textbox"
                        str += "<tr><td> " & dt.Rows(i).Item("Caption") & ": </td><td>  <%=rs(""" & dt.Rows(i).Item("Field") & """)%>  </td></tr>" & vbCrLf
                    ' Textbox and every other edit type print the raw column value.
                    Case Else
                        str += "<tr><td> " & dt.Rows(i).Item("Caption") & ": </td><td>  <%=rs(""" & dt.Rows(i).Item("Field") & """)%>  </td></tr>" & vbCrLf
                End Select
            End If
        Next
        ' The recordset is closed once the last row is written, before the table ends.
        str += "<%" + vbCrLf
        str += "rs.close" + vbCrLf
        str += "%>" + vbCrLf
        str += "</table>" + vbCrLf
        Return str
    End Function
#End Region

    ''' <summary>
    ''' Returns the output of createInsert unchanged.
    ''' </summary>
    Public Function createOftenUseCode() As String
        Dim str As String = ""
        str += createInsert()
        Return str
    End Function

    ''' <summary>
    ''' Applies default edit settings to every field table in ds in place and returns that same
    ''' DataSet; tables named "Tables" and "DataSet" are skipped. On any exception the message is
    ''' shown and Nothing is returned, but rows changed before the error keep their changes.
    ''' </summary>
    Public Function dsInit(ByVal ds As DataSet) As DataSet
        Try
            Dim i As Integer, j As Integer
            For i = 0 To ds.Tables.Count - 1
                If ds.Tables(i).TableName <> "Tables" And ds.Tables(i).TableName <> "DataSet" Then
                    For j = 0 To ds.Tables(i).Rows.Count - 1
                        If ds.Tables(i).Rows(j).Item("Type") = "datetime" Then
                            ds.Tables(i).Rows(j).Item("EditType") = "datetimepicker"
                        End If
                        ' The rules run in order and a later match wins, so a datetime column
                        ' named sex ends up as an option box. The default list "1|男" CRLF "2|女" is
                        ' in the key|text format that the generators parse.
                        If ds.Tables(i).Rows(j).Item("Field") = "sex" Then
                            ds.Tables(i).Rows(j).Item("EditType") = "optionbox"
                            ds.Tables(i).Rows(j).Item("optionValue") = "1|男" & vbCrLf & "2|女"
                        End If
                        ' The DBNull test comes first, so rows without a caption skip the
                        ' comparison.
                        If Not IsDBNull(ds.Tables(i).Rows(j).Item("caption")) AndAlso ds.Tables(i).Rows(j).Item("caption") = "性别" Then
                            ds.Tables(i).Rows(j).Item("EditType") = "optionbox"
                            ds.Tables(i).Rows(j).Item("optionValue") = "1|男" & vbCrLf & "2|女"
                        End If

                        ' Only the text-type check ignores case, through LCase.
                        If LCase(ds.Tables(i).Rows(j).Item("Type")) = "text" Then
                            ds.Tables(i).Rows(j).Item("multi") = True
                        End If
                        ' Primary key columns are kept out of the add and edit forms, the
                        ' generated scripts and null checks, and the form display.
                        If ds.Tables(i).Rows(j).Item("Key") = "PRI" Then
                            ds.Tables(i).Rows(j).Item("add") = False
                            ds.Tables(i).Rows(j).Item("edit") = False
                            ds.Tables(i).Rows(j).Item("js") = False
                            ds.Tables(i).Rows(j).Item("jsnull") = False
                            ds.Tables(i).Rows(j).Item("FormShow") = False
                        End If
                    Next
                End If
            Next
            Return ds
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Marks up generated code in the given RichTextBox through power's routines. Start/end marker
    ''' pairs for script blocks, onClick handlers, ASP blocks and the variable section go first,
    ''' then single tokens such as comment markers and the include directive, and last the '''
    ''' marker passed to SeekColorRow.
    ''' </summary>
    Public Sub colorCode(ByVal code As RichTextBox)
        power.SeekColorIt("<script", "</script>", Color.DarkRed, code)
        power.SeekColorIt("<SCRIPT", "</script>", Color.DarkRed, code)
        power.SeekColorIt("<script language=javascript>", "</script>", Color.DarkRed, code)
        power.SeekColorIt("<SCRIPT LANGUAGE=""JavaScript"">", "</SCRIPT>", Color.DarkRed, code)
        power.SeekColorIt("onClick=""", ";""", Color.DarkRed, code)
        power.SeekColorIt("<%", "%>", Color.Red, code)
        power.SeekColorIt("'--下面是定义变量start--", "'--下面是定义变量end--", Color.Red, code)

        power.SeekColorWord("<!--", Color.DarkGray, code)
        power.SeekColorWord("-->", Color.DarkGray, code)
        power.SeekColorWord("//-->", Color.DarkGray, code)
        power.SeekColorWord("#include file=", Color.Red, code)
        power.SeekColorRow("'''", Color.Gray, code)
    End Sub

End Class
