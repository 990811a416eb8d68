' Generates classic ASP list pages for the table described by the shared dt metadata table. Each
' function loads an ASP template from the asp folder beside the running executable and fills its
' {placeholders} with plain string replacement. It builds header cells, VBScript lookup functions
' for combo-box and option-box fields, and value cells from the rows of dt. The lookup pass stores
' an expression in each matching row's viewValue column, and the value-cell pass then reads it
' back, so the lookup pass must run first. Configuration problems are reported in message boxes,
' and generation carries on anyway.
Imports Microsoft.VisualBasic
Imports System
Imports System.collections
Imports System.IO
Imports System.Text
Imports Microsoft.VisualBasic.compilerServices
Imports System.Data.SqlClient
Imports System.Data
Imports System.Web
Imports System.Windows.Forms

Partial Public Class clsAsp

    ''' <summary>
    ''' Returns the filled text of datagridnopages.asp, a list page with no paging. It writes
    ''' viewValue into rows of dt as a side effect, and those values are still there on later calls.
    ''' </summary>
    Function createDatagridNoPages() As String
        '使用dataGrid标准控件生成无分页生成数据表
        Dim sFile As String = "datagridnopages.asp"
        Dim i As Int32
        ' The whole template is read with the system default code page and closed before any
        ' substitution, so templates must be saved in that encoding.
        Dim reader As StreamReader = New StreamReader(Application.StartupPath & "\asp\" & sFile, Encoding.Default)
        createDatagridNoPages = ""
        Dim line As String = reader.ReadToEnd
        reader.Close()

        '生成DataGrid数据列
        '表名
        line = line.Replace("{tablename}", dt.TableName)
        '主键字段
        line = line.Replace("{primaryKey}", all.FindKey(dt)(0))

        ' Sorting is always descending on whatever getOrderby returns; with no sort field the
        ' placeholder is simply removed and the page is still produced.
        Dim myOrderby As String = getOrderby()
        If myOrderby = "" Then
            MessageBox.Show("您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            line = line.Replace("{orderby}", "")
        Else
            line = line.Replace("{orderby}", " order by " & myOrderby & " desc")
        End If
        'tr start
        '聲明一個變量保存所有列信息
        Dim columnTitle As String = ""
        '聲明一個變量保存所有值
        Dim columnValue As String = ""
        '組合列頭名稱
        For i = 0 To dt.Rows.Count - 1
            ' Only rows flagged dataListShow become columns; the header text is Caption, falling
            ' back to Field when Caption is null or empty.
            If dt.Rows(i)("dataListShow") = True Then
                If IsDBNull(dt.Rows(i)("Caption")) = False Then
                    If dt.Rows(i)("Caption") <> "" Then
                        columnTitle = columnTitle & "<TD ALIGN=""center"" BGCOLOR=""#F5F5F5"">" & dt.Rows(i)("Caption") & " </td>" & vbCrLf
                    Else
                        columnTitle = columnTitle & "<TD ALIGN=""center"" BGCOLOR=""#F5F5F5"">" & dt.Rows(i)("Field") & " </td>" & vbCrLf
                    End If
                Else
                    columnTitle = columnTitle & "<TD ALIGN=""center"" BGCOLOR=""#F5F5F5"">" & dt.Rows(i)("Field") & " </td>" & vbCrLf
                End If
            End If
        Next
        ' String.Replace substitutes every occurrence, so a placeholder repeated in the template
        ' is filled everywhere.
        line = line.Replace("{columnTitle}", columnTitle)

        ' columnTitle is reused as the buffer for the generated VBScript lookup functions; the
        ' header text was already inserted above.
        columnTitle = ""
        '转换下拉框、单选框返回值
        For i = 0 To dt.Rows.Count - 1

            ' For a combo field, a VBScript function get_<Field>(<Field>) is emitted that maps
            ' stored keys to display text with Select Case.
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                columnTitle = columnTitle + "'生成函数" & dt.Rows(i)("caption") & vbCrLf
                columnTitle = columnTitle + "function get_" & dt.Rows(i)("Field") & "(" & dt.Rows(i)("Field") & ")" & vbCrLf

                columnTitle = columnTitle + "    Select Case " & dt.Rows(i)("Field") & vbCrLf

                Dim tempValue As String
                Dim tempArr() As String
                Dim ii As Int32
                Dim strValue As String
                Dim strkey As String

                Dim t1Arr() As String

                tempValue = dt.Rows(i)("comboxValue")
                ' CChar(vbCrLf) keeps only the carriage return, so the list is split on CR and
                ' every later piece starts with a line feed. For "1|A" CR LF "2|B" the pieces are
                ' "1|A" and LF "2|B".
                tempArr = tempValue.Split(CChar(vbCrLf))

                For ii = 0 To tempArr.Length - 1
                    ' An entry needs a pipe after at least one character; a piece with no pipe or
                    ' a leading pipe gets the warning instead of a Case.
                    If tempArr(ii).IndexOf("|") > 0 Then
                        tempArr(ii) = tempArr(ii).Replace(vbCrLf, "")
                        t1Arr = tempArr(ii).Split("|")
                        strValue = t1Arr(1)
                        ' Text before the first pipe, with line feeds stripped, is the key; text
                        ' after it up to any second pipe is the value. LF "2|B" gives Case "2"
                        ' returning "B".
                        strkey = t1Arr(0).Replace(vbLf, "").Replace(vbLf, "")

                        columnTitle = columnTitle + "    Case """ & strkey & """" & vbCrLf
                        columnTitle = columnTitle + "        get_" & dt.Rows(i)("Field") & " = """ & strValue & """" & vbCrLf

                    Else
                        ' A bad entry only shows a warning and is skipped; the function is still
                        ' emitted with the remaining cases.
                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If
                Next

                columnTitle = columnTitle + "    End Select" & vbCrLf
                columnTitle = columnTitle + "end function" & vbCrLf
                ' Stores the call expression in this row of dt, for example get_Sex(rs("Sex")), so
                ' the value-cell loop below prints the lookup instead of the raw field.
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(rs(""" & dt.Rows(i)("Field") & """))"
            End If

            ' Option-box fields use the same key|value line format as combo boxes and produce the
            ' same kind of lookup function.
            If dt.Rows(i)("EditType") = "optionbox" And dt.Rows(i)("optionValue") <> "" Then
                'optionValue

                columnTitle = columnTitle + "'生成函数" & dt.Rows(i)("caption") & vbCrLf
                columnTitle = columnTitle + "function get_" & dt.Rows(i)("Field") & "(" & dt.Rows(i)("Field") & ")" & vbCrLf

                columnTitle = columnTitle + "    Select Case " & dt.Rows(i)("Field") & vbCrLf

                Dim tempValue As String
                Dim tempArr() As String
                Dim ii As Int32
                Dim strValue As String
                Dim strkey As String

                Dim t1Arr() As String

                tempValue = dt.Rows(i)("optionValue")
                tempArr = tempValue.Split(CChar(vbCrLf))

                For ii = 0 To tempArr.Length - 1
                    If tempArr(ii).IndexOf("|") > 0 Then
                        tempArr(ii) = tempArr(ii).Replace(vbCrLf, "")
                        t1Arr = tempArr(ii).Split("|")
                        strValue = t1Arr(1)
                        strkey = t1Arr(0).Replace(vbLf, "").Replace(vbLf, "")

                        columnTitle = columnTitle + "    Case """ & strkey & """" & vbCrLf
                        columnTitle = columnTitle + "        get_" & dt.Rows(i)("Field") & " = """ & strValue & """" & vbCrLf

                    Else
                        MessageBox.Show("单选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If
                Next

                columnTitle = columnTitle + "    End Select" & vbCrLf
                columnTitle = columnTitle + "end function" & vbCrLf
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(rs(""" & dt.Rows(i)("Field") & """))"
            End If
        Next
        ' All lookup functions go into the template in one block, in dt row order.
        line = line.Replace("{aspfunction}", columnTitle)

        '组合列值
        columnValue = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                ' A non-empty viewValue is written as a raw ASP expression; other fields are
                ' HTML-encoded.
                If dt.Rows(i)("viewValue") <> "" Then
                    columnValue = columnValue & "<TD ALIGN=""center"">&nbsp;<%=" & dt.Rows(i)("viewValue") & "%>&nbsp; </td>" & vbCrLf
                Else
                    ' Appending "" to the recordset field turns a database Null into an empty
                    ' string before Server.HTMLEncode sees it.
                    columnValue = columnValue & "<TD ALIGN=""center"">&nbsp;<%=Server.HTMLEncode(rs(""" & dt.Rows(i)("Field") & """) & """")%>&nbsp; </td>" & vbCrLf
                End If

            End If
        Next
        line = line.Replace("{columnValue}", columnValue)
        Return line

    End Function

    ''' <summary>
    ''' Returns the filled text of datagrid.asp. It works like createDatagridNoPages but adds the
    ''' file name, search fields, upload images and delete code. file fills both {aspfile} and
    ''' {file}.
    ''' </summary>
    Function createDatagrid(ByVal file As String) As String
        '使用dataGrid标准控件生成数据表
        Dim sFile As String = "datagrid.asp"
        Dim i As Int32
        Dim reader As StreamReader = New StreamReader(Application.StartupPath & "\asp\" & sFile, Encoding.Default)
        createDatagrid = ""
        Dim line As String = reader.ReadToEnd
        reader.Close()

        '生成DataGrid数据列
        '表名
        line = line.Replace("{tablename}", dt.TableName)
        'aspfile
        line = line.Replace("{aspfile}", file)
        '主键字段
        line = line.Replace("{primaryKey}", all.FindKey(dt)(0))

        ' getSeekby's result is inserted as-is, with no added SQL keywords, unlike the order
        ' clause.
        Dim mySeekby As String = getSeekby()
        If mySeekby = "" Then
            MessageBox.Show("您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            line = line.Replace("{seekby}", "")
        Else
            line = line.Replace("{seekby}", mySeekby)
        End If

        Dim myOrderby As String = getOrderby()
        If myOrderby = "" Then
            MessageBox.Show("您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            line = line.Replace("{orderby}", "")
        Else
            line = line.Replace("{orderby}", " order by " & myOrderby & " desc")
        End If
        'tr start
        '聲明一個變量保存所有列信息
        Dim columnTitle As String = ""
        '聲明一個變量保存所有值
        Dim columnValue As String = ""
        '組合列頭名稱
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                If IsDBNull(dt.Rows(i)("Caption")) = False Then
                    If dt.Rows(i)("Caption") <> "" Then
                        columnTitle = columnTitle & "<TD ALIGN=""center"" BGCOLOR=""#F5F5F5"">" & dt.Rows(i)("Caption") & " </td>" & vbCrLf
                    Else
                        columnTitle = columnTitle & "<TD ALIGN=""center"" BGCOLOR=""#F5F5F5"">" & dt.Rows(i)("Field") & " </td>" & vbCrLf
                    End If
                Else
                    columnTitle = columnTitle & "<TD ALIGN=""center"" BGCOLOR=""#F5F5F5"">" & dt.Rows(i)("Field") & " </td>" & vbCrLf
                End If
            End If
        Next
        line = line.Replace("{columnTitle}", columnTitle)

        ' {file} is replaced after the header cells have been inserted, so it is also replaced
        ' inside captions that contain that text.
        line = line.Replace("{file}", file)

        columnTitle = ""
        '转换下拉框、单选框返回值
        For i = 0 To dt.Rows.Count - 1

            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                columnTitle = columnTitle + "'生成函数" & dt.Rows(i)("caption") & vbCrLf
                columnTitle = columnTitle + "function get_" & dt.Rows(i)("Field") & "(" & dt.Rows(i)("Field") & ")" & vbCrLf

                columnTitle = columnTitle + "    Select Case " & dt.Rows(i)("Field") & vbCrLf

                Dim tempValue As String
                Dim tempArr() As String
                Dim ii As Int32
                Dim strValue As String
                Dim strkey As String

                Dim t1Arr() As String

                tempValue = dt.Rows(i)("comboxValue")
                tempArr = tempValue.Split(CChar(vbCrLf))

                For ii = 0 To tempArr.Length - 1
                    If tempArr(ii).IndexOf("|") > 0 Then
                        tempArr(ii) = tempArr(ii).Replace(vbCrLf, "")
                        t1Arr = tempArr(ii).Split("|")
                        strValue = t1Arr(1)
                        strkey = t1Arr(0).Replace(vbLf, "").Replace(vbLf, "")

                        columnTitle = columnTitle + "    Case """ & strkey & """" & vbCrLf
                        columnTitle = columnTitle + "        get_" & dt.Rows(i)("Field") & " = """ & strValue & """" & vbCrLf

                    Else
                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If
                Next

                columnTitle = columnTitle + "    End Select" & vbCrLf
                columnTitle = columnTitle + "end function" & vbCrLf
                ' Like the no-paging version, this overwrites viewValue in dt for combo fields on
                ' every call.
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(rs(""" & dt.Rows(i)("Field") & """))"
            End If

            If dt.Rows(i)("EditType") = "optionbox" And dt.Rows(i)("optionValue") <> "" Then
                'optionValue

                columnTitle = columnTitle + "'生成函数" & dt.Rows(i)("caption") & vbCrLf
                columnTitle = columnTitle + "function get_" & dt.Rows(i)("Field") & "(" & dt.Rows(i)("Field") & ")" & vbCrLf

                columnTitle = columnTitle + "    Select Case " & dt.Rows(i)("Field") & vbCrLf

                Dim tempValue As String
                Dim tempArr() As String
                Dim ii As Int32
                Dim strValue As String
                Dim strkey As String

                Dim t1Arr() As String

                tempValue = dt.Rows(i)("optionValue")
                tempArr = tempValue.Split(CChar(vbCrLf))

                For ii = 0 To tempArr.Length - 1
                    If tempArr(ii).IndexOf("|") > 0 Then
                        tempArr(ii) = tempArr(ii).Replace(vbCrLf, "")
                        t1Arr = tempArr(ii).Split("|")
                        strValue = t1Arr(1)
                        strkey = t1Arr(0).Replace(vbLf, "").Replace(vbLf, "")

                        columnTitle = columnTitle + "    Case """ & strkey & """" & vbCrLf
                        columnTitle = columnTitle + "        get_" & dt.Rows(i)("Field") & " = """ & strValue & """" & vbCrLf

                    Else
                        MessageBox.Show("单选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End If
                Next

                columnTitle = columnTitle + "    End Select" & vbCrLf
                columnTitle = columnTitle + "end function" & vbCrLf
                ' Option-box fields get the same viewValue lookup expression.
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(rs(""" & dt.Rows(i)("Field") & """))"
            End If

        Next
        line = line.Replace("{aspfunction}", columnTitle)
        '组合列值
        columnValue = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                ' viewValue takes precedence over upload, so an upload field that is also a combo
                ' or option box shows its lookup text, not an image.
                If dt.Rows(i)("viewValue") <> "" Then
                    columnValue = columnValue & "<TD ALIGN=""center"">&nbsp;<%=" & dt.Rows(i)("viewValue") & "%>&nbsp; </td>" & vbCrLf
                ElseIf dt.Rows(i)("upload") = True Then
                    ' Upload fields render as a 100-pixel-wide image whose source is the
                    ' HTML-encoded stored file name under ../uppic/.
                    columnValue = columnValue & "<TD ALIGN=""center"">&nbsp;<img src=""../uppic/<%=Server.HTMLEncode(rs(""" & dt.Rows(i)("Field") & """) & """")%>"" width=100>&nbsp; </td>" & vbCrLf
                Else
                    columnValue = columnValue & "<TD ALIGN=""center"">&nbsp;<%=Server.HTMLEncode(rs(""" & dt.Rows(i)("Field") & """) & """")%>&nbsp; </td>" & vbCrLf
                End If

            End If
        Next
        line = line.Replace("{columnValue}", columnValue)
        ' The delete-handling code from createDel is inserted last, after all column placeholders
        ' are filled.
        line = line.Replace("{delcode}", createDel())
        Return line

    End Function

End Class
