Imports System.IO
Imports System.Text

Partial Public Class clsCsharp

    ''' <summary>
    ''' Builds a list page and its C# code-behind. It reads two template files, replaces each
    ''' {placeholder} with text generated from the rows of dt and, when path is set, writes the
    ''' results as aspfile.aspx and aspfile.aspx.cs. It returns the page text, a CRLF, then the code
    ''' text. An empty string means generation stopped because no search fields were defined. The
    ''' combo and option loop writes viewValue into dt, so later loops depend on that order, and the
    ''' change stays in dt after the call.
    ''' </summary>
    Public Function createDataList前台(ByVal aspfile As String, ByVal aspModifyFile As String) As String
        Dim text As String

        ' template_type chooses the template folder: True uses the full list templates, False the
        ' template_no_other variants, which are later nested inside the template_list page.
        If template_type Then
            text = Application.StartupPath & "\C#-asp.net\list_foreground.aspx"
        Else
            text = Application.StartupPath & "\C#-asp.net\template_no_other\list_foreground.aspx"
        End If
        ' Templates are read with Encoding.Default, the system ANSI code page, while the output
        ' files are written as gb2312 at the end.
        Dim sr As New StreamReader(text, Encoding.Default)
        Dim listHTML As String = sr.ReadToEnd()
        sr.Close()
        listHTML = listHTML.Replace("{tablename}", dt.TableName)
        listHTML = listHTML.Replace("{aspfile}", aspfile)
        ' The first key returned by all.FindKey(dt) fills {primaryKey} in both texts.
        listHTML = listHTML.Replace("{primaryKey}", all.FindKey(dt)(0))

        If template_type Then
            text = Application.StartupPath & "\C#-asp.net\list_foreground.aspx.cs"
        Else
            text = Application.StartupPath & "\C#-asp.net\template_no_other\list_foreground.aspx.cs"
        End If
        Dim sr_cs As New StreamReader(text, Encoding.Default)
        Dim listCS As String = sr_cs.ReadToEnd()
        sr_cs.Close()
        listCS = listCS.Replace("{tablename}", dt.TableName)
        listCS = listCS.Replace("{aspfile}", aspfile)
        listCS = listCS.Replace("{primaryKey}", all.FindKey(dt)(0))

        '查询项目
        Dim tmp As String = getSeekby()
        ' With no search fields the method shows a message and returns "" before any file is
        ' written, so the caller gets nothing. A missing sort field below only warns.
        If tmp = "" Then
            MessageBox.Show(dt.TableName & "表,您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return ""
        End If
        listHTML = listHTML.Replace("{seekby}", tmp)
        listCS = listCS.Replace("{seekby}", tmp)

        '取排序字段
        tmp = getOrderby()
        ' An empty sort field still lets generation continue, with {orderby} removed. Otherwise a
        ' value such as "id" becomes " order by id desc".
        If tmp = "" Then
            MessageBox.Show(dt.TableName & "表,您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            listHTML = listHTML.Replace("{orderby}", "")
            listCS = listCS.Replace("{orderby}", "")
        Else
            listHTML = listHTML.Replace("{orderby}", " order by " & tmp & " desc")
            listCS = listCS.Replace("{orderby}", " order by " & tmp & " desc")
        End If

        '取标题块
        Dim columnTitle As String = ""
        ' Adds one header cell for each row whose dataListShow is True, in row order. The cell
        ' shows Caption when it is non-null and non-empty and falls back to Field otherwise, so
        ' the header count matches the value cells built later.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                If IsDBNull(dt.Rows(i)("Caption")) = False Then
                    If dt.Rows(i)("Caption") <> "" Then
                        columnTitle &= "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Caption") & "</FONT>  </td>" & vbCrLf
                    Else
                        columnTitle &= "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT>  </td>" & vbCrLf
                    End If
                Else
                    columnTitle &= "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT>  </td>" & vbCrLf
                End If
            End If
        Next
        listHTML = listHTML.Replace("{columnTitle}", columnTitle)
        listHTML = listHTML.Replace("{aspModifyFile}", aspModifyFile)
        listCS = listCS.Replace("{columnTitle}", columnTitle)
        listCS = listCS.Replace("{aspModifyFile}", aspModifyFile)

        '取asp函数
        Dim aspfunction As String = ""
        ' For each combox or optionbox row with a value list, emits a C# get_<Field>(object)
        ' method that switches on the stored value and returns its display text, or "" when
        ' nothing matches.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                aspfunction += "//生成函数" & dt.Rows(i)("caption") & vbCrLf
                aspfunction += "public string get_" & dt.Rows(i)("Field") & "(object " & dt.Rows(i)("Field") & "){" & vbCrLf
                aspfunction += "    string tt = """";" & vbCrLf
                aspfunction += "    switch (" & dt.Rows(i)("Field") & ".ToString())" & vbCrLf
                aspfunction += "    {" & vbCrLf
                ' Value lists hold one "key|text" entry per line. Splitting on CR leaves the LF at
                ' the start of each following entry, and that LF is stripped from the key.
                ' Example: "1|省" CR LF "2|市" splits into "1|省" and LF "2|市", and the second yields
                ' case "2" with text "市".
                Dim comboxValue() As String = CStr(dt.Rows(i)("comboxValue")).Split(vbCr)
                For j = 0 To comboxValue.Length - 1
                    ' IndexOf("|") > 0 needs at least one character before the bar. An entry
                    ' starting with "|" or lacking one, including an empty trailing line, only
                    ' raises a warning and is skipped while generation continues.
                    If comboxValue(j).IndexOf("|") > 0 Then
                        comboxValue(j) = comboxValue(j).Replace(vbCrLf, "")
                        Dim kv() As String = comboxValue(j).Split("|")
                        Dim v As String = kv(1)
                        Dim k As String = kv(0).Replace(vbLf, "").Replace(vbLf, "")
                        aspfunction += "    case """ & k & """:" & vbCrLf
                        aspfunction += "        tt= """ & v & """;" & vbCrLf
                        aspfunction += "        break;" & vbCrLf
                    Else
                        MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                aspfunction += "    }" & vbCrLf
                aspfunction += "    return tt;" & vbCrLf
                aspfunction += "}" & vbCrLf
                ' Storing the call expression in viewValue makes the field-value and export loops
                ' below use the generated lookup instead of the raw column, which is why this loop
                ' has to run before them.
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(dt.Rows[i][""" & dt.Rows(i)("Field") & """])"
            End If
            If dt.Rows(i)("EditType") = "optionbox" And dt.Rows(i)("optionValue") <> "" Then
                aspfunction += "//生成函数" & dt.Rows(i)("caption") & vbCrLf
                aspfunction += "public string get_" & dt.Rows(i)("Field") & "(object " & dt.Rows(i)("Field") & "){" & vbCrLf
                aspfunction += "    string tt = """";" & vbCrLf
                aspfunction += "    switch (" & dt.Rows(i)("Field") & ".ToString())" & vbCrLf
                aspfunction += "    {" & vbCrLf
                ' Same split and key cleanup as the combox branch, but driven by optionValue, with
                ' a warning worded for option boxes.
                Dim optionValue() As String = CStr(dt.Rows(i)("optionValue")).Split(vbCr)
                For j = 0 To optionValue.Length - 1
                    If optionValue(j).IndexOf("|") > 0 Then
                        optionValue(j) = optionValue(j).Replace(vbCrLf, "")
                        Dim kv() As String = optionValue(j).Split("|")
                        Dim v As String = kv(1)
                        Dim k As String = kv(0).Replace(vbLf, "").Replace(vbLf, "")
                        aspfunction += "    case """ & k & """:" & vbCrLf
                        aspfunction += "        tt= """ & v & """;" & vbCrLf
                        aspfunction += "        break;" & vbCrLf
                    Else
                        MessageBox.Show("单选框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                aspfunction += "    }" & vbCrLf
                aspfunction += "    return tt;" & vbCrLf
                aspfunction += "}" & vbCrLf
                dt.Rows(i)("viewValue") = "get_" & dt.Rows(i)("Field") & "(dt.Rows[i][""" & dt.Rows(i)("Field") & """])"
            End If
        Next
        listHTML = listHTML.Replace("{aspfunction}", aspfunction)
        listCS = listCS.Replace("{aspfunction}", aspfunction)



        'asp变量取值
        Dim field_getvalue As String = ""
        ' Emits one C# "string tmp_<Field>" declaration per listed row, each ending with its
        ' caption as a comment. Rows with a viewValue use it. Other combox rows look up their
        ' title through cls_db.getComboxTitle with the combo table, relation, title and condition
        ' fields, and all remaining types take the column's ToString().
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                If dt.Rows(i)("viewValue") <> "" Then
                    Dim ttt As String = "      string tmp_" + dt.Rows(i)("Field") + "=""" + dt.Rows(i)("viewValue") + """;//" & dt.Rows(i)("caption") & vbCrLf
                    field_getvalue &= ttt
                Else
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "combox"
                            field_getvalue &= "      string tmp_" + dt.Rows(i)("Field") + "=cls_db.getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") _
                                               & """, """ & dt.Rows(i)("comboxTableTitleField") & """, dt.Rows[i][""" & dt.Rows(i)("Field") & """],""" & dt.Rows(i)("comboxTabletjField") & """ );//" _
                                               & dt.Rows(i)("caption") & vbCrLf
                        Case "optionbox"
                            field_getvalue &= "      string tmp_" + dt.Rows(i)("Field") + "=dt.Rows[i][""" & dt.Rows(i)("Field") & """].ToString();//" _
                                               & dt.Rows(i)("caption") & vbCrLf
                        Case "textbox"
                            field_getvalue &= "      string tmp_" + dt.Rows(i)("Field") + "=dt.Rows[i][""" & dt.Rows(i)("Field") & """].ToString();//" _
                                               & dt.Rows(i)("caption") & vbCrLf
                        Case Else
                            field_getvalue &= "      string tmp_" + dt.Rows(i)("Field") + "=dt.Rows[i][""" & dt.Rows(i)("Field") & """].ToString();//" _
                                               & dt.Rows(i)("caption") & vbCrLf
                    End Select
                End If
            End If
        Next
        listHTML = listHTML.Replace("{field_getValue}", field_getvalue)
        listCS = listCS.Replace("{field_getValue}", field_getvalue)

        '数据列表字段赋值
        Dim columnValue As String = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                ' Each value cell links to <TableName>_view.aspx with the row's id column and
                ' shows tmp_<Field> in its title attributes. For the visible text it passes
                ' tmp_<Field> with 30 to cls_db.subStr, so these names must match the declarations
                ' above.
                columnValue &= "          <td align=""left"" title='<%=tmp_" + dt.Rows(i)("Field") + "%>'> <a href=""" & dt.TableName & "_view.aspx?id=<%=dt.Rows[i][""id""]%>"" title='<%=tmp_" + dt.Rows(i)("Field") + "%>'> <%=cls_db.subStr(tmp_" + dt.Rows(i)("Field") + ",30)%> </a>  </td>" & vbCrLf
            End If
        Next
        listHTML = listHTML.Replace("{columnValue}", columnValue)
        listCS = listCS.Replace("{columnValue}", columnValue)

        '查询语句
        Dim seek_combox As String = ""
        Dim seek_code As String = ""
        Dim seek_event As String = ""
        Dim seek_init As String = ""
        ' Only combox rows flagged seekby get a search control. Each one produces a postback
        ' DropDownList named after the field, a <Field>_SelectedIndexChanged handler that rebinds
        ' through DbListBind, and a filter clause.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("seekby") = True Then
                '生成组合框
                If dt.Rows(i)("comboxTable") = "" Then
                    '如果是在HTML中的组合框
                    seek_combox &= dt.Rows(i)("caption") & ":<asp:DropDownList ID=""" & dt.Rows(i)("Field") & """ runat=""server"" onselectedindexchanged=""" & dt.Rows(i)("Field") & "_SelectedIndexChanged""  AutoPostBack=""True"">" & vbCrLf
                    ' The leading item has value "", which the generated filter below treats as no
                    ' filter for that field.
                    seek_combox &= "<asp:ListItem Value="""">Please select</asp:ListItem>" & vbCrLf
                    '取值
                    Dim comboxValue() As String = Trim(CStr(dt.Rows(i)("comboxValue"))).Split(vbCr)
                    For j = 0 To comboxValue.Length - 1
                        If comboxValue(j).IndexOf("|") > 0 Then
                            comboxValue(j) = comboxValue(j).Replace(vbCrLf, "")
                            Dim kv() As String = comboxValue(j).Split("|")
                            Dim v As String = kv(1)
                            Dim k As String = kv(0).Replace(vbLf, "")
                            seek_combox &= "<asp:ListItem Value=""" & k & """>" & v & "</asp:ListItem>" & vbCrLf
                        Else
                            MessageBox.Show("组合框" & dt.Rows(i)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Next
                    seek_combox &= "</asp:DropDownList>" & vbCrLf
                Else
                    '如果是在数据库中的组合框
                    seek_combox &= dt.Rows(i)("caption") & ":<asp:DropDownList ID=""" & dt.Rows(i)("Field") & """ runat=""server"" onselectedindexchanged=""" & dt.Rows(i)("Field") & "_SelectedIndexChanged""  AutoPostBack=""True""></asp:DropDownList>" & vbCrLf
                    ' When comboxTable is set, the dropdown is emitted empty. A cls_db.initCombox
                    ' call with the table, title, relation, condition and order fields is
                    ' collected into {seek_init} to fill it.
                    seek_init += "cls_db.initCombox(" + dt.Rows(i)("Field") + ", """ + dt.Rows(i)("comboxTable") + """,""" + dt.Rows(i)("comboxTableTitleField") + """,""" + dt.Rows(i)("comboxTableRelationField") + """,""" + dt.Rows(i)("comboxTabletjField") _
                    + """,""" + dt.Rows(i)("comboxTableOrderbyField") + """);" + vbCrLf
                End If

                '生成事件
                seek_event &= "    protected void " & dt.Rows(i)("Field") & "_SelectedIndexChanged(object sender, EventArgs e)" & vbCrLf
                seek_event &= "    {" & vbCrLf
                seek_event &= "          DbListBind();" & vbCrLf
                seek_event &= "    }" & vbCrLf

                '生成搜索的值
                seek_code &= "        if (" & dt.Rows(i)("Field") & ".SelectedValue != null && " & dt.Rows(i)("Field") & ".SelectedValue != """")//" & dt.Rows(i)("caption") & vbCrLf
                seek_code &= "        {" & vbCrLf
                ' The generated C# appends " and <Field> like '<value>'" to tj and doubles single
                ' quotes in the selected value. With value 2 for a field named area, the clause is
                ' " and area like '2'".
                seek_code &= "            tj += "" and " & dt.Rows(i)("Field") & " like '"" + " & dt.Rows(i)("Field") & ".SelectedValue.Replace(""'"", ""''"")+""'"";" & vbCrLf
                seek_code &= "        }" & vbCrLf
            End If
        Next
        ' Every fragment goes into both the page text and the code text. Replace leaves a text
        ' unchanged when it lacks the placeholder, so each template only needs the tokens it uses.
        listHTML = listHTML.Replace("{seek_combox}", seek_combox)
        listHTML = listHTML.Replace("{seek_event}", seek_event)
        listHTML = listHTML.Replace("{seek_code}", seek_code)
        listHTML = listHTML.Replace("{seek_init}", seek_init)
        listCS = listCS.Replace("{seek_combox}", seek_combox)
        listCS = listCS.Replace("{seek_event}", seek_event)
        listCS = listCS.Replace("{seek_code}", seek_code)
        listCS = listCS.Replace("{seek_init}", seek_init)

        '生成数据到导出文件
        Dim seek_title As String = ""
        Dim seek_value As String = ""
        ' Builds export header and cell lines as "tmp +=" statements over dt_out, following the
        ' same viewValue and EditType rules as the tmp_ declarations above.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                seek_title += "tmp += ""<td align='left'>" + dt.Rows(i)("caption") + "  </td>"";" + vbCrLf
                If dt.Rows(i)("viewValue") <> "" Then
                    seek_value += "tmp += ""<td align='left'>""+" + dt.Rows(i)("viewValue") + "+""  </td>"";" + vbCrLf
                Else
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "combox"
                            seek_value &= "tmp += ""<td align='left'>""+cls_db.getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") _
                                               & """, """ & dt.Rows(i)("comboxTableTitleField") & """, dt_out.Rows[i][""" & dt.Rows(i)("Field") & """],""" & dt.Rows(i)("comboxTabletjField") & """ )+""  </td>"";" & vbCrLf
                        Case "optionbox"
                            seek_value += "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + vbCrLf
                        Case "textbox"
                            seek_value += "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + vbCrLf
                        Case Else
                            seek_value += "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + vbCrLf
                    End Select
                End If
            End If
        Next

        Dim listModifyHTML, listModifyCS As String
        listModifyHTML = ""
        listModifyCS = ""
        ' With template_type False, the list page and code are nested in the template_list page.
        ' {table_list} receives listHTML and {table_code} receives listCS, both in that page and
        ' in its companion file, whose path is template_list plus ".cs".
        If template_type = False Then
            text = template_list
            Dim sr_modify As New StreamReader(text, Encoding.Default)

            '生成修改页面
            listModifyHTML = sr_modify.ReadToEnd()
            sr_modify.Close()
            Dim sr_modify_cs As New StreamReader(text + ".cs", Encoding.Default)
            listModifyHTML = listModifyHTML.Replace("{table_list}", listHTML) '生成内容
            listModifyHTML = listModifyHTML.Replace("{table_code}", listCS) '生成代码

            '生成修改页面CS
            listModifyCS = sr_modify_cs.ReadToEnd()
            sr_modify_cs.Close()
            listModifyCS = listModifyCS.Replace("{table_list}", listHTML) '生成内容
            listModifyCS = listModifyCS.Replace("{table_code}", listCS) '生成代码

            '修改模块页面中引用的代码模块名
            Dim codeFileName As String = text.Substring(text.LastIndexOf("\") + 1) & ".cs"
            listModifyHTML = listModifyHTML.Replace("CodeFile=""" & codeFileName & """", "CodeFile=""" & aspfile & ".aspx.cs""")
        End If


        ' An empty path skips writing, but the texts are still returned. Existing files are
        ' overwritten, because append is False, and encoded as gb2312.
        If path <> "" Then
            If template_type Then
                '用列表模板生成 修改代码
                Dim sw As New StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(listHTML)
                sw.Close()
                sw = New StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(listCS)
                sw.Close()
            Else
                '用列表模板中的修改生成代码
                '生成修改页面
                Dim sw As New StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(listModifyHTML)
                sw.Close()
                ' Reassigning listHTML here and listCS below makes the return value match what was
                ' written to disk in the nested-template case.
                listHTML = listModifyHTML
                '生成修改页面CS
                sw = New StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(listModifyCS)
                sw.Close()
                listCS = listModifyCS
            End If
        End If

        ' Callers get the page and the code-behind joined by one CRLF. With an empty path and
        ' template_type False, these are the unnested list texts.
        Return listHTML & vbCrLf & listCS
    End Function
End Class
