' Generates blocks of VB.NET source for a table-driven data form and returns them as strings. Its
' input is the shared field dt, in which each row describes one column through entries such as
' Field, Type, EditType, edit and FormShow. The update, delete, grid-selection, clear and load
' routines each emit a block framed by start and end comment lines. dsInit sets flags in such
' column metadata from each column's type and key, and those flags decide which columns the other
' routines include. createAdvaceSeek instead fills on-disk templates for a search form and writes
' the finished files when path is set; the generated code relies on names that must exist in the
' target form, such as f_ variables, controls named after each field, DataGrid1 and FLAG.
Partial Public Class clsVbnet

    ''' <summary>
    ''' 创建update语句
    ''' </summary>
    Public Function createUpdate(ByVal databaseType As String) As String
        Dim str As String = ""
        str = str & "'--下面是update语句start--" & vbCrLf
        Dim sql As String = ""
        ' The result is itself VB code that assigns a string to sql, so quotes are doubled here;
        ' for a table named user it starts as sql="update user set .
        sql = sql & "sql="
        sql = sql & """update " & dt.TableName & " set "
        ' Only rows with edit set become SET items, and dsInit clears edit on primary-key columns,
        ' which keeps the key out of the list. Columns are added only when databaseType is mssql
        ' or sql2005 in any letter case; for any other value no column is added.
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("edit") = True Then
                Dim [type] As String = dt.Rows(i)("Type")
                If databaseType.ToLower = "mssql" Or databaseType.ToLower = "sql2005" Then
                    Select Case [type]
                        ' Text-like types are quoted, and the generated code doubles their single
                        ' quotes when it runs; for column name this emits name='" &
                        ' Replace(f_name, "'", "''") & "', taking the value from a variable named
                        ' f_ plus the field name. Types in neither list fall to Case Else and are
                        ' quoted the same way.
                        Case "text", "varchar", "nvarchar", "char", "char", "datetime"
                            ''是文本数据的要加'号
                            sql = sql & dt.Rows(i)("Field") & "='"" & Replace(f_" & dt.Rows(i)("Field") & ", ""'"", ""''"") & ""',"

                        ' Numeric types are emitted unquoted, so column age yields age=" & f_age &
                        ' ",".
                        Case "int", "bigint", "tinyint", "smallint", "real", "numeric", "float", "decimal", "bit", "money"
                            sql = sql & dt.Rows(i)("Field") & "="" & f_" & dt.Rows(i)("Field") & " & "","
                        Case Else
                            ''是文本数据的要加'号
                            sql = sql & dt.Rows(i)("Field") & "='"" & Replace(f_" & dt.Rows(i)("Field") & ", ""'"", ""''"") & ""',"
                    End Select

                End If
            End If

        Next
        ' Element 0 is treated as the key column name, and the value 无 means no WHERE clause is
        ' added; element 1 equal to 1 makes the key value quoted.
        Dim keyinfo(1) As String
        keyinfo = all.FindKey(dt)
        ' Drops the last character of the built text; after a text-typed last column, that
        ' character is the trailing comma.
        sql = sql.Substring(0, sql.Length - 1)
        If keyinfo(0) <> "无" Then
            If keyinfo(1) = 1 Then
                ' The key name serves both as the column and as the generated code's variable
                ' holding its value, for example where id='" & id & " '".
                sql = sql & " where " & keyinfo(0) & "='"" & " & keyinfo(0) & " & "" '"""
            Else
                ' Unquoted form for other keys, for example where id=" & id.
                sql = sql & " where " & keyinfo(0) & "="" & " & keyinfo(0)
            End If
        End If

        str = str & sql & vbCrLf
        str = str & "'--下面是update语句end--" & vbCrLf & vbCrLf


        Return str
    End Function

    ''' <summary>
    ''' 创建删除记录的语句delete
    ''' </summary>
    Public Function createDelete() As String
        Dim str As String = ""
        str = str & "'--下面是生成delete语句start--" & vbCrLf
        ' The emitted block deletes only after the user confirms and only when id is greater than
        ' 0; otherwise nothing runs.
        str = str & "If MessageBox.Show(""是否真的要删除此记录?"", ""Tip"", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes and id>0 Then" & vbCrLf
        ' The emitted statement filters on a column literally named id, not on the key returned by
        ' FindKey.
        str = str & "  sql = ""delete from " & dt.TableName & " where id="" & id" & vbCrLf
        str = str & "  Power.ExecuteSql(sql)" & vbCrLf
        str = str & "  MessageBox.Show(""删除成功！"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Information)" & vbCrLf
        ' Calls a refresh routine named after the table, such as userDatagridRefresh() for table
        ' user.
        str = str & "  " & dt.TableName & "DatagridRefresh()" & vbCrLf
        str = str & "End If" & vbCrLf

        str = str & "'--下面是生成delete语句end--" & vbCrLf
        Return str
    End Function
    ''' <summary>
    ''' 创建DataGrid 单元变化事件
    ''' </summary>
    Public Function createDatagridCellChange() As String
        Dim str As String = ""
        str = str & "'--下面是生成从表格中取得记录start--" & vbCrLf
        str = str & "Try" & vbCrLf
        str = str & "Dim dt1 As New DataTable" & vbCrLf
        str = str & "Dim i As Integer" & vbCrLf
        ' The emitted code reads the selected row through DataGrid1.CurrentRowIndex from the
        ' grid's DataSource table, and the surrounding Try/Catch swallows any failure, for example
        ' when no row is selected.
        str = str & "dt1 = CType(DataGrid1.DataSource, DataTable)" & vbCrLf
        str = str & "If Not (dt1 Is Nothing) Then" & vbCrLf

        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                ' For combo boxes, the emitted loop selects the first item whose title column
                ' equals the cell value; every other control gets the cell value as its Text.
                If dt.Rows(i)("EditType") = "combox" Then
                    str = str & "   For i = 0 To " & dt.Rows(i)("Field") & ".Items.Count - 1" & vbCrLf
                    str = str & "     If " & dt.Rows(i)("Field") & ".Items(i)(""title"") =dt1.Rows(DataGrid1.CurrentRowIndex)(""" & dt.Rows(i)("Field") & """) Then" & vbCrLf
                    str = str & "     " & dt.Rows(i)("Field") & ".SelectedIndex = i" & vbCrLf
                    str = str & "     Exit For" & vbCrLf
                    str = str & "     End If" & vbCrLf
                    str = str & "   Next" & vbCrLf
                Else
                    str = str & "   " & dt.Rows(i)("Field") & ".Text =dt1.Rows(DataGrid1.CurrentRowIndex)(""" & dt.Rows(i)("Field") & """)" & vbCrLf

                End If

            End If
        Next
        ' FLAG is set to modi inside the null check, so it changes only when the grid holds a
        ' DataTable.
        str = str & "  FLAG = ""modi""" & vbCrLf
        str = str & "End If" & vbCrLf
        str = str & " Catch       '捕获没有选中记录的错误" & vbCrLf
        str = str & "End Try" & vbCrLf
        str = str & "'--下面是生成从表格中取得记录end--" & vbCrLf & vbCrLf
        Return str

    End Function
    ''' <summary>
    ''' 清空控件语句
    ''' </summary>
    Public Function createClearActive() As String
        Dim str As String = ""
        str = str & "'--下面是生成清空控件语句start--" & vbCrLf
        Dim editType As String

        ' Only textbox controls get a reset line, so other EditTypes such as combox or
        ' datetimepicker emit nothing. Numeric types reset to "0" and all others to an empty
        ' string; money is not in this list, so a money textbox is cleared to "".
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                editType = dt.Rows(i)("EditType").ToString
                Select Case editType
                    Case "textbox"
                        If dt.Rows(i)("Type") = "int" Or dt.Rows(i)("Type") = "bigint" Or dt.Rows(i)("Type") = "tinyint" Or dt.Rows(i)("Type") = "smallint" Or dt.Rows(i)("Type") = "real" Or dt.Rows(i)("Type") = "numeric" Or dt.Rows(i)("Type") = "float" Or dt.Rows(i)("Type") = "decimal" Or dt.Rows(i)("Type") = "bit" Then
                            str = str & "   " & dt.Rows(i)("Field") & ".Text =""0""" & vbCrLf
                        Else
                            str = str & "   " & dt.Rows(i)("Field") & ".Text =""""" & vbCrLf
                        End If
                End Select
            End If
        Next
        str = str & "'--下面是生成清空控件语句end--" & vbCrLf & vbCrLf
        Return str
    End Function

    ''' <summary>
    ''' 创建从表格中得到值并赋给控件的语句
    ''' </summary>
    Public Function createGetValueFromTableToActive() As String
        Dim str As String = ""
        str = str & "'--下面是生成从表中读取值并赋给控件语句start--" & vbCrLf
        ' One i is declared for all the emitted selection loops, and every value is read from row
        ' 0 of a dt in the target code, so that table needs at least one row.
        str = str & "   dim i as integer" & vbCrLf
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                Dim editType As String = dt.Rows(i)("EditType").ToString
                Select Case editType
                    Case "combox"
                        ' When a lookup table is configured, items are matched on its
                        ' comboxTableRelationField column; otherwise they are matched on an id
                        ' column.
                        If Trim(dt.Rows(i)("comboxTable")) <> "" Then
                            Dim comboxTable As String = ""
                            Dim comboxTableTitleField As String = ""
                            comboxTable = Trim(dt.Rows(i)("comboxTable"))
                            str = str & "   For i = 0 To " & dt.Rows(i)("Field") & ".Items.Count - 1" & vbCrLf
                            str = str & "     If " & dt.Rows(i)("Field") & ".Items(i)(""" & Trim(dt.Rows(i)("comboxTableRelationField")) & """) =dt.Rows(0)(""" & dt.Rows(i)("Field") & """) Then" & vbCrLf
                            str = str & "     " & dt.Rows(i)("Field") & ".SelectedIndex = i" & vbCrLf
                            str = str & "     Exit For" & vbCrLf
                            str = str & "     End If" & vbCrLf
                            str = str & "   Next" & vbCrLf
                        Else
                            str = str & "   For i = 0 To " & dt.Rows(i)("Field") & ".Items.Count - 1" & vbCrLf
                            str = str & "     If " & dt.Rows(i)("Field") & ".Items(i)(""id"") =dt.Rows(0)(""" & dt.Rows(i)("Field") & """) Then" & vbCrLf
                            str = str & "     " & dt.Rows(i)("Field") & ".SelectedIndex = i" & vbCrLf
                            str = str & "     Exit For" & vbCrLf
                            str = str & "     End If" & vbCrLf
                            str = str & "   Next" & vbCrLf
                        End If
                    ' Checkbox fields emit nothing.
                    Case "checkbox"
                    Case Else
                        str = str & "   " & dt.Rows(i)("Field") & ".text=dt.Rows(0)(""" & dt.Rows(i)("Field") & """)" & vbCrLf
                End Select
            End If
        Next
        str = str & "'--下面是生成从表中读取值并赋给控件语句end--" & vbCrLf & vbCrLf
        Return str
    End Function

    ''' <summary>
    '''功能: 初始化DataSet。
    ''' </summary>
    Public Function dsInit(ByVal ds As DataSet, ByVal tableName As String) As DataSet
        ' With a table name, only that table's rows are adjusted; with an empty name, every table
        ' is adjusted except those named Tables or DataSet. The same DataSet is changed in place
        ' and then returned.
        If tableName <> "" Then
            For j As Integer = 0 To ds.Tables(tableName).Rows.Count - 1
                If ds.Tables(tableName).Rows(j)("Type") = "datetime" Then
                    ds.Tables(tableName).Rows(j)("EditType") = "datetimepicker"
                End If
                If ds.Tables(tableName).Rows(j)("Type") = "text" Then
                    ds.Tables(tableName).Rows(j)("multi") = True
                End If
                ' Primary-key columns are excluded from add, edit, js, jsnull and form display,
                ' which keeps them out of the update SET list; every other column gets seekby.
                If ds.Tables(tableName).Rows(j)("Key") = "PRI" Then
                    ds.Tables(tableName).Rows(j)("add") = False
                    ds.Tables(tableName).Rows(j)("edit") = False
                    ds.Tables(tableName).Rows(j)("js") = False
                    ds.Tables(tableName).Rows(j)("jsnull") = False
                    ds.Tables(tableName).Rows(j)("FormShow") = False
                Else
                    ds.Tables(tableName).Rows(j)("seekby") = True
                End If
            Next
        Else
            For i As Integer = 0 To ds.Tables.Count - 1
                If ds.Tables(i).TableName = "Tables" Or ds.Tables(i).TableName = "DataSet" Then
                Else
                    For j As Integer = 0 To ds.Tables(i).Rows.Count - 1
                        If ds.Tables(i).Rows(j)("Type") = "datetime" Then
                            ds.Tables(i).Rows(j)("EditType") = "datetimepicker"
                        End If
                        If ds.Tables(i).Rows(j)("Type") = "text" Then
                            ds.Tables(i).Rows(j)("multi") = True
                        End If
                        If ds.Tables(i).Rows(j)("Key") = "PRI" Then
                            ds.Tables(i).Rows(j)("add") = False
                            ds.Tables(i).Rows(j)("edit") = False
                            ds.Tables(i).Rows(j)("js") = False
                            ds.Tables(i).Rows(j)("jsnull") = False
                            ds.Tables(i).Rows(j)("FormShow") = False
                        Else
                            ds.Tables(i).Rows(j)("seekby") = True
                        End If
                    Next
                End If
            Next
        End If

        Return ds
    End Function

    ''' <summary>
    ''' 替换seek_form.vb 里的内容
    ''' </summary>
    Public Function createAdvaceSeek() As String
        Try
            Dim advaceSeek As Boolean = False
            Dim firstLineCodeStr As String
            Dim fileName As String
            ' Both templates are read from a vb.net folder under the application startup
            ' directory, using the system's default ANSI code page.
            fileName = Application.StartupPath + "\vb.net\seek_form.Designer.vb"
            Dim sr As New IO.StreamReader(fileName, System.Text.Encoding.Default)
            Dim advaceSeekTemplate As String = ""
            advaceSeekTemplate = sr.ReadToEnd()
            sr.Close()

            Dim firstLineTemplate As String = ""
            fileName = Application.StartupPath + "\vb.net\seek_form.vb"
            sr = New IO.StreamReader(fileName, System.Text.Encoding.Default)
            firstLineTemplate = sr.ReadToEnd()
            sr.Close()

            ' {tablename} and {data} are replaced in both templates. {data} becomes one
            ' datatable_add_row call per column with ad_seekby set, passing field, caption, type,
            ' edittype and the combox settings as string literals.
            advaceSeekTemplate = advaceSeekTemplate.Replace("{tablename}", dt.TableName)
            firstLineTemplate = firstLineTemplate.Replace("{tablename}", dt.TableName)
            firstLineCodeStr = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("ad_seekby") = True Then
                    firstLineCodeStr = firstLineCodeStr & "datatable_add_row(dt_field, """ & dt.Rows(i)("field") & """, """ & dt.Rows(i)("caption") & """, """ & dt.Rows(i)("type") & """, """ & dt.Rows(i)("edittype") & """, """ & dt.Rows(i)("comboxValue") & """, """ & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTabletjField") & """, """ & dt.Rows(i)("comboxTableOrderbyField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """)" & vbCrLf
                End If
            Next
            advaceSeekTemplate = advaceSeekTemplate.Replace("{data}", firstLineCodeStr)
            firstLineTemplate = firstLineTemplate.Replace("{data}", firstLineCodeStr)
            ' Files are written only when path is not empty, and they are encoded as gb2312. For
            ' table user they are named seek_users.Designer.vb and seek_users.vb, and the copied
            ' .resx overwrites any existing file.
            If path <> "" Then
                Dim sw As IO.StreamWriter
                sw = New IO.StreamWriter(path + "\seek_" + dt.TableName + "s.Designer.vb", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(advaceSeekTemplate)
                sw.Close()
                sw = New IO.StreamWriter(path + "\seek_" + dt.TableName + "s.vb", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(firstLineTemplate)
                sw.Close()
                IO.File.Copy(Application.StartupPath + "\vb.net\seek_form.resx", path + "\seek_" + dt.TableName + "s.resx", True)
            End If

            ' The two templates are joined by a blank line.
            createAdvaceSeek = advaceSeekTemplate + vbCrLf + vbCrLf + firstLineTemplate
        Catch ex As Exception
            ' Any failure while reading, writing or copying shows the stack trace and returns an
            ' empty string.
            MessageBox.Show(ex.StackTrace)
            Return ""
        End Try

    End Function


End Class
