Imports System.IO
Partial Public Class clsCsharp
    ''' <summary>
    ''' Builds an ASP.NET list page for dt's table, as markup and a C# code-behind, by filling
    ''' placeholders in template files, and writes both files when path is set. It returns the
    ''' markup and the code joined by a line break, or "" when no search field is defined. Every
    ''' generated fragment is put into both texts, so either template may use any placeholder.
    ''' </summary>
    Public Function createDataList(ByVal aspfile As String, ByVal aspModifyFile As String) As String
        Dim i As Integer
        Dim comboxText As String
        Dim seekby_combox As String
        Dim aspcode_comoboxCode As String
        Dim aspcode_comoboxBind As String
        Dim aspcode_comoboxInit As String
        Dim aspfiletext As String
        Dim aspcodefiletext As String
        Dim templetfilename As String
        ' template_type True selects the full templates in the C#-asp.net folder. False selects
        ' the template_no_other versions, which are wrapped in the admin template near the end.
        If template_type Then
            templetfilename = Application.StartupPath + "\C#-asp.net\list.aspx"
        Else
            templetfilename = Application.StartupPath + "\C#-asp.net\template_no_other\list.aspx"
        End If
        ' Templates are read with the system default code page, while the output is written as
        ' gb2312 further down.
        Dim reader1 As New System.IO.StreamReader(templetfilename, System.Text.Encoding.Default)
        aspfiletext = reader1.ReadToEnd()
        reader1.Close()
        aspfiletext = aspfiletext.Replace("{tablename}", dt.TableName)
        aspfiletext = aspfiletext.Replace("{aspfile}", aspfile)
        ' Only the first key returned by all.FindKey is used as the primary key.
        aspfiletext = aspfiletext.Replace("{primaryKey}", all.FindKey(dt)(0))

        If template_type Then
            templetfilename = Application.StartupPath + "\C#-asp.net\list.aspx.cs"
        Else
            templetfilename = Application.StartupPath + "\C#-asp.net\template_no_other\list.aspx.cs"
        End If
        Dim reader2 As New System.IO.StreamReader(templetfilename, System.Text.Encoding.Default)
        aspcodefiletext = reader2.ReadToEnd()
        reader2.Close()
        aspcodefiletext = aspcodefiletext.Replace("{tablename}", dt.TableName)
        aspcodefiletext = aspcodefiletext.Replace("{aspfile}", aspfile)
        aspcodefiletext = aspcodefiletext.Replace("{primaryKey}", all.FindKey(dt)(0))


        Dim key As String = getSeekby()
        ' A missing search field stops generation at once: no further placeholder is replaced and
        ' no file is written.
        If key = "" Then MessageBox.Show("" + dt.TableName + "表,您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information) : Return ""
        aspfiletext = aspfiletext.Replace("{seekby}", key)
        aspcodefiletext = aspcodefiletext.Replace("{seekby}", key)

        key = getOrderby()
        ' A missing sort field only warns and empties the placeholder, so no order clause is
        ' added. Otherwise the list sorts descending on that field; a sort field sortid gives "
        ' order by sortid desc".
        If key = "" Then
            MessageBox.Show("" + dt.TableName + "表,您还没有定义排序字段！", "Information",
           MessageBoxButtons.OK, MessageBoxIcon.Information)
            aspfiletext = aspfiletext.Replace("{orderby}", "")
            aspcodefiletext = aspcodefiletext.Replace("{orderby}", "")
        Else
            aspfiletext = aspfiletext.Replace("{orderby}", " order by " + key + " desc")
            aspcodefiletext = aspcodefiletext.Replace("{orderby}", " order by " + key + " desc")
        End If


        ' One header cell for each field flagged dataListShow, titled by its caption, or by the
        ' field name when the caption is null or empty.
        comboxText = ""
        '输出列
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                If Not IsDBNull(dt.Rows(i)("Caption")) Then
                    If dt.Rows(i)("Caption") <> "" Then
                        comboxText = comboxText + "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" + dt.Rows(i)("Caption") + "</FONT>  </td>" + vbCrLf
                    Else
                        comboxText = comboxText + "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" + dt.Rows(i)("Field") + "</FONT>  </td>" + vbCrLf
                    End If
                Else
                    comboxText = comboxText + "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" + dt.Rows(i)("Field") + "</FONT>  </td>" + vbCrLf
                End If
            End If
        Next

        ' Adds one sort header cell for each row flagged create_sort_code, matching the up/down
        ' link cells that are added to {columnValue} below.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("create_sort_code") = True Then
                comboxText = comboxText + "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">排序</FONT>  </td>" + vbCrLf
            End If
        Next

        aspfiletext = aspfiletext.Replace("{columnTitle}", comboxText)
        aspfiletext = aspfiletext.Replace("{aspModifyFile}", aspModifyFile)

        aspcodefiletext = aspcodefiletext.Replace("{columnTitle}", comboxText)
        aspcodefiletext = aspcodefiletext.Replace("{aspModifyFile}", aspModifyFile)


        ' Emits a C# lookup method for each combo or option field that has a value list. Each
        ' "key|text" line becomes a switch case returning the text, and a value with no matching
        ' case returns "".
        comboxText = ""
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("comboxValue") <> "" Then
                comboxText = comboxText + "//生成函数" + dt.Rows(i)("caption") + vbCrLf
                comboxText = comboxText + "public string get_" + dt.Rows(i)("Field") + "(object " + dt.Rows(i)("Field") + "){" + vbCrLf
                comboxText = comboxText + "    string tt = """";" + vbCrLf
                comboxText = comboxText + "    switch (" + dt.Rows(i)("Field") + ".ToString())" + vbCrLf
                comboxText = comboxText + "    {" + vbCrLf
                Dim temp1 As String = dt.Rows(i)("comboxValue")
                Dim j As Integer
                ' Example: comboxValue "1|省" CRLF "2|市" splits on CR into "1|省" and LF+"2|市"; the
                ' LF is stripped from the key, giving case "2": tt= "市";. Lines without a pipe,
                ' such as the lone LF left by a trailing line break, only trigger the warning.
                Dim te() As String = temp1.Split(Chr(13))
                Dim te1() As String
                Dim val As String
                Dim tag As String
                For j = 0 To te.Length - 1
                    If te(j).IndexOf("|") > 0 Then
                        te(j) = te(j).Replace(vbCrLf, "")
                        te1 = te(j).Split("|")
                        val = te1(1)
                        tag = te1(0).Replace(vbLf, "").Replace(vbLf, "")
                        comboxText = comboxText + "    case """ + tag + """:" + vbCrLf
                        comboxText = comboxText + "        tt= """ + val + """;" + vbCrLf
                        comboxText = comboxText + "        break;" + vbCrLf
                    Else
                        MessageBox.Show("组合框" + dt.Rows(i)("Field") + "的值设置不正确！请用如:1|省 的格式", "Information",
                      MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                comboxText = comboxText + "    }" + vbCrLf
                comboxText = comboxText + "    return tt;" + vbCrLf
                comboxText = comboxText + "}" + vbCrLf
                ' viewValue now holds the C# call used inside the generated row loop, for example
                ' get_city(dt.Rows[i]["city"]), replacing whatever the row held before.
                dt.Rows(i)("viewValue") = "get_" + dt.Rows(i)("Field") + "(dt.Rows[i][""" + dt.Rows(i)("Field") + """])"
            End If

            If dt.Rows(i)("EditType") = "optionbox" And dt.Rows(i)("optionValue") <> "" Then
                comboxText = comboxText + "//生成函数" + dt.Rows(i)("caption") + vbCrLf
                comboxText = comboxText + "public string get_" + dt.Rows(i)("Field") + "(object " + dt.Rows(i)("Field") + "){" + vbCrLf
                comboxText = comboxText + "    string tt = """";" + vbCrLf
                comboxText = comboxText + "    switch (" + dt.Rows(i)("Field") + ".ToString())" + vbCrLf
                comboxText = comboxText + "    {" + vbCrLf
                Dim temp1 As String = dt.Rows(i)("optionValue")
                Dim j As Integer
                Dim te() As String = temp1.Split(Chr(13))
                Dim te1() As String
                Dim val As String
                Dim tag As String
                For j = 0 To te.Length - 1
                    If te(j).IndexOf("|") > 0 Then
                        te(j) = te(j).Replace(vbCrLf, "")
                        te1 = te(j).Split("|")
                        val = te1(1)
                        tag = te1(0).Replace(vbLf, "").Replace(vbLf, "")
                        comboxText = comboxText + "    case """ + tag + """:" + vbCrLf
                        comboxText = comboxText + "        tt= """ + val + """;" + vbCrLf
                        comboxText = comboxText + "        break;" + vbCrLf
                    Else
                        MessageBox.Show("单选框" + dt.Rows(i)("Field") + "的值设置不正确！请用如:1|省 的格式", "Information",
                      MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                comboxText = comboxText + "    }" + vbCrLf
                comboxText = comboxText + "    return tt;" + vbCrLf
                comboxText = comboxText + "}" + vbCrLf
                dt.Rows(i)("viewValue") = "get_" + dt.Rows(i)("Field") + "(dt.Rows[i][""" + dt.Rows(i)("Field") + """])"
            End If
        Next

        aspfiletext = aspfiletext.Replace("{aspfunction}", comboxText)
        aspcodefiletext = aspcodefiletext.Replace("{aspfunction}", comboxText)


        '取出返回值
        comboxText = ""
        ' Must run after the loop above, because it reads the viewValue values just written. Each
        ' shown field gets a local tmp_ variable in the generated row loop, followed by its
        ' caption as a comment.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                If dt.Rows(i)("viewValue") <> "" Then
                    comboxText = comboxText + "      string tmp_" + dt.Rows(i)("Field") + "=" + dt.Rows(i)("viewValue") + ";//" + dt.Rows(i)("caption") + vbCrLf
                Else
                    ' For fields without a viewValue, a combo without a value list is resolved
                    ' through cls_db.getComboxTitle with table, relation field, title field, the
                    ' row's value and the condition field. Every other type uses the raw value
                    ' converted to a string.
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "combox"
                            comboxText = comboxText + "      string tmp_" + dt.Rows(i)("Field") + "=cls_db.getComboxTitle(""" + dt.Rows(i)("comboxTable") + """, """ + dt.Rows(i)("comboxTableRelationField") + """, """ + dt.Rows(i)("comboxTableTitleField") + """, dt.Rows[i][""" + dt.Rows(i)("Field") + """],""" + dt.Rows(i)("comboxTabletjField") + """ );//" + dt.Rows(i)("caption") + vbCrLf
                        Case "optionbox"
                            comboxText = comboxText + "      string tmp_" + dt.Rows(i)("Field") + "=dt.Rows[i][""" + dt.Rows(i)("Field") + """].ToString();//" + dt.Rows(i)("caption") + vbCrLf
                        Case "textbox"
                            comboxText = comboxText + "      string tmp_" + dt.Rows(i)("Field") + "=dt.Rows[i][""" + dt.Rows(i)("Field") + """].ToString();//" + dt.Rows(i)("caption") + vbCrLf
                        Case Else
                            comboxText = comboxText + "      string tmp_" + dt.Rows(i)("Field") + "=dt.Rows[i][""" + dt.Rows(i)("Field") + """].ToString();//" + dt.Rows(i)("caption") + vbCrLf
                    End Select
                End If
            End If
        Next

        aspfiletext = aspfiletext.Replace("{field_getValue}", comboxText)
        aspcodefiletext = aspcodefiletext.Replace("{field_getValue}", comboxText)


        '输出字段
        comboxText = ""
        ' Each shown cell prints its tmp_ variable as both text and tooltip, and links to the
        ' table's _view.aspx page with the row's id column.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                comboxText = comboxText + "          <td align=""left"" title='<%=tmp_" + dt.Rows(i)("Field") + "%>'> <a href=""" + dt.TableName + "_view.aspx?id=<%=dt.Rows[i][""id""]%>"" title='<%=tmp_" + dt.Rows(i)("Field") + "%>'> <%=tmp_" + dt.Rows(i)("Field") + "%> </a>  </td>" + vbCrLf
            End If
        Next

        ' For sort-enabled rows, the up and down links post back to this page with flag, id and
        ' sortid; the generated markup reads the id and sortid columns of each data row.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("create_sort_code") = True Then
                comboxText = comboxText + "<td align='left'>" + vbCrLf
                comboxText = comboxText + "<a href='" + aspfile + ".aspx?flag=up&id=<%=dt.Rows[i][""id""]%>&sortid=<%=dt.Rows[i][""sortid""] %>'>" + vbCrLf
                comboxText = comboxText + "<img src='images/sort_up.gif' border='0' /></a>&nbsp;&nbsp;&nbsp;&nbsp;<a href='" + aspfile + ".aspx?flag=down&id=<%=dt.Rows[i][""id""]%>&sortid=<%=dt.Rows[i][""sortid""] %>'><img src='images/sort_down.gif' border='0' /></a>" + vbCrLf
                comboxText = comboxText + "</td>" + vbCrLf
            End If
        Next

        aspfiletext = aspfiletext.Replace("{columnValue}", comboxText)
        aspcodefiletext = aspcodefiletext.Replace("{columnValue}", comboxText)

        ' createDel is called separately for each text, so its output is generated twice.
        aspfiletext = aspfiletext.Replace("{delcode}", createDel())
        aspcodefiletext = aspcodefiletext.Replace("{delcode}", createDel())

        seekby_combox = ""
        aspcode_comoboxCode = ""
        aspcode_comoboxBind = ""
        aspcode_comoboxInit = ""
        ' For each combo field marked seekby, builds a search drop-down, its change handler, a
        ' filter clause and, for table-backed combos, a run-time fill call. The four strings grow
        ' together in row order.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("EditType") = "combox" And dt.Rows(i)("seekby") = True Then
                ' With no related table the items are written statically: a "Please select" item
                ' with an empty value first, then one item per key|text line. Trim removes leading
                ' and trailing blank lines before the split, and the key has a single LF removed.
                If dt.Rows(i)("comboxTable") = "" Then
                    seekby_combox = seekby_combox + dt.Rows(i)("caption") + ":<asp:DropDownList ID=""" + dt.Rows(i)("Field") + """ runat=""server"" onselectedindexchanged=""" + dt.Rows(i)("Field") + "_SelectedIndexChanged""  AutoPostBack=""True"">" + vbCrLf
                    seekby_combox = seekby_combox + "<asp:ListItem Value="""">Please select</asp:ListItem>" + vbCrLf
                    Dim temp1 As String = Trim(dt.Rows(i)("comboxValue"))
                    Dim j As Integer
                    Dim te() As String = temp1.Split(Chr(13))
                    Dim te1() As String
                    Dim val As String
                    Dim tag As String
                    For j = 0 To te.Length - 1
                        If te(j).IndexOf("|") > 0 Then
                            te(j) = te(j).Replace(vbCrLf, "")
                            te1 = te(j).Split("|")
                            val = te1(1)
                            tag = te1(0).Replace(vbLf, "")
                            seekby_combox = seekby_combox + "<asp:ListItem Value=""" + tag + """>" + val + "</asp:ListItem>" + vbCrLf
                        Else
                            MessageBox.Show("组合框" + dt.Rows(i)("Field") + "的值设置不正确！请用如:1|省 的格式", "Information",
                          MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Next

                    seekby_combox = seekby_combox + "</asp:DropDownList>" + vbCrLf
                Else
                    ' With a related table the drop-down is empty in the markup and filled at run
                    ' time by cls_db.initCombox. Its arguments put the title field before the
                    ' relation field, the reverse of the getComboxTitle order.
                    seekby_combox = seekby_combox + dt.Rows(i)("caption") + ":<asp:DropDownList ID=""" + dt.Rows(i)("Field") + """ runat=""server"" onselectedindexchanged=""" + dt.Rows(i)("Field") + "_SelectedIndexChanged""  AutoPostBack=""True""></asp:DropDownList>" + vbCrLf
                    aspcode_comoboxInit = aspcode_comoboxInit + "cls_db.initCombox(" + dt.Rows(i)("Field") + ", """ + dt.Rows(i)("comboxTable") + """,""" + dt.Rows(i)("comboxTableTitleField") + """,""" + dt.Rows(i)("comboxTableRelationField") + """,""" + dt.Rows(i)("comboxTabletjField") + """,""" + dt.Rows(i)("comboxTableOrderbyField") + """);" + vbCrLf
                End If
                ' The drop-down posts back on change, and the handler only rebinds the list
                ' through DbListBind.
                aspcode_comoboxBind = aspcode_comoboxBind + "    protected void " + dt.Rows(i)("Field") + "_SelectedIndexChanged(object sender, EventArgs e)" + vbCrLf
                aspcode_comoboxBind = aspcode_comoboxBind + "    {" + vbCrLf
                aspcode_comoboxBind = aspcode_comoboxBind + "          DbListBind();" + vbCrLf
                aspcode_comoboxBind = aspcode_comoboxBind + "    }" + vbCrLf

                ' When a value is chosen, appends " and Field like 'value'" to the generated tj
                ' filter, with single quotes in the value doubled. The empty "Please select" item
                ' adds nothing.
                aspcode_comoboxCode = aspcode_comoboxCode + "        if (" + dt.Rows(i)("Field") + ".SelectedValue != null && " + dt.Rows(i)("Field") + ".SelectedValue != """")//" + dt.Rows(i)("caption") + vbCrLf
                aspcode_comoboxCode = aspcode_comoboxCode + "        {" + vbCrLf
                aspcode_comoboxCode = aspcode_comoboxCode + "            tj += "" and " + dt.Rows(i)("Field") + " like '"" + " + dt.Rows(i)("Field") + ".SelectedValue.Replace(""'"", ""''"")+""'"";" + vbCrLf
                aspcode_comoboxCode = aspcode_comoboxCode + "        }" + vbCrLf
            End If
        Next
        aspfiletext = aspfiletext.Replace("{seek_combox}", seekby_combox)
        aspfiletext = aspfiletext.Replace("{seek_event}", aspcode_comoboxBind)
        aspfiletext = aspfiletext.Replace("{seek_code}", aspcode_comoboxCode)
        aspfiletext = aspfiletext.Replace("{seek_init}", aspcode_comoboxInit)

        aspcodefiletext = aspcodefiletext.Replace("{seek_combox}", seekby_combox)
        aspcodefiletext = aspcodefiletext.Replace("{seek_event}", aspcode_comoboxBind)
        aspcodefiletext = aspcodefiletext.Replace("{seek_code}", aspcode_comoboxCode)
        aspcodefiletext = aspcodefiletext.Replace("{seek_init}", aspcode_comoboxInit)

        ' Excel export: a title cell and a value cell for each shown field. The values follow the
        ' same viewValue and edit-type rules as the tmp_ variables but read the dt_out rows.
        comboxText = ""
        aspcode_comoboxCode = ""
        '输出列
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("dataListShow") = True Then
                '导出excel的标题
                comboxText = comboxText + "tmp += ""<td align='left'>" + dt.Rows(i)("caption") + "  </td>"";" + vbCrLf
                If dt.Rows(i)("viewValue") <> "" Then
                    aspcode_comoboxCode = aspcode_comoboxCode + "tmp += ""<td align='left'>""+" + dt.Rows(i)("viewValue") + "+""  </td>"";" + vbCrLf
                Else
                    Select Case dt.Rows(i)("EditType").ToString
                        Case "combox"
                            aspcode_comoboxCode = aspcode_comoboxCode + "tmp += ""<td align='left'>""+cls_db.getComboxTitle(""" + dt.Rows(i)("comboxTable") + """, """ + dt.Rows(i)("comboxTableRelationField") + """, """ + dt.Rows(i)("comboxTableTitleField") + """, dt_out.Rows[i][""" + dt.Rows(i)("Field") + """],""" + dt.Rows(i)("comboxTabletjField") + """ )+""  </td>"";" + vbCrLf
                        Case "optionbox"
                            aspcode_comoboxCode = aspcode_comoboxCode + "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + vbCrLf
                        Case "textbox"
                            aspcode_comoboxCode = aspcode_comoboxCode + "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + vbCrLf
                        Case Else
                            aspcode_comoboxCode = aspcode_comoboxCode + "tmp += ""<td align='left'>""+dt_out.Rows[i][""" + dt.Rows(i)("field") + """]+""  </td>"";" + vbCrLf
                    End Select
                End If
            End If
        Next

        aspfiletext = aspfiletext.Replace("{out_excel_title}", comboxText)
        aspfiletext = aspfiletext.Replace("{out_excel_value}", aspcode_comoboxCode)
        aspcodefiletext = aspcodefiletext.Replace("{out_excel_title}", comboxText)
        aspcodefiletext = aspcodefiletext.Replace("{out_excel_value}", aspcode_comoboxCode)

        Dim txt As String = ""
        Dim tcontent As String = ""
        ' Without the full template, both filled texts are wrapped in the admin template at
        ' template_admin_list and in its companion .cs file, at {table_list} and {table_code}.
        If template_type = False Then
            templetfilename = template_admin_list

            Dim reader11 As New System.IO.StreamReader(templetfilename, System.Text.Encoding.Default)

            txt = reader11.ReadToEnd()
            reader11.Close()
            Dim reader22 As New System.IO.StreamReader(templetfilename + ".cs", System.Text.Encoding.Default)
            txt = txt.Replace("{table_list}", aspfiletext)
            txt = txt.Replace("{table_code}", aspcodefiletext)


            tcontent = reader22.ReadToEnd()
            reader22.Close()
            tcontent = tcontent.Replace("{table_list}", aspfiletext)
            tcontent = tcontent.Replace("{table_code}", aspcodefiletext)

            ' fname is the template's own file name plus .cs. For a template path ending in
            ' \admin_list.aspx it is admin_list.aspx.cs, and the CodeFile attribute naming it is
            ' pointed at the generated aspfile.aspx.cs.
            Dim fname As String = templetfilename.Substring(templetfilename.LastIndexOf("\") + 1) + ".cs"
            txt = txt.Replace("CodeFile=""" + fname + """", "CodeFile=""" + aspfile + ".aspx.cs""")
        End If

        ' Files are written only when path is set; each overwrites any existing file and uses
        ' gb2312.
        If path <> "" Then
            If template_type Then
                Dim mywriter As New StreamWriter(path + "\" + aspfile + ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                mywriter.Write(aspfiletext)
                mywriter.Close()

                mywriter = New StreamWriter(path + "\" + aspfile + ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                mywriter.Write(aspcodefiletext)
                mywriter.Close()
            Else
                Dim mywriter As New StreamWriter(path + "\" + aspfile + ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
                mywriter.Write(txt)
                mywriter.Close()

                ' The wrapped texts become the return value only inside this branch, so with an
                ' empty path the caller receives the unwrapped fragments even when template_type
                ' is False.
                aspfiletext = txt


                mywriter = New StreamWriter(path + "\" + aspfile + ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
                mywriter.Write(tcontent)
                mywriter.Close()

                aspcodefiletext = tcontent

            End If

        End If
        Return aspfiletext + vbCrLf + aspcodefiletext
    End Function

End Class
