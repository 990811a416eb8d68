Imports System.Windows.Forms
Imports System.Drawing
Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class clsCsharp

    Public Function createDataList_left_fix(ByVal aspfile As String, ByVal aspModifyFile As String) As String
        Dim i As Integer
        Dim str_aspx As String, left_columnTitle As String
        Dim right_columnTitle As String
        Dim str_aspx_cs As String
        Dim left_columnValue As String
        Dim right_columnValue As String


        ' Loads the .aspx list template from the application folder and fills in the table name,
        ' the page name and the first entry that all.FindKey returns for dt; the .aspx.cs template
        ' below gets the same three replacements, so both files agree on these names.
        Dim sr As New StreamReader(Application.StartupPath & "\C#-asp.net\list_left_fix.aspx", System.Text.Encoding.Default)
        str_aspx = sr.ReadToEnd()
        sr.Close()
        str_aspx = str_aspx.Replace("{tablename}", dt.TableName)
        str_aspx = str_aspx.Replace("{aspfile}", aspfile)
        str_aspx = str_aspx.Replace("{primaryKey}", all.FindKey(dt)(0))


        Dim sr_cs As New StreamReader(Application.StartupPath & "\C#-asp.net\list_left_fix.aspx.cs", System.Text.Encoding.Default)
        str_aspx_cs = sr_cs.ReadToEnd()
        sr_cs.Close()
        str_aspx_cs = str_aspx_cs.Replace("{tablename}", dt.TableName)
        str_aspx_cs = str_aspx_cs.Replace("{aspfile}", aspfile)
        str_aspx_cs = str_aspx_cs.Replace("{primaryKey}", all.FindKey(dt)(0))



        Dim tj_str As String
        ' getSeekby returns the text for the {seekby} placeholder. An empty result is fatal: the
        ' function shows a message and exits, returning Nothing, and neither file is written.
        tj_str = getSeekby()
        If tj_str = "" Then
            MessageBox.Show(dt.TableName + "表,您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        Else
            str_aspx = str_aspx.Replace("{seekby}", tj_str)
            str_aspx_cs = str_aspx_cs.Replace("{seekby}", tj_str)
        End If


        '找生成表的排序字段

        tj_str = getOrderby()
        ' A missing sort field only shows a warning; {orderby} becomes empty and generation
        ' continues. Otherwise a field list such as "id" becomes " order by id desc", so the list
        ' is always sorted in descending order.
        If tj_str = "" Then
            MessageBox.Show(dt.TableName + "表,您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            str_aspx = str_aspx.Replace("{orderby}", "")
            str_aspx_cs = str_aspx_cs.Replace("{orderby}", "")
        Else
            str_aspx = str_aspx.Replace("{orderby}", " order by " + tj_str + " desc")
            str_aspx_cs = str_aspx_cs.Replace("{orderby}", " order by " + tj_str + " desc")
        End If


        ' The list is split into a fixed left block and a scrolling right block. Each row of dt
        ' with dataListShow set adds one header cell: to the left block when dg_left_fix is True,
        ' otherwise to the right block, in dt row order.
        left_columnTitle = ""
        right_columnTitle = ""

        '生成每个表单的数据头
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("dataListShow") = True Then

                If dt.Rows(i).Item("dg_left_fix") = True Then
                    ' The header text is Caption, or Field when Caption is DBNull or empty. For
                    ' example, Caption "Name" gives a cell showing Name, and an empty Caption on
                    ' field "uname" shows uname.
                    If Not IsDBNull(dt.Rows(i)("Caption")) Then
                        If dt.Rows(i)("Caption") <> "" Then
                            left_columnTitle = left_columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Caption") & "</FONT>  </td>" & Chr(13) & Chr(10)
                        Else
                            left_columnTitle = left_columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT>  </td>" & Chr(13) & Chr(10)
                        End If
                    Else
                        left_columnTitle = left_columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT>  </td>" & Chr(13) & Chr(10)
                    End If
                Else
                    If Not IsDBNull(dt.Rows(i)("Caption")) Then
                        If dt.Rows(i)("Caption") <> "" Then
                            right_columnTitle = right_columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Caption") & "</FONT>  </td>" & Chr(13) & Chr(10)
                        Else
                            right_columnTitle = right_columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT>  </td>" & Chr(13) & Chr(10)
                        End If
                    Else
                        right_columnTitle = right_columnTitle & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(i)("Field") & "</FONT>  </td>" & Chr(13) & Chr(10)
                    End If
                End If
            End If
        Next i

        ' The header placeholders and {aspModifyFile} are replaced in both templates so either may
        ' use them.
        str_aspx = str_aspx.Replace("{left_columnTitle}", left_columnTitle)
        str_aspx = str_aspx.Replace("{right_columnTitle}", right_columnTitle)
        str_aspx = str_aspx.Replace("{aspModifyFile}", aspModifyFile)
        str_aspx_cs = str_aspx_cs.Replace("{left_columnTitle}", left_columnTitle)
        str_aspx_cs = str_aspx_cs.Replace("{right_columnTitle}", right_columnTitle)
        str_aspx_cs = str_aspx_cs.Replace("{aspModifyFile}", aspModifyFile)

        '生成显示函数
        tj_str = ""
        ' For each combox or optionbox row with a non-empty value list, emits a C# method
        ' get_Field(object) whose switch maps a stored code to its display text; unmatched codes
        ' return an empty string.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("EditType") = "combox" And dt.Rows(i).Item("comboxValue") <> "" Then
                tj_str = tj_str + "//生成函数" & dt.Rows(i).Item("caption") & Chr(13) & Chr(10)
                tj_str = tj_str + "public string get_" & dt.Rows(i).Item("Field") & "(object " & dt.Rows(i).Item("Field") & "){" & Chr(13) & Chr(10)
                tj_str = tj_str + "    string tt = """";" + Chr(13) + Chr(10)

                tj_str = tj_str + "    switch (" & dt.Rows(i).Item("Field") & ".ToString())" & Chr(13) & Chr(10)
                tj_str = tj_str + "    {" + Chr(13) + Chr(10)

                ' The value list is split on CR, so each entry after the first still starts with
                ' LF, which the IndexOf test strips. For "1|A" CR LF "2|B" this emits case "1":
                ' tt= "A"; and case "2": tt= "B";. Only the first two pipe-separated parts are
                ' used.
                Dim tmp_str As String = dt.Rows(i).Item("comboxValue")
                Dim temp_str() As String
                Dim cc As String
                Dim aa As String
                Dim temp_arr() As String
                temp_str = tmp_str.Split(Chr(13))
                For j As Integer = 0 To temp_str.Length - 1
                    ' An entry with no pipe, one that starts with a pipe (IndexOf gives 0), or a
                    ' blank line left by a trailing line break fails this test. It shows one
                    ' warning per such entry and emits no case for it.
                    If temp_str(j).Replace(Chr(10), "").IndexOf("|") > 0 Then
                        temp_str(j) = temp_str(j).Replace(Chr(13) + Chr(10), "")
                        temp_arr = temp_str(j).Split("|")
                        cc = temp_arr(1)
                        aa = temp_arr(0).Replace(Chr(10), "").Replace(Chr(10), "")

                        tj_str = tj_str & "    case """ & aa & """:" & Chr(13) & Chr(10)
                        tj_str = tj_str & "        tt= """ & cc & """;" & Chr(13) & Chr(10)
                        tj_str = tj_str & "        break;" & Chr(13) & Chr(10)
                    Else
                        MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next

                tj_str = tj_str + "    }" + Chr(13) + Chr(10)
                tj_str = tj_str + "    return tt;" + Chr(13) + Chr(10)
                tj_str = tj_str + "}" + Chr(13) + Chr(10)


                ' Writes the call expression back into dt's viewValue column, for example
                ' get_sex(dt.Rows[i]["sex"]) for field sex. The column-value and export loops
                ' below read viewValue, so this loop must run before them. The change stays in dt
                ' after this function returns.
                dt.Rows(i).Item("viewValue") = "get_" & dt.Rows(i).Item("Field") & "(dt.Rows[i][""" & dt.Rows(i).Item("Field") & """])"
            End If
            If dt.Rows(i).Item("EditType") = "optionbox" And dt.Rows(i).Item("optionValue") <> "" Then
                tj_str = tj_str + "//生成函数" & dt.Rows(i).Item("caption") & Chr(13) & Chr(10)
                tj_str = tj_str + "public string get_" & dt.Rows(i).Item("Field") & "(object " & dt.Rows(i).Item("Field") & "){" & Chr(13) & Chr(10)
                tj_str = tj_str + "    string tt = """";" + Chr(13) + Chr(10)
                tj_str = tj_str + "    switch (" & dt.Rows(i).Item("Field") & ".ToString())" & Chr(13) & Chr(10)
                tj_str = tj_str + "    {" + Chr(13) + Chr(10)

                ' Same parsing and case generation as the combox branch, applied to the optionbox
                ' value list.
                Dim tmp_str As String = dt.Rows(i).Item("optionValue")
                Dim temp_str() As String
                Dim cc As String
                Dim aa As String
                Dim temp_arr() As String
                temp_str = tmp_str.Split(Chr(13))
                For j As Integer = 0 To temp_str.Length - 1
                    If temp_str(j).Replace(Chr(10), "").IndexOf("|") > 0 Then
                        temp_str(j) = temp_str(j).Replace(Chr(13) + Chr(10), "")
                        temp_arr = temp_str(j).Split("|")
                        cc = temp_arr(1)
                        aa = temp_arr(0).Replace(Chr(10), "").Replace(Chr(10), "")

                        tj_str = tj_str & "    case """ & aa & """:" & Chr(13) & Chr(10)
                        tj_str = tj_str & "        tt= """ & cc & """;" & Chr(13) & Chr(10)
                        tj_str = tj_str & "        break;" & Chr(13) & Chr(10)
                    Else
                        MessageBox.Show("单选框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next

                tj_str = tj_str + "    }" + Chr(13) + Chr(10)
                tj_str = tj_str + "    return tt;" + Chr(13) + Chr(10)
                tj_str = tj_str + "}" + Chr(13) + Chr(10)


                dt.Rows(i).Item("viewValue") = "get_" & dt.Rows(i).Item("Field") & "(dt.Rows[i][""" & dt.Rows(i).Item("Field") & """])"
            End If
        Next


        ' Every generated get_ method goes into {aspfunction} in both templates; if no row
        ' qualifies, the placeholder becomes empty.
        str_aspx = str_aspx.Replace("{aspfunction}", tj_str)
        str_aspx_cs = str_aspx_cs.Replace("{aspfunction}", tj_str)

        '生成列的内容
        left_columnValue = ""
        right_columnValue = ""
        ' Builds the data cells in the same left/right split and row order as the headers, so each
        ' cell lines up with its title. A non-empty viewValue is emitted as an inline expression
        ' that calls the generated get_ method.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("dataListShow") = True Then
                If dt.Rows(i).Item("dg_left_fix") = True Then
                    If dt.Rows(i)("viewValue") <> "" Then
                        left_columnValue = left_columnValue & "          <td align=""left""> &nbsp;<%=" + dt.Rows(i)("viewValue") + "%>&nbsp;  </td>" & Chr(13) & Chr(10)
                    Else
                        ' Without viewValue, a combox column looks up its display title at run
                        ' time through cls_db.getComboxTitle. It passes the lookup table, the
                        ' relation field, the title field, the row's value and the
                        ' comboxTabletjField condition field. Every other edit type prints the raw
                        ' column value.
                        Select Case dt.Rows(i)("EditType").ToString()
                            Case "combox"
                                left_columnValue = left_columnValue & "          <td align=""left"" title=''> <%=cls_db.getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, dt.Rows[i][""" & dt.Rows(i)("Field") & """],""" & dt.Rows(i)("comboxTabletjField") & """ )%>  </td>" & Chr(13) & Chr(10)
                            Case "optionbox"
                                left_columnValue = left_columnValue & "          <td align=""left""> <%=dt.Rows[i][""" & dt.Rows(i)("Field") & """]%>  </td>" & Chr(13) & Chr(10)
                            Case "textbox"
                                left_columnValue = left_columnValue & "          <td align=""left""> <%=dt.Rows[i][""" & dt.Rows(i)("Field") & """]%>  </td>" & Chr(13) & Chr(10)
                            Case Else
                                left_columnValue = left_columnValue & "          <td align=""left""> <%=dt.Rows[i][""" & dt.Rows(i)("Field") & """]%>  </td>" & Chr(13) & Chr(10)
                        End Select


                    End If
                Else
                    If dt.Rows(i)("viewValue") <> "" Then
                        right_columnValue = right_columnValue & "          <td align=""left""> &nbsp;<%=" + dt.Rows(i)("viewValue") + "%>&nbsp;  </td>" & Chr(13) & Chr(10)
                    Else
                        Select Case dt.Rows(i)("EditType").ToString()
                            Case "combox"
                                right_columnValue = right_columnValue & "          <td align=""left""> <%=cls_db.getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, dt.Rows[i][""" & dt.Rows(i)("Field") & """],""" & dt.Rows(i)("comboxTabletjField") & """ )%>  </td>" & Chr(13) & Chr(10)
                            Case "optionbox"
                                right_columnValue = right_columnValue & "          <td align=""left""> <%=dt.Rows[i][""" & dt.Rows(i)("Field") & """]%>  </td>" & Chr(13) & Chr(10)
                            Case "textbox"
                                right_columnValue = right_columnValue & "          <td align=""left""> <%=dt.Rows[i][""" & dt.Rows(i)("Field") & """]%>  </td>" & Chr(13) & Chr(10)
                            Case Else
                                right_columnValue = right_columnValue & "          <td align=""left""> <%=dt.Rows[i][""" & dt.Rows(i)("Field") & """]%>  </td>" & Chr(13) & Chr(10)
                        End Select
                    End If
                End If
            End If
        Next i

        ' Cell placeholders are replaced in both templates.
        str_aspx = str_aspx.Replace("{left_columnValue}", left_columnValue)
        str_aspx = str_aspx.Replace("{right_columnValue}", right_columnValue)
        str_aspx_cs = str_aspx_cs.Replace("{left_columnValue}", left_columnValue)
        str_aspx_cs = str_aspx_cs.Replace("{right_columnValue}", right_columnValue)

        '生成删除操作
        str_aspx = str_aspx.Replace("{delcode}", createDel())
        str_aspx_cs = str_aspx_cs.Replace("{delcode}", createDel())
        '生成组合
        Dim seek_combox As String
        seek_combox = ""
        Dim seek_code As String
        seek_code = ""
        Dim seek_event As String
        seek_event = ""

        Dim seek_init As String
        seek_init = ""

        ' Only combox rows marked seekby become search drop-downs. Each one gets an AutoPostBack
        ' DropDownList, a SelectedIndexChanged handler that calls DbListBind, and a filter clause.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("EditType") = "combox" And dt.Rows(i).Item("seekby") = True Then '在组合框中生成需要的组合
                ' With no lookup table, the list items are written statically from comboxValue,
                ' after a first item with an empty value. Entries without a valid pipe trigger the
                ' same warning as above.
                If dt.Rows(i).Item("comboxTable") = "" Then
                    seek_combox = seek_combox + dt.Rows(i).Item("caption") & ":<asp:DropDownList ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"" onselectedindexchanged=""" & dt.Rows(i).Item("Field") & "_SelectedIndexChanged""  AutoPostBack=""True"">" & Chr(13) & Chr(10)
                    seek_combox = seek_combox + "<asp:ListItem Value="""">Please select</asp:ListItem>" + Chr(13) + Chr(10)
                    Dim tmp_str As String = Trim(dt.Rows(i).Item("comboxValue"))
                    Dim temp_str() As String
                    Dim cc As String
                    Dim aa As String
                    Dim temp_arr() As String
                    temp_str = tmp_str.Split(Chr(13))
                    For j As Integer = 0 To temp_str.Length - 1

                        If temp_str(j).Replace(Chr(10), "").IndexOf("|") > 0 Then
                            temp_str(j) = temp_str(j).Replace(Chr(13) + Chr(10), "")
                            temp_arr = temp_str(j).Split("|")
                            cc = temp_arr(1)
                            aa = temp_arr(0).Replace(Chr(10), "")

                            seek_combox = seek_combox + "<asp:ListItem Value=""" + aa + """>" + cc + "</asp:ListItem>" + Chr(13) + Chr(10)
                        Else
                            MessageBox.Show("组合框" & dt.Rows(i).Item("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Next
                    seek_combox = seek_combox + "</asp:DropDownList>" + Chr(13) + Chr(10)
                Else
                    ' With a lookup table, the DropDownList is emitted empty and a
                    ' cls_db.initCombox call is added to {seek_init}. That call fills the list at
                    ' run time from the table, title field, relation field, condition field and
                    ' order field, in that order.
                    seek_combox = seek_combox + dt.Rows(i).Item("caption") & ":<asp:DropDownList ID=""" & dt.Rows(i).Item("Field") & """ runat=""server"" onselectedindexchanged=""" & dt.Rows(i).Item("Field") & "_SelectedIndexChanged""  AutoPostBack=""True""></asp:DropDownList>" & Chr(13) & Chr(10)
                    seek_init = seek_init + "cls_db.initCombox(" + dt.Rows(i).Item("Field") + ", """ + dt.Rows(i).Item("comboxTable") + """,""" + dt.Rows(i).Item("comboxTableTitleField") + """,""" + dt.Rows(i).Item("comboxTableRelationField") + """,""" + dt.Rows(i).Item("comboxTabletjField") + """,""" + dt.Rows(i).Item("comboxTableOrderbyField") + """);" + Chr(13) + Chr(10)
                End If
                seek_event = seek_event + "    protected void " & dt.Rows(i).Item("Field") & "_SelectedIndexChanged(object sender, EventArgs e)" & Chr(13) & Chr(10)
                seek_event = seek_event + "    {" + Chr(13) + Chr(10)
                seek_event = seek_event + "          DbListBind();" + Chr(13) + Chr(10)
                seek_event = seek_event + "    }" + Chr(13) + Chr(10)

                ' The generated code appends a filter only when a value is selected. For field
                ' city with selection O'Neil it adds " and city like 'O''Neil'"; the doubled quote
                ' keeps the SQL literal intact.
                seek_code = seek_code + "        if (" & dt.Rows(i).Item("Field") & ".SelectedValue != null && " & dt.Rows(i).Item("Field") & ".SelectedValue != """")" & Chr(13) & Chr(10)
                seek_code = seek_code + "        {" + Chr(13) + Chr(10)
                seek_code = seek_code + "            tj += "" and " & dt.Rows(i).Item("Field") & " like '"" + " & dt.Rows(i).Item("Field") & ".SelectedValue.Replace(""'"", ""''"")+""'"";" & Chr(13) & Chr(10)
                seek_code = seek_code + "        }" + Chr(13) + Chr(10)
            End If
        Next

        ' All four search fragments go into both templates; each is empty when no row is a seekby
        ' combox.
        str_aspx = str_aspx.Replace("{seek_combox}", seek_combox)
        str_aspx = str_aspx.Replace("{seek_event}", seek_event)
        str_aspx = str_aspx.Replace("{seek_code}", seek_code)
        str_aspx = str_aspx.Replace("{seek_init}", seek_init)
        str_aspx_cs = str_aspx_cs.Replace("{seek_combox}", seek_combox)
        str_aspx_cs = str_aspx_cs.Replace("{seek_event}", seek_event)
        str_aspx_cs = str_aspx_cs.Replace("{seek_code}", seek_code)
        str_aspx_cs = str_aspx_cs.Replace("{seek_init}", seek_init)
        '生成输出
        Dim out_excel_title As String
        out_excel_title = ""
        Dim out_excel_value As String
        out_excel_value = ""
        ' Builds export code that appends HTML cells to tmp. Titles use caption with no fallback
        ' to Field. Values read from dt_out in the generated page and follow the same viewValue,
        ' combox and raw rules as the list cells.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("dataListShow") = True Then
                out_excel_title = out_excel_title + "tmp += ""<td align='left'>" + dt.Rows(i)("caption") + "  </td>"";" + Chr(13) + Chr(10)
                If dt.Rows(i)("viewValue") <> "" Then
                    out_excel_value = out_excel_value + "tmp += ""<td align='left'>""+" + dt.Rows(i)("viewValue") + "+""  </td>"";" + Chr(13) + Chr(10)
                Else
                    Select Case dt.Rows(i)("EditType").ToString()
                        Case "combox"
                            out_excel_value = out_excel_value & "tmp += ""<td align='left'>""+cls_db.getComboxTitle(""" & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableRelationField") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, dt_out.Rows[i][""" & dt.Rows(i)("Field") & """] ,""" & dt.Rows(i)("comboxTabletjField") & """)+""  </td>"";" & Chr(13) & Chr(10)
                        Case "optionbox"
                            out_excel_value = out_excel_value + "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + Chr(13) + Chr(10)
                        Case "textbox"
                            out_excel_value = out_excel_value + "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + Chr(13) + Chr(10)
                        Case Else
                            out_excel_value = out_excel_value + "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + Chr(13) + Chr(10)
                    End Select
                End If
            End If
        Next
        str_aspx = str_aspx.Replace("{out_excel_title}", out_excel_title)
        str_aspx = str_aspx.Replace("{out_excel_value}", out_excel_value)
        str_aspx_cs = str_aspx_cs.Replace("{out_excel_title}", out_excel_title)
        str_aspx_cs = str_aspx_cs.Replace("{out_excel_value}", out_excel_value)
        '生成文件

        If path <> "" Then
            Dim t As New StreamWriter(path + "\" + aspfile + ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
            t.Write(str_aspx)
            t.Close()

            Dim t_cs As New StreamWriter(path + "\" + aspfile + ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
            t_cs.Write(str_aspx_cs)
            t_cs.Close()
        End If

        ' Returns the .aspx text and the code-behind text joined by a CRLF.
        Return str_aspx & vbCrLf & str_aspx_cs
    End Function


End Class
