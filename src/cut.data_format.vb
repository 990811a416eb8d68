' Builds a snippet of server-side page code that displays one field of a record, in the page
' language picked by the file_ext setting. deal_data_format first checks that design tables are
' loaded in data_all.ds_data and that the named table exists. It then finds the design row whose
' Field equals the value in column old_field of the caller's row. That row's EditType and Type
' choose the expression: a lookup-title call, a date-format wrapper, or a plain column read. The
' name argument is spliced into the recordset or table variable names, such as rs_<name> or
' dt_<name>.
Partial Public Module cut

#Region "数据库设计文件处理函数"

    '处理数据库字段格式
    Public Function deal_data_format(ByVal table_name As String, ByVal name As String, ByVal a As System.Data.DataRow, ByVal old_field As String) As Object
        ' With no design tables loaded, the message appears only while all.is_out_cancel is False.
        ' Setting the flag afterwards keeps later calls silent until something clears it. Each
        ' call still returns an empty string.
        If data_all.ds_data.Tables.Count = 0 Then
            If all.is_out_cancel = False Then
                MessageBox.Show("Please open database design files/documents!", _
                    "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            all.is_out_cancel = True
            Return "" '没有设计文件，则返回空
        End If
        ' An empty table name returns "" with no message. A name missing from the dataset shows
        ' its message on every call, because no flag guards it.
        If table_name = "" Then
            Return ""
        Else
            '在设计文件中没有找到相应表时，返回空
            If Not data_all.ds_data.Tables.Contains(table_name) Then
                MessageBox.Show("数据库设计文件中不存在此表:" & table_name & "，" & "可能是数据库设计文件加载不正确，请检查！", _
                    "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return ""
            End If
        End If

        ' Each row of z1 describes one column of the designed table through Field, Type, EditType
        ' and the lookup-table columns read below.
        Dim z1 As DataTable = data_all.ds_data.Tables(table_name)

        ' Each language branch has its own loop counter, but only one branch runs per call. Each
        ' branch appends at most one expression to dis_str because of its Exit For.
        Dim i, i1, i2, i3 As Integer
        Dim dis_str, dis_field As String
        dis_str = ""
        dis_field = ""

        ' Only the first settings row is read. An extension not listed here matches no Case, so
        ' dis_str stays empty and falls through to the fallback at the end.
        Select Case power.dt_system_set.Rows(0)("file_ext")
            Case ".asp", ".asp(Include)"
                ' The search is linear and stops at the first matching design row, so any later
                ' duplicate Field entries are ignored. If no row matches, nothing is appended.
                For i = 0 To z1.Rows.Count - 1
                    If z1.Rows(i)("Field") = a.Item(old_field).ToString Then

                        '处理ASP属性

                        Select Case z1.Rows(i)("EditType").ToString
                            Case "combox"
                                ' A non-empty guanlian_field on the caller's row overrides the
                                ' design's title column. For example, with comboxTable "dept",
                                ' relation "id", title "name", Field "dept_id", an empty tj field
                                ' and name "news", the output is getComboxTitle("dept", "id",
                                ' "name", rs_news("dept_id"),"" ).
                                If a("guanlian_field") <> "" Then
                                    dis_field = a("guanlian_field")
                                Else
                                    dis_field = z1.Rows(i)("comboxTableTitleField")
                                End If

                                '组合ASP代码
                                dis_str = dis_str & "getComboxTitle(""" & z1.Rows(i)("comboxTable") & """, """ & _
                                    z1.Rows(i)("comboxTableRelationField") & """, """ & dis_field & """, rs_" & _
                                    name & "(""" & z1.Rows(i)("Field") & """),""" & z1.Rows(i)("comboxTabletjField") & """ )"
                            ' This works like combox but takes its lookup table and its relation,
                            ' title and tj columns from the option* design fields.
                            Case "optionbox" '调查人只有一个选项
                                If a("guanlian_field") <> "" Then
                                    dis_field = a("guanlian_field")
                                Else
                                    dis_field = z1.Rows(i)("optionTableTitleField")
                                End If

                                '组合ASP代码
                                dis_str = dis_str & "getComboxTitle(""" & z1.Rows(i)("optionTable") & """, """ & _
                                    z1.Rows(i)("optionTableRelationField") & """, """ & dis_field & """, rs_" & _
                                    name & "(""" & z1.Rows(i)("Field") & """),""" & z1.Rows(i)("optionTabletjField") & """ )"
                            Case "textbox"
                                ' IndexOf is case-sensitive, so Types such as "datetime" or
                                ' "smalldatetime" match but "Date" would not. A match wraps the
                                ' read in formatdatetime(...,2). The textbox case and the Case
                                ' Else case emit identical code.
                                If z1.Rows(i)("Type").ToString.IndexOf("date") <> -1 Then '格式化时间
                                    dis_str = dis_str & "formatdatetime(rs_" & name & "(""" & z1.Rows(i)("Field") & """),2)"
                                Else
                                    dis_str = dis_str & "rs_" & name & "(""" & z1.Rows(i)("Field") & """)"
                                End If
                            Case Else
                                If z1.Rows(i)("Type").ToString.IndexOf("date") <> -1 Then '格式化时间
                                    dis_str = dis_str & "formatdatetime(rs_" & name & "(""" & z1.Rows(i)("Field") & """),2)"
                                Else
                                    dis_str = dis_str & "rs_" & name & "(""" & z1.Rows(i)("Field") & """)"
                                End If
                        End Select
                        Exit For
                    End If
                Next
            ' The emitted expressions use C# indexing on dt_<name>.Rows[i_<name>], so the
            ' surrounding generated code must declare both of those variables.
            Case ".aspx", ".ascx"
                For i1 = 0 To z1.Rows.Count - 1
                    If z1.Rows(i1)("Field") = a.Item(old_field).ToString Then

                        '处理ASPX属性

                        Select Case z1.Rows(i1)("EditType").ToString
                            Case "combox"
                                If a("guanlian_field") <> "" Then
                                    dis_field = a("guanlian_field")
                                Else
                                    dis_field = z1.Rows(i1)("comboxTableTitleField")
                                End If

                                '组合ASPX代码
                                dis_str = dis_str & "cls_db.getComboxTitle(""" & z1.Rows(i1)("comboxTable") & """, """ & _
                                    z1.Rows(i1)("comboxTableRelationField") & """, """ & dis_field & """, dt_" & name & ".Rows[i_" & _
                                    name & "][""" & z1.Rows(i1)("Field") & """],""" & z1.Rows(i1)("comboxTabletjField") & """ )"
                            ' In this branch optionbox ignores guanlian_field and the option
                            ' table, and emits the raw column value as a string.
                            Case "optionbox"
                                dis_str = dis_str & "dt_" & name & ".Rows[i_" & name & "][""" & _
                                    z1.Rows(i1)("Field") & """].ToString()"
                            Case "textbox"
                                If z1.Rows(i1)("Type").ToString.IndexOf("date") <> -1 Then '格式化时间
                                    ' {0:d} applies .NET's short-date pattern to the cell value.
                                    dis_str = dis_str & "string.Format(""{0:d}"",dt_" & name & ".Rows[i_" & name & "][""" & z1.Rows(i1)("Field") & """])"
                                Else
                                    dis_str = dis_str & "dt_" & name & ".Rows[i_" & name & "][""" & z1.Rows(i1)("Field") & """].ToString()"
                                End If
                            Case Else
                                If z1.Rows(i1)("Type").ToString.IndexOf("date") <> -1 Then '格式化时间
                                    dis_str = dis_str & "string.Format(""{0:d}"",dt_" & name & ".Rows[i_" & name & "][""" & z1.Rows(i1)("Field") & """])"
                                Else
                                    dis_str = dis_str & "dt_" & name & ".Rows[i_" & name & "][""" & z1.Rows(i1)("Field") & """].ToString()"
                                End If
                        End Select
                        Exit For
                    End If
                Next
            ' In PHP, a lookup call is emitted only when its lookup table is configured. Otherwise
            ' the raw value $r_<name>["Field"] is read.
            Case ".php", ".php(Include)"
                For i2 = 0 To z1.Rows.Count - 1
                    If z1.Rows(i2)("Field") = a.Item(old_field).ToString Then

                        '处理PHP属性

                        Select Case z1.Rows(i2)("EditType").ToString
                            Case "combox"
                                If a("guanlian_field") <> "" Then
                                    dis_field = a("guanlian_field")
                                Else
                                    dis_field = z1.Rows(i2)("comboxTableTitleField")
                                End If
                                ' An empty comboxTable skips the lookup entirely, so the title
                                ' column chosen above goes unused.
                                If z1.Rows(i2)("comboxTable").ToString <> "" Then
                                    '组合PHP代码
                                    dis_str = dis_str & "getComboxTitle(""" & z1.Rows(i2)("comboxTable") & """,""" & _
                                        z1.Rows(i2)("comboxTableRelationField") & """, """ & dis_field & """, $r_" & _
                                        name & "[""" & z1.Rows(i2)("Field") & """],""" & z1.Rows(i2)("comboxTabletjField") & """ )"
                                Else
                                    dis_str = dis_str & "$r_" & name & "[""" & z1.Rows(i2)("Field") & """]"
                                End If
                            Case "optionbox" '调查人只有一个选项
                                If a("guanlian_field") <> "" Then
                                    dis_field = a("guanlian_field")
                                Else
                                    dis_field = z1.Rows(i2)("optionTableTitleField")
                                End If
                                '组合PHP代码
                                If z1.Rows(i2)("optionTable").ToString <> "" Then
                                    dis_str = dis_str & "getComboxTitle(""" & z1.Rows(i2)("optionTable") & """,""" & _
                                        z1.Rows(i2)("optionTableRelationField") & """, """ & dis_field & """, $r_" & _
                                        name & "[""" & z1.Rows(i2)("Field") & """],""" & z1.Rows(i2)("optionTabletjField") & """ )"
                                Else
                                    dis_str = dis_str & "$r_" & name & "[""" & z1.Rows(i2)("Field") & """]"
                                End If
                            ' Only the PHP branch has a checkbox case; the other languages treat
                            ' checkbox through Case Else.
                            Case "checkbox"       '多选类型
                                '组合PHP代码
                                If z1.Rows(i2)("checkTable").ToString <> "" Then
                                    ' The checkbox lookup always uses checkTableTitleField;
                                    ' guanlian_field is not consulted here.
                                    dis_str = dis_str & "getCheckBoxTitles(""" & z1.Rows(i2)("checkTable") & """, """ & _
                                        z1.Rows(i2)("checkTableRelationField") & """, """ & z1.Rows(i2)("checkTableTitleField") & """, $r_" & _
                                        name & "[""" & z1.Rows(i2)("Field") & """],""" & z1.Rows(i2)("checkTabletjField") & """ )"
                                Else
                                    dis_str = dis_str & "$r_" & name & "[""" & z1.Rows(i2)("Field") & """]"
                                End If
                            ' Without a matching EditType, PHP emits the raw value, and date types
                            ' are not formatted in this branch.
                            Case Else
                                dis_str = dis_str & "$r_" & name & "[""" & z1.Rows(i2)("Field") & """]"
                        End Select
                        Exit For
                    End If
                Next
            ' In JSP every value is read with rs_<name>.getString. Only combox gets a lookup call,
            ' and dates are not formatted.
            Case ".jsp", ".jsp(Include)"
                For i3 = 0 To z1.Rows.Count - 1
                    If z1.Rows(i3)("Field") = a.Item(old_field).ToString Then

                        '处理JSP属性

                        Select Case z1.Rows(i3)("EditType").ToString
                            Case "combox"
                                If a("guanlian_field") <> "" Then
                                    dis_field = a("guanlian_field")
                                Else
                                    dis_field = z1.Rows(i3)("comboxTableTitleField")
                                End If

                                '组合JSP代码
                                dis_str = dis_str & "cls_db.getComboxTitle(""" & z1.Rows(i3)("comboxTable") & """, """ & _
                                    z1.Rows(i3)("comboxTableRelationField") & """, """ & dis_field & """, rs_" & _
                                    name & ".getString(""" & z1.Rows(i3)("Field") & """),""" & z1.Rows(i3)("comboxTabletjField") & """ )"
                            Case "optionbox"
                                dis_str = dis_str & "rs_" & name & ".getString(""" & _
                                    z1.Rows(i3)("Field") & """)"
                            Case "textbox"
                                dis_str = dis_str & "rs_" & name & ".getString(""" & _
                                    z1.Rows(i3)("Field") & """)"
                            Case Else
                                dis_str = dis_str & "rs_" & name & ".getString(""" & _
                                    z1.Rows(i3)("Field") & """)"
                        End Select
                        Exit For
                    End If
                Next
        End Select
        ' If nothing was appended, either because no design row matched or because the extension
        ' was unknown, the function returns two double-quote characters. The generated code then
        ' still receives a valid empty-string literal.
        If dis_str = "" Then
            dis_str = """"""
        End If
        Return dis_str
    End Function

#End Region

End Module
