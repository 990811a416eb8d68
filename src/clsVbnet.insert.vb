Imports System.Text
Imports System.IO
Partial Public Class clsVbnet

    ''' <summary>
    ''' Builds VB source text that assigns a literal INSERT statement to a variable named sql. Only
    ''' rows whose "add" flag is set take part. For each such row, "Field" goes into the column list
    ''' and a value expression goes into the values list. The result is wrapped in start and end
    ''' marker comments, with a blank line after the end marker.
    ''' </summary>
    Public Function createInsert(ByVal databaseType As String) As String
        Dim s As String = ""
        s = s & "'--下面是insert语句start--" & vbNewLine
        Dim insert_p As String = ""
        Dim insert_s As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If dt.Rows(i)("add") = True Then
                insert_p += dt.Rows(i)("Field") + ","
                Dim type As String = dt.Rows(i)("Type")
                ' Value expressions are built only when databaseType is "mssql" or "sql2005",
                ' compared case-insensitively; for any other type the values list stays empty.
                If databaseType.ToLower = "mssql" Or databaseType.ToLower = "sql2005" Then
                    ' The type is matched exactly as stored, so a differently cased name such as
                    ' "INT" falls to Case Else and gets quoted.
                    Select Case dt.Rows(i)("Type").ToString
                        ' A non-empty "addValue" is written inline as a fixed literal instead of
                        ' referencing the f_ variable.
                        Case "text", "varchar", "nvarchar", "char"
                            '单引号
                            If dt.Rows(i)("addValue") <> "" Then '设置了添加赋值则用add赋值                     
                                insert_s += "'" + dt.Rows(i)("addValue") + "',"
                            Else
                                ' The emitted text closes the generated string, splices in the f_
                                ' variable with single quotes doubled, and then reopens the
                                ' string. For field Name this produces '" & Replace(f_Name, "'",
                                ' "''") & "', which means O'Brien is stored as O''Brien.
                                insert_s += "'"" & Replace(f_" + dt.Rows(i)("Field") + ", ""'"", ""''"") & ""',"
                            End If
                        Case "datetime"
                            '单引号
                            If dt.Rows(i)("addValue") <> "" Then '设置了添加赋值则用add赋值                     
                                ' A datetime "addValue" is emitted without quotes, so it must
                                ' already be a complete SQL expression or a quoted literal.
                                insert_s += dt.Rows(i)("addValue") + ","
                            Else
                                insert_s += "'"" & Replace(f_" + dt.Rows(i)("Field") + ", ""'"", ""''"") & ""',"
                            End If
                        Case "int", "bigint", "tinyint", "smallint", "real", "numeric", "float", "decimal", "bit", "money"
                            '不用单引号
                            If dt.Rows(i)("addValue") <> "" Then '设置了添加赋值则用add赋值                     
                                insert_s += dt.Rows(i)("addValue") + ","
                            Else
                                ' Numeric types splice the variable unquoted and unescaped. For
                                ' field Age this produces " & f_Age & ", so the generated line
                                ' ends as ...," & f_Age & ").
                                insert_s += """ & f_" + dt.Rows(i)("Field") + " & "","
                            End If
                        Case Else
                            If dt.Rows(i)("addValue") <> "" Then '设置了添加赋值则用add赋值                     
                                insert_s += "'" + dt.Rows(i)("addValue") + "',"
                            Else
                                insert_s += "'"" & Replace(f_" + dt.Rows(i)("Field") + ", ""'"", ""''"") & ""',"
                            End If
                    End Select

                End If
            End If
        Next
        ' Strips the trailing comma. The length check keeps Substring from receiving -1 when no
        ' row is selected, which leaves "()" in the output.
        If insert_p.Length > 0 Then insert_p = insert_p.Substring(0, insert_p.Length - 1)
        If insert_s.Length > 0 Then insert_s = insert_s.Substring(0, insert_s.Length - 1)

        ' Example: for table T with rows Name varchar and Age int, this yields sql="insert into T
        ' (Name,Age) values ('" & Replace(f_Name, "'", "''") & "'," & f_Age & ")".
        s = s + "sql=""insert into " + dt.TableName + " (" + insert_p + ") values (" + insert_s + ")""" + vbNewLine
        s = s + "'--下面是insert语句end--" & vbNewLine & vbNewLine
        Return s
    End Function

    ''' <summary>
    ''' Produces a parameterised INSERT. The method fills the {sql} and {field_param} placeholders
    ''' of a template file with the statement and with the lines that declare its SqlParameter
    ''' objects.
    ''' </summary>
    Public Function createBinaryInsert() As String
        ' Reads the template from a "vb.net" folder under the application start path using the
        ' system ANSI code page. If the file is missing, StreamReader throws before any text is
        ' built.
        Dim reader As New StreamReader(Application.StartupPath + "\vb.net\binary_add.vb", System.Text.Encoding.Default)
        Dim binary_add_content As String = reader.ReadToEnd
        reader.Close()
        Dim sql As String = ""
        Dim field_param As String = ""
        Dim insert_p As String = ""
        Dim insert_s As String = ""
        Dim type As String
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If dt.Rows(i)("add") = True Then
                insert_p += dt.Rows(i)("Field") + ","
                ' A row with "addValue" gets that literal in the VALUES list instead of @Field.
                ' Numeric and datetime literals are left unquoted; all others are single-quoted
                ' without any escaping.
                If dt.Rows(i)("addValue") <> "" Then '设置了添加赋值则用add赋值                     
                    Select Case dt.Rows(i)("Type").ToString.ToLower
                        Case "datetime", "int", "bigint", "tinyint", "smallint", "real", "numeric", "float", "decimal", "bit", "money"
                            insert_s += dt.Rows(i)("addValue") + ","
                        Case Else
                            insert_s += "'" + dt.Rows(i)("addValue") + "',"
                    End Select
                Else
                    ' A row without an "addValue" references a parameter named after the field,
                    ' which the field_param lines below declare.
                    insert_s += "@" + dt.Rows(i)("Field") + ","
                End If

                ' Here the type is lowercased before matching, so "VarChar" and "varchar" produce
                ' the same parameter code.
                type = dt.Rows(i)("Type").ToString.ToLower
                Select Case type
                    Case "text"
                        ' Each branch emits indented lines that reassign a variable named prm and
                        ' append it to cmd.Parameters. Those identifiers must therefore exist in
                        ' the template code.
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.Text)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "varchar"
                        ' The size comes from the row's "len" column. For example, len 50 gives
                        ' SqlDbType.VarChar,50.
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.VarChar," & dt.Rows(i)("len") & ")" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "bigint"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.BigInt)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "int"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.Int)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "decimal"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.Decimal)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "image"
                        ' Image columns use the long SqlParameter constructor, which passes the
                        ' bytes from the Uc_upfile_<Field> control's data and its length as the
                        ' size. For that reason no separate prm.Value line is emitted.
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.VarBinary, Uc_upfile_" & dt.Rows(i)("Field") & ".data.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, Uc_upfile_" & dt.Rows(i)("Field") & ".data)" & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case Else
                        ' Other types use the (name, value) constructor, so SqlClient infers the
                        ' database type from the runtime type of the f_ variable.
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, f_" & dt.Rows(i)("field") & ")" & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                End Select
            End If

        Next

        ' Trims the trailing commas collected in the loop, guarded against empty lists as in
        ' createInsert.
        If insert_p.Length > 0 Then insert_p = insert_p.Substring(0, insert_p.Length - 1)
        If insert_s.Length > 0 Then insert_s = insert_s.Substring(0, insert_s.Length - 1)

        ' The statement is plain text with no VB quoting, because it replaces {sql} inside the
        ' template as it stands.
        sql = sql + "insert into " + dt.TableName + " (" + insert_p + ") values (" + insert_s + ")"

        ' String.Replace substitutes every occurrence, so a placeholder repeated in the template
        ' is filled at each spot.
        Dim s As String = binary_add_content.Replace("{sql}", sql)
        s = s.Replace("{field_param}", field_param)

        Return s
    End Function


    Public Function createBinaryUpdate() As String
        ' The template is read with the same ANSI encoding and the same failure behaviour as the
        ' insert template.
        Dim reader As New StreamReader(Application.StartupPath + "\vb.net\binary_update_edit.vb", System.Text.Encoding.Default)
        Dim binary_add_content As String = reader.ReadToEnd
        reader.Close()

        Dim sql As String = "update " + dt.TableName + " set "
        Dim field_param As String = ""
        For i As Integer = 0 To dt.Rows.Count - 1 Step 1
            If dt.Rows(i)("edit") = True Then
                ' Each selected row adds a "column=@column," pair to the SET list. Unlike the
                ' insert path, "addValue" is not consulted here.
                sql += dt.Rows(i)("Field") & "=@" & dt.Rows(i)("field") & ","
                Dim type As String = dt.Rows(i)("Type").ToString.ToLower
                ' The type branches emit the same parameter code as in createBinaryInsert, so a
                ' change to one list of branches needs the same change in the other.
                Select Case type
                    Case "text"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.Text)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "varchar"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.VarChar," & dt.Rows(i)("len") & ")" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "bigint"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.BigInt)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "int"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.Int)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "decimal"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.Decimal)" & vbNewLine
                        field_param += "                prm.Value = f_" & dt.Rows(i)("field") & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case "image"
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, SqlDbType.VarBinary, Uc_upfile_" & dt.Rows(i)("Field") & ".data.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, Uc_upfile_" & dt.Rows(i)("Field") & ".data)" & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                    Case Else
                        field_param += "                prm = New SqlClient.SqlParameter(""@" & dt.Rows(i)("field") & """, f_" & dt.Rows(i)("field") & ")" & vbNewLine
                        field_param = field_param + "                cmd.Parameters.Add(prm)" + vbNewLine + vbNewLine
                End Select
            End If

        Next

        ' Removes the last character, which is the comma after the final pair when at least one
        ' row is flagged for edit.
        sql = sql.Substring(0, sql.Length - 1)

        ' The variable name is reused from the insert method but holds the contents of the update
        ' template here.
        Dim s As String = binary_add_content.Replace("{sql}", sql)
        s = s.Replace("{field_param}", field_param)

        Return s
    End Function
End Class
