Imports System.Text
Imports System.IO

Partial Public Class clsAsp

    'create datalist.asp
    Public Function createDataList(ByVal aspfile As String, ByVal aspModifyFile As String) As String
        ' Fills the list.asp template from the asp folder beside the program. The search controls,
        ' sort order, column headers, lookup functions, value cells and delete code are each built
        ' as text. Each one then replaces its placeholder through Replace, which swaps every
        ' occurrence.
        Dim templetFile As String = "list.asp"
        Dim i As Integer
        Dim content As String
        ' Encoding.Default is the system ANSI code page, so the template must be saved in it. A
        ' missing file raises an exception before anything is replaced.
        Dim file As StreamReader = New StreamReader(Application.StartupPath & "\asp\" & templetFile, System.Text.Encoding.Default)
        createDataList = ""
        content = file.ReadToEnd
        file.Close()
        content = content.Replace("{tablename}", dt.TableName)
        content = content.Replace("{aspfile}", aspfile)
        ' FindKey's first element is inserted unchanged, even when it is the "无" marker that the
        ' other generators test for.
        content = content.Replace("{primaryKey}", FindKey(dt)(0))
        '替换搜索组合框
        Dim seek_combox As String = ""
        Dim seek_combox_code As String = ""
        Dim seek_code As String = ""
        Dim page_combox As String = ""
        Dim page_combox_control As String = ""
        For i = 0 To dt.Rows.Count - 1
            ' Only rows with seekby set take part in search. Combo fields become drop-downs
            ' filtered by exact value, and every other edit type joins a keyword search.
            If dt.Rows(i)("seekby") = True Then
                Select Case dt.Rows(i)("EditType").ToString
                    Case "combox"
                        '如果连接表为空
                        If dt.Rows(i)("comboxTable") = "" Then
                            ' With no linked table, the options come from the comboxValue text,
                            ' one value|name pair per line, placed after an empty first option.
                            seek_combox += dt.Rows(i)("caption") & ":<SELECT NAME=""" & dt.Rows(i)("Field") & """ ID=""" & dt.Rows(i)("Field") & """>" + vbNewLine + "<option Value="""">Please select</option>" + vbNewLine


                            '调用下面代码获得组合框的值
                            Dim comboxValue As String = Trim(dt.Rows(i)("comboxValue"))
                            ' The value is trimmed first, so a trailing line break leaves no empty
                            ' piece to warn about.
                            Dim comboxValue_Array = comboxValue.Split(vbCrLf)
                            Dim e As Integer
                            For e = 0 To comboxValue_Array.Length - 1
                                ' The bar must follow at least one character. A line that starts
                                ' with "|" or has no bar shows the warning and is skipped, and the
                                ' rest of the list is still processed.
                                If comboxValue_Array(e).IndexOf("|") > 0 Then
                                    comboxValue_Array(e) = comboxValue_Array(e).Replace(vbCrLf, "")
                                    Dim m As String() = comboxValue_Array(e).Split("|")
                                    ' Only the text between the first and second bar becomes the
                                    ' label, so "2|B|x" shows "B". Line feeds are stripped from
                                    ' the value part, so a piece that begins with one still yields
                                    ' the value "2".
                                    Dim optionName As String = m(1)
                                    Dim optionValue As String = m(0).Replace(vbLf, "")

                                    ' The generated option compares the request value with its own
                                    ' value, so the selected entry stays selected after a search
                                    ' post.
                                    seek_combox += "<option Value=""" + optionValue + """ <%if request(""" & dt.Rows(i)("field") & """)=""" + optionValue + """ then response.write "" selected""%>>" + optionName + "</option>" + vbNewLine
                                Else
                                    MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Next
                            seek_combox = seek_combox + "</SELECT>" + vbNewLine
                        Else
                            '生成搜索里的自定义组合框
                            seek_combox += dt.Rows(i)("caption") & ":<SELECT NAME=""" & dt.Rows(i)("Field") & """ ID=""" & dt.Rows(i)("Field") & """ ><%=createCombox(""" & dt.Rows(i)("comboxTable") & """,""" & dt.Rows(i)("comboxTableRelationField") & """,""" & dt.Rows(i)("comboxTableTitleField") & """,""" & dt.Rows(i)("comboxTabletjField") & """,""" & dt.Rows(i)("comboxTableOrderbyField") & """," & dt.Rows(i)("field") & ")%></SELECT>" & vbNewLine


                        End If
                        '用于做搜索提交
                        seek_combox_code += "if request(""" & dt.Rows(i)("field") & """)<>"""" then tj=tj&""and " & dt.Rows(i)("field") & " like '""&replace(request(""" & dt.Rows(i)("field") & """),""'"",""''"")&""'""" & vbNewLine
                        '用于做分页提交
                        page_combox += dt.Rows(i)("field") & "=<%=Server.URLEncode(request(""" & dt.Rows(i)("field") & """))%>&"
                        ' Each search combo contributes three pieces. The first is a tj condition
                        ' using like on the request value with its quotes doubled; it has no
                        ' wildcards, so it matches the whole value. The second is a URL-encoded
                        ' query pair ending in & for paging links, and the third is a hidden input
                        ' that carries the value across form posts.
                        page_combox_control += "<input type=""hidden"" name=""" & dt.Rows(i)("field") & """ value=""<%=Server.HTMLEncode(request(""" & dt.Rows(i)("field") & """))%>"">" & vbNewLine

                    Case "textbox"
                        ' Text fields and every other type append an or-term that matches keyword
                        ' anywhere in the field.
                        seek_code += " or " & dt.Rows(i)("field") & " like '%""&keyword&""%'"
                    Case Else
                        seek_code += " or " & dt.Rows(i)("field") & " like '%""&keyword&""%'"
                End Select
            End If
        Next
        content = content.Replace("{seek_combox}", seek_combox)
        content = content.Replace("{seek_combox_code}", seek_combox_code)
        ' Substring(4) removes the leading " or " of the first term. For fields title and body,
        ' the page gets tj=tj&"and (title like '%"&keyword&"%' or body like '%"&keyword&"%')"
        ' inside an if keyword <> "" test.
        If seek_code <> "" Then seek_code = "if keyword <> """" Then" + vbNewLine + "  tj=tj&""and (" & seek_code.Substring(4) & ")""" + vbNewLine + "end if" + vbNewLine
        content = content.Replace("{seek_code}", seek_code)
        ' Both paging pieces are empty when there is no combo search field, so their placeholders
        ' simply disappear.
        content = content.Replace("{page_combox}", page_combox)
        content = content.Replace("{page_combox_control}", page_combox_control)

        ' 替换排序
        Dim orderby As String = getOrderby()
        ' A missing sort order only raises a warning; the placeholder is cleared and the page is
        ' still produced. Otherwise, the sort is always descending.
        If orderby = "" Then
            MessageBox.Show("您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            content = content.Replace("{orderby}", "")
        Else
            content = content.Replace("{orderby}", " order by " & orderby & " desc")
        End If

        '列显示标题
        Dim columnTitle As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                ' The header uses Caption, falling back to Field when Caption is Null or empty.
                ' The header loop and the value loop apply the same dataListShow test in row
                ' order, which keeps the columns aligned.
                If Not IsDBNull(dt.Rows(i)("Caption")) Then
                    If dt.Rows(i)("Caption") <> "" Then
                        columnTitle = columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Caption") & "</FONT> </td>" & vbNewLine
                    Else
                        columnTitle = columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT> </td>" & vbNewLine
                    End If
                Else
                    columnTitle = columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT> </td>" & vbNewLine
                End If
            End If
        Next
        content = content.Replace("{columnTitle}", columnTitle)
        content = content.Replace("{aspModifyFile}", aspModifyFile)
        '生成asp函数
        Dim aspfunction As String = ""
        For i = 0 To dt.Rows.Count - 1
            ' A lookup function is generated only when the list text is non-empty. Its Select Case
            ' returns Empty for values that are not listed, so such cells show nothing.
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                aspfunction = aspfunction & "'生成函数" & dt.Rows(i)("caption") & vbCrLf
                aspfunction += "function get_" & dt.Rows(i)("Field") & "(" & dt.Rows(i)("Field") & ")" & vbNewLine
                aspfunction += "    Select Case " & dt.Rows(i)("Field") & vbNewLine
                '调用下面代码获得组合框的值
                Dim comboxValue As String = dt.Rows(i)("comboxValue")
                ' Unlike the search list, this text is not trimmed, so a trailing line break
                ' leaves a piece without a bar, and that piece shows the warning.
                Dim comboxValue_Array = comboxValue.Split(vbCrLf)
                Dim e As Integer
                For e = 0 To comboxValue_Array.Length - 1
                    If comboxValue_Array(e).IndexOf("|") > 0 Then
                        comboxValue_Array(e) = comboxValue_Array(e).Replace(vbCrLf, "")
                        Dim m As String() = comboxValue_Array(e).Split("|")
                        Dim optionName As String = m(1)
                        Dim optionValue As String = m(0).Replace(vbLf, "").Replace(vbLf, "")
                        aspfunction = aspfunction + "    Case """ + optionValue + """" + vbNewLine
                        aspfunction += "        get_" & dt.Rows(i)("Field") & " = """ & optionName & """" & vbNewLine
                    Else
                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                aspfunction = aspfunction + "    End Select" + vbNewLine
                aspfunction = aspfunction + "end function" & vbNewLine
                ' Writing viewValue back into dt makes the cell loop below print
                ' get_Field(rs("Field")) for this column. This loop must therefore run first, and
                ' the change remains in dt after the call.
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(rs(""" & dt.Rows(i)("Field") & """))"
            End If
            ' Option boxes get the same kind of function, built from optionValue instead of
            ' comboxValue.
            If dt.Rows(i)("EditType") = "optionbox" And dt.Rows(i)("optionValue") <> "" Then
                aspfunction = aspfunction & "'生成函数" & dt.Rows(i)("caption") & vbCrLf
                aspfunction += "function get_" & dt.Rows(i)("Field") & "(" & dt.Rows(i)("Field") & ")" & vbNewLine
                aspfunction += "    Select Case " & dt.Rows(i)("Field") & vbNewLine
                '调用下面代码获得组合框的值
                Dim optionValue As String = dt.Rows(i)("optionValue")
                Dim optionValue_Array = optionValue.Split(vbCrLf)
                Dim e As Integer
                For e = 0 To optionValue_Array.Length - 1
                    If optionValue_Array(e).IndexOf("|") > 0 Then
                        optionValue_Array(e) = optionValue_Array(e).Replace(vbCrLf, "")
                        Dim m As String() = optionValue_Array(e).Split("|")
                        Dim optionName As String = m(1)
                        Dim optionValueTmp As String = m(0).Replace(vbLf, "").Replace(vbLf, "")
                        aspfunction = aspfunction + "    Case """ + optionValueTmp + """" + vbNewLine
                        aspfunction += "        get_" & dt.Rows(i)("Field") & " = """ & optionName & """" & vbNewLine
                    Else
                        MessageBox.Show("单选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                aspfunction = aspfunction + "    End Select" + vbNewLine
                aspfunction = aspfunction + "end function" & vbNewLine
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(rs(""" & dt.Rows(i)("Field") & """))"
            End If
        Next
        content = content.Replace("{aspfunction}", aspfunction)
        ' 替换数据列
        Dim columnValue As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                ' A non-empty viewValue is written as an ASP expression, so it must be valid
                ' VBScript.
                If dt.Rows(i)("viewValue") <> "" Then
                    columnValue &= "          <TD ALIGN=""center"">&nbsp;<%=" + dt.Rows(i)("viewValue") + "%>&nbsp; </td>" & vbNewLine
                Else
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "combox"
                            ' Combo fields without a lookup function show the title that
                            ' getComboxTitle finds from the linked table settings and the raw
                            ' value.
                            columnValue = columnValue & "          <td align=""left""> <%=getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, rs(""" & dt.Rows(i)("Field") & """),""" & dt.Rows(i)("comboxTabletjField") & """ )%>  </td>" & vbNewLine
                        Case "optionbox"
                            ' Option boxes, text boxes and every other type print the recordset
                            ' value as it is.
                            columnValue = columnValue & "          <td align=""left""> <%=rs(""" & dt.Rows(i)("Field") & """)%>  </td>" & vbNewLine
                        Case "textbox"
                            columnValue = columnValue & "          <td align=""left""> <%=rs(""" & dt.Rows(i)("Field") & """)%>  </td>" & vbNewLine
                        Case Else
                            columnValue = columnValue & "          <td align=""left""> <%=rs(""" & dt.Rows(i)("Field") & """)%>  </td>" & vbNewLine
                    End Select
                End If
            End If
        Next
        content = content.Replace("{columnValue}", columnValue)
        '生成删除代码
        content = content.Replace("{delcode}", createDel())

        Return content
    End Function


End Class
