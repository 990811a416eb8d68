Imports System.Data.OleDb

Partial Public Class clsCsharp
#Region "创建help"
    ''' <summary>
    ''' Builds an ASP.NET list page whose rows can be edited in place, together with add/edit form
    ''' code, by filling the list_add_edit template pair. It returns the markup and the code-behind
    ''' joined by a line break, or "" when no search field is defined, and writes files only when
    ''' path is set. It always uses the same two templates and does no admin wrapping.
    ''' </summary>
    Public Function createDataList_add_edit(ByVal aspfile As String, ByVal aspModifyFile As String) As String
        Dim a As Integer
        ' ss, tt and k3 are scratch strings reused for value lists, keys and display texts.
        Dim seekby, ss, tt, str, str_aspx_code, str_aspx_cs_code, k3 As String
        ' Templates are read with the system default code page; the output is written as gb2312 at
        ' the end.
        Dim tmp_aspx_ec As New IO.StreamReader(Application.StartupPath & "\C#-asp.net\list_add_edit.aspx", System.Text.Encoding.Default)
        str_aspx_code = tmp_aspx_ec.ReadToEnd
        tmp_aspx_ec.Close()

        str_aspx_code = str_aspx_code.Replace("{tablename}", dt.TableName)
        str_aspx_code = str_aspx_code.Replace("{aspfile}", aspfile)
        str_aspx_code = str_aspx_code.Replace("{primaryKey}", all.FindKey(dt)(0))
        Dim tmp_aspx_cs_ec As New IO.StreamReader(Application.StartupPath & "\C#-asp.net\list_add_edit.aspx.cs", System.Text.Encoding.Default)
        str_aspx_cs_code = tmp_aspx_cs_ec.ReadToEnd
        tmp_aspx_cs_ec.Close()

        str_aspx_cs_code = str_aspx_cs_code.Replace("{tablename}", dt.TableName)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{aspfile}", aspfile)

        ' Only the first key returned by all.FindKey is used.
        str_aspx_cs_code = str_aspx_cs_code.Replace("{primaryKey}", all.FindKey(dt)(0))

        seekby = getSeekby()
        ' A missing search field aborts before anything else is filled; a missing sort field below
        ' only warns and leaves the order clause out.
        If seekby = "" Then
            MessageBox.Show(dt.TableName & "表,您还没有定义搜索字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return ""
        End If
        str_aspx_code = str_aspx_code.Replace("{seekby}", seekby)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{seekby}", seekby)
        seekby = getOrderby()
        If seekby = "" Then
            MessageBox.Show(dt.TableName & "表,您还没有定义排序字段！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            str_aspx_code = str_aspx_code.Replace("{orderby}", "")
            str_aspx_cs_code = str_aspx_cs_code.Replace("{orderby}", "")
        Else
            str_aspx_code = str_aspx_code.Replace("{orderby}", " order by " & seekby & " desc")
            str_aspx_cs_code = str_aspx_cs_code.Replace("{orderby}", " order by " & seekby & " desc")
        End If


        str = ""
        ' Header cells for fields flagged dataListShow, using the caption or falling back to the
        ' field name; unlike createDataList there is no sort column.
        For a = 0 To dt.Rows.Count - 1
            If dt.Rows(a)("dataListShow") = True Then
                If Not IsDBNull(dt.Rows(a)("Caption")) Then
                    If dt.Rows(a)("Caption") <> "" Then
                        str = str & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(a)("Caption") & "</FONT>  </td>" & vbNewLine
                    Else
                        str = str & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(a)("Field") & "</FONT>  </td>" & vbNewLine
                    End If
                Else
                    str = str & "          <TD ALIGN=""center"" BGCOLOR=""#009999""><FONT COLOR=""#FFFFFF"">" & dt.Rows(a)("Field") & "</FONT>  </td>" & vbNewLine
                End If
            End If
        Next
        str_aspx_code = str_aspx_code.Replace("{columnTitle}", str)
        str_aspx_code = str_aspx_code.Replace("{aspModifyFile}", aspModifyFile)

        str_aspx_cs_code = str_aspx_cs_code.Replace("{columnTitle}", str)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{aspModifyFile}", aspModifyFile)

        str = ""
        ' Emits a C# switch method for each combo or option field that has a value list, with the
        ' same output as in createDataList, and records the call in viewValue.
        For a = 0 To dt.Rows.Count - 1
            If dt.Rows(a)("EditType") = "combox" And dt.Rows(a)("comboxValue") <> "" Then
                str = str + "//生成函数" & dt.Rows(a)("caption") & vbNewLine
                str = str + "public string get_" & dt.Rows(a)("Field") & "(object " & dt.Rows(a)("Field") & "){" & vbNewLine
                str = str & "    string tt = """";" & vbNewLine
                str = str + "    switch (" & dt.Rows(a)("Field") & ".ToString())" & vbNewLine
                str = str + "    {" & vbNewLine

                ss = dt.Rows(a)("comboxValue")

                ' Each piece still has CRLF removed and the key has LF removed, so the key comes
                ' out bare whichever line-break characters the split leaves; a line "2|女" gives
                ' case "2": tt= "女";. A piece without a pipe, such as an empty last line, only
                ' warns.
                Dim arr1() As String = ss.Split(vbNewLine)

                For q As Integer = 0 To arr1.Length - 1
                    If arr1(q).IndexOf("|") > 0 Then
                        arr1(q) = arr1(q).Replace(vbCrLf, "")
                        Dim arr2() As String = arr1(q).Split("|")
                        k3 = arr2(1)
                        tt = arr2(0).Replace(vbLf, "").Replace(vbLf, "")
                        str = str & "    case """ & tt & """:" & vbNewLine
                        str = str & "        tt= """ & k3 & """;" & vbNewLine
                        str = str & "        break;" & vbNewLine
                    Else
                        MessageBox.Show("组合框" & dt.Rows(a)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                str = str & "    }" & vbNewLine
                str = str & "    return tt;" & vbNewLine
                str = str + "}" & vbNewLine

                ' This viewValue feeds both the tmp_ variables and the Excel value cells below.
                dt.Rows(a)("viewValue") = "get_" & dt.Rows(a)("Field") & "(dt.Rows[i][""" & dt.Rows(a)("Field") & """])"
            End If
            If dt.Rows(a)("EditType") = "optionbox" And dt.Rows(a)("optionValue") <> "" Then
                str = str + "//生成函数" & dt.Rows(a)("caption") & vbNewLine
                str = str + "public string get_" & dt.Rows(a)("Field") & "(object " & dt.Rows(a)("Field") & "){" & vbNewLine
                str = str & "    string tt = """";" & vbNewLine
                str = str + "    switch (" & dt.Rows(a)("Field") & ".ToString())" & vbNewLine
                str = str + "    {" & vbNewLine
                ss = dt.Rows(a)("optionValue")
                Dim arr1() As String = ss.Split(vbNewLine)
                For q As Integer = 0 To arr1.Length - 1
                    If arr1(q).IndexOf("|") > 0 Then
                        arr1(q) = arr1(q).Replace(vbCrLf, "")
                        Dim arr2() As String = arr1(q).Split("|")
                        k3 = arr2(1)
                        tt = arr2(0).Replace(vbLf, "").Replace(vbLf, "")
                        str = str & "    case """ & tt & """:" & vbNewLine
                        str = str & "        tt= """ & k3 & """;" & vbNewLine
                        str = str & "        break;" & vbNewLine
                    Else
                        MessageBox.Show("单选框" & dt.Rows(a)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Next
                str = str & "    }" & vbNewLine
                str = str & "    return tt;" & vbNewLine
                str = str + "}" & vbNewLine
                dt.Rows(a)("viewValue") = "get_" & dt.Rows(a)("Field") & "(dt.Rows[i][""" & dt.Rows(a)("Field") & """])"
            End If
        Next
        str_aspx_code = str_aspx_code.Replace("{aspfunction}", str)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{aspfunction}", str)

        Dim tmp1 As String = ""
        ' Must follow the loop above, which writes viewValue. Each shown field gets a tmp_
        ' variable, either from its lookup call, from cls_db.getComboxTitle for table-backed
        ' combos, or from the raw value as a string.
        For a = 0 To dt.Rows.Count - 1
            If dt.Rows(a)("dataListShow") = True Then
                If dt.Rows(a)("viewValue") <> "" Then
                    tmp1 = tmp1 & "      string tmp_" & dt.Rows(a)("Field") & "=" & dt.Rows(a)("viewValue") & ";//" & dt.Rows(a)("caption") & vbNewLine
                Else
                    Select Case dt.Rows(a)("EditType").ToString()
                        Case "combox"
                            tmp1 = tmp1 & "      string tmp_" & dt.Rows(a)("Field") & "=cls_db.getComboxTitle(""" & dt.Rows(a)("comboxTable") & """, """ & dt.Rows(a)("comboxTableRelationField") & """, """ & dt.Rows(a)("comboxTableTitleField") & """, dt.Rows[i][""" & dt.Rows(a)("Field") & """],""" & dt.Rows(a)("comboxTabletjField") & """ );//" & dt.Rows(a)("caption") & vbNewLine
                        Case "optionbox"
                            tmp1 = tmp1 & "      string tmp_" & dt.Rows(a)("Field") & "=dt.Rows[i][""" & dt.Rows(a)("Field") & """].ToString();//" & dt.Rows(a)("caption") & vbNewLine
                        Case "textbox"
                            tmp1 = tmp1 & "      string tmp_" & dt.Rows(a)("Field") & "=dt.Rows[i][""" & dt.Rows(a)("Field") & """].ToString();//" & dt.Rows(a)("caption") & vbNewLine
                        Case Else
                            tmp1 = tmp1 & "      string tmp_" & dt.Rows(a)("Field") & "=dt.Rows[i][""" & dt.Rows(a)("Field") & """].ToString();//" & dt.Rows(a)("caption") & vbNewLine
                    End Select

                End If
            End If
        Next
        str_aspx_code = str_aspx_code.Replace("{field_getValue}", tmp1)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{field_getValue}", tmp1)

        tmp1 = ""
        ' Editable cells: textbox and other types become text inputs named field name plus row id,
        ' for example price17 for field price on row id 17, prefilled with the tmp_ value. Combo
        ' fields show text only. The save code below reads the inputs back using the same
        ' name-plus-id pattern.
        For a = 0 To dt.Rows.Count - 1
            If dt.Rows(a)("dataListShow") = True Then
                Select Case dt.Rows(a)("EditType").ToString()

                    Case "textbox"
                        tmp1 = tmp1 & "          <td align=""left"" title='<%=tmp_" & dt.Rows(a)("Field") & "%>'> <input type='text' name='" + dt.Rows(a)("Field") + "<%=dt.Rows[i][""id""]%>' value='<%=tmp_" + dt.Rows(a)("Field") + "%>' size='8'/> </td>" & vbNewLine
                    Case "combox"
                        tmp1 = tmp1 & "          <td align=""left"" title='<%=tmp_" + dt.Rows(a)("Field") & "%>'> <%=tmp_" + dt.Rows(a)("Field") & "%> </td>" & vbNewLine
                    Case Else
                        tmp1 = tmp1 & "          <td align=""left"" title='<%=tmp_" + dt.Rows(a)("Field") & "%>'> <input type='text' name='" + dt.Rows(a)("Field") & "<%=dt.Rows[i][""id""]%>' value='<%=tmp_" + dt.Rows(a)("Field") & "%>' size='8'/> </td>" & vbNewLine
                End Select

            End If
        Next
        str_aspx_code = str_aspx_code.Replace("{columnValue}", tmp1)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{columnValue}", tmp1)

        str_aspx_code = str_aspx_code.Replace("{delcode}", createDel())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{delcode}", createDel())

        Dim code1 As String = "", code2 As String = "", code3 As String = "", code4 As String = ""
        ' Search drop-downs, built as in createDataList: code1 holds the markup, code2 the change
        ' handlers, code3 the like-filter clauses and code4 the cls_db.initCombox fills for
        ' table-backed combos.
        For a = 0 To dt.Rows.Count - 1
            If dt.Rows(a)("EditType") = "combox" And dt.Rows(a)("seekby") = True Then
                If dt.Rows(a)("comboxTable") = "" Then
                    code1 = code1 + dt.Rows(a)("caption") & ":<asp:DropDownList ID=""" & dt.Rows(a)("Field") & """ runat=""server"" onselectedindexchanged=""" & dt.Rows(a)("Field") & "_SelectedIndexChanged""  AutoPostBack=""True"">" & vbNewLine
                    code1 = code1 + "<asp:ListItem Value="""">Please select</asp:ListItem>" & vbNewLine
                    ss = Trim(dt.Rows(a)("comboxValue"))
                    Dim arr() As String = ss.Split(vbNewLine)
                    For q As Integer = 0 To arr.Length - 1
                        If arr(q).IndexOf("|") > 0 Then
                            arr(q) = arr(q).Replace(vbCrLf, "")
                            Dim arr1() As String = arr(q).Split("|")
                            k3 = arr1(1)
                            tt = arr1(0).Replace(vbLf, "")
                            code1 = code1 & "<asp:ListItem Value=""" & tt & """>" & k3 & "</asp:ListItem>" & vbNewLine
                        Else
                            MessageBox.Show("组合框" & dt.Rows(a)("Field") & "的值设置不正确！请用如:1|省 的格式", "Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Next
                    code1 = code1 + "</asp:DropDownList>" & vbNewLine
                Else
                    code1 = code1 & dt.Rows(a)("caption") & ":<asp:DropDownList ID=""" & dt.Rows(a)("Field") & """ runat=""server"" onselectedindexchanged=""" & dt.Rows(a)("Field") & "_SelectedIndexChanged""  AutoPostBack=""True""></asp:DropDownList>" & vbNewLine
                    code4 = code4 & "cls_db.initCombox(" & dt.Rows(a)("Field") & ", """ & dt.Rows(a)("comboxTable") & """,""" & dt.Rows(a)("comboxTableTitleField") & """,""" & dt.Rows(a)("comboxTableRelationField") & """,""" & dt.Rows(a)("comboxTabletjField") & """,""" & dt.Rows(a)("comboxTableOrderbyField") & """);" & vbNewLine
                End If
                code2 = code2 & "    protected void " & dt.Rows(a)("Field") & "_SelectedIndexChanged(object sender, EventArgs e)" & vbNewLine
                code2 = code2 + "    {" & vbNewLine
                code2 = code2 + "          DbListBind();" & vbNewLine
                code2 = code2 + "    }" & vbNewLine
                code3 = code3 + "        if (" & dt.Rows(a)("Field") & ".SelectedValue != null && " + dt.Rows(a)("Field") & ".SelectedValue != """")//" & dt.Rows(a)("caption") & vbNewLine
                code3 = code3 + "        {" & vbNewLine
                code3 = code3 + "            tj += "" and " & dt.Rows(a)("Field") & " like '"" + " & dt.Rows(a)("Field") & ".SelectedValue.Replace(""'"", ""''"")+""'"";" & vbNewLine
                code3 = code3 + "        }" & vbNewLine

            End If
        Next
        str_aspx_code = str_aspx_code.Replace("{seek_combox}", code1)
        str_aspx_code = str_aspx_code.Replace("{seek_event}", code2)
        str_aspx_code = str_aspx_code.Replace("{seek_code}", code3)
        str_aspx_code = str_aspx_code.Replace("{seek_init}", code4)

        str_aspx_cs_code = str_aspx_cs_code.Replace("{seek_combox}", code1)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{seek_event}", code2)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{seek_code}", code3)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{seek_init}", code4)

        Dim code5 As String = "", code6 As String = ""
        ' Excel export: code5 collects title cells and code6 collects value cells read from dt_out
        ' rows, following the viewValue and edit-type rules used for the tmp_ variables.
        For a = 0 To dt.Rows.Count - 1
            If dt.Rows(a)("dataListShow") = True Then
                code5 = code5 + "tmp += ""<td align='left'>" & dt.Rows(a)("caption") & "  </td>"";" & vbNewLine
                If dt.Rows(a)("viewValue") <> "" Then
                    code6 = code6 & "tmp += ""<td align='left'>""+" & dt.Rows(a)("viewValue") & "+""  </td>"";" & vbNewLine
                Else
                    Select Case dt.Rows(a)("EditType").ToString()
                        Case "combox"
                            code6 = code6 & "tmp += ""<td align='left'>""+cls_db.getComboxTitle(""" & dt.Rows(a)("comboxTable") & """, """ & dt.Rows(a)("comboxTableRelationField") & """, """ & dt.Rows(a)("comboxTableTitleField") & """, dt_out.Rows[i][""" & dt.Rows(a)("Field") & """],""" & dt.Rows(a)("comboxTabletjField") & """ )+""  </td>"";" & vbNewLine
                        Case "optionbox"
                            code6 = code6 & "tmp += ""<td align='left'>""+dt_out.Rows[i][""" & dt.Rows(a)("field") & """]+""  </td>"";" & vbNewLine
                        Case "textbox"
                            code6 = code6 & "tmp += ""<td align='left'>""+dt_out.Rows[i][""" & dt.Rows(a)("field") & """]+""  </td>"";" & vbNewLine
                        Case Else
                            code6 = code6 & "tmp += ""<td align='left'>""+dt_out.Rows[i][""" & dt.Rows(a)("field") & """]+""  </td>"";" & vbNewLine
                    End Select
                End If
            End If
        Next
        str_aspx_code = str_aspx_code.Replace("{out_excel_title}", code5)
        str_aspx_code = str_aspx_code.Replace("{out_excel_value}", code6)

        str_aspx_cs_code = str_aspx_cs_code.Replace("{out_excel_title}", code5)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{out_excel_value}", code6)

        str_aspx_code = str_aspx_code.Replace("{tablename}", dt.TableName)

        ' Fills the add/edit form placeholders by calling the class's other generators; every call
        ' produces its text again.
        str_aspx_code = str_aspx_code.Replace("{setControlValue}", createSetControlValue())
        str_aspx_code = str_aspx_code.Replace("{组合框初始化}", createInitCombox())
        str_aspx_code = str_aspx_code.Replace("{js}", CreateJS())
        str_aspx_code = str_aspx_code.Replace("{form}", createForm(True))
        ' In the check script, references prefixed "pub_topic." are rewritten to
        ' "aspnetForm.ctl00_ContentPlaceHolder1_", the client id prefix ASP.NET gives controls
        ' inside a content placeholder named ContentPlaceHolder1 in a form named aspnetForm.
        str_aspx_code = str_aspx_code.Replace("{check_js}", CreateJS_CHECK().Replace("pub_topic.", "aspnetForm.ctl00_ContentPlaceHolder1_"))
        str_aspx_code = str_aspx_code.Replace("{aspcode}", createAddEditCode())

        ' Second pass over the same placeholders. It changes the text only if fragments inserted
        ' by the first pass contain placeholders themselves. {pic_deal} is filled only in this
        ' pass, and {check_js} only in the first.
        str_aspx_code = str_aspx_code.Replace("{tablename}", dt.TableName)
        str_aspx_code = str_aspx_code.Replace("{setControlValue}", createSetControlValue())
        str_aspx_code = str_aspx_code.Replace("{组合框初始化}", createInitCombox())
        str_aspx_code = str_aspx_code.Replace("{js}", CreateJS())
        str_aspx_code = str_aspx_code.Replace("{form}", createForm(True))
        str_aspx_code = str_aspx_code.Replace("{aspcode}", createAddEditCode())
        str_aspx_code = str_aspx_code.Replace("{pic_deal}", createPictureDeal())

        str_aspx_cs_code = str_aspx_cs_code.Replace("{tablename}", dt.TableName)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{setControlValue}", createSetControlValue())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{组合框初始化}", createInitCombox())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{js}", CreateJS())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{form}", createForm(True))
        str_aspx_cs_code = str_aspx_cs_code.Replace("{check_js}", CreateJS_CHECK().Replace("pub_topic.", "aspnetForm.ctl00_ContentPlaceHolder1_"))

        ' The code-behind gets the same two passes, with {check_js} filled just before and
        ' {pic_deal} at the end.
        str_aspx_cs_code = str_aspx_cs_code.Replace("{aspcode}", createAddEditCode())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{tablename}", dt.TableName)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{setControlValue}", createSetControlValue())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{组合框初始化}", createInitCombox())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{js}", CreateJS())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{form}", createForm(True))
        str_aspx_cs_code = str_aspx_cs_code.Replace("{aspcode}", createAddEditCode())
        str_aspx_cs_code = str_aspx_cs_code.Replace("{pic_deal}", createPictureDeal())

        Dim save_define As String
        Dim save_request As String
        Dim save_update_sql As String


        ' Builds in-place save code for textbox fields shown in the list. Each field gets a string
        ' variable f_field, read from the posted input named field plus row id, and at most one
        ' SET clause.
        save_define = ""
        save_request = ""
        save_update_sql = ""
        For a = 0 To dt.Rows.Count - 1
            If dt.Rows(a)("dataListShow") = True Then
                Select Case dt.Rows(a)("EditType").ToString()
                    Case "textbox"
                        save_define = save_define & "string f_" & dt.Rows(a)("field") & " = """";//" & dt.Rows(a)("caption") & vbNewLine
                        save_request = save_request & "f_" & dt.Rows(a)("field") & " = Request.Form[""" & dt.Rows(a)("field") & """ + id];" & vbNewLine
                        ' Worked example: a char-type name and an int-type age give
                        ' name='"+f_name.Replace("'", "''")+"',age="+f_age+"," and, once the
                        ' trailing comma is cut, end in age="+f_age+". Text values have quotes
                        ' doubled and numbers go in unquoted. Types matching neither pattern, such
                        ' as datetime, get a variable and a request line but no SET clause.
                        If dt.Rows(a)("type").ToString.ToLower Like "*char*" Or dt.Rows(a)("type").ToString.ToLower Like "*text*" Then
                            save_update_sql = save_update_sql & dt.Rows(a)("field") & "='""+f_" & dt.Rows(a)("field") & ".Replace(""'"", ""''"")+""',"
                        End If
                        If dt.Rows(a)("type").ToString.ToLower Like "*int*" Or dt.Rows(a)("type").ToString.ToLower Like "*decimal*" Or dt.Rows(a)("type").ToString.ToLower Like "*single*" Then
                            save_update_sql = save_update_sql & dt.Rows(a)("field") & "=""+f_" & dt.Rows(a)("field") & "+"","
                        End If

                    ' Combo fields produce no save code.
                    Case "combox"
                End Select
            End If
        Next
        ' Cuts the last comma only when at least one clause was built, so an empty list stays "".
        If save_update_sql <> "" Then
            save_update_sql = save_update_sql.Substring(0, save_update_sql.Length - 1)
        End If


        str_aspx_code = str_aspx_code.Replace("{save_define}", save_define)
        str_aspx_code = str_aspx_code.Replace("{save_request}", save_request)
        str_aspx_code = str_aspx_code.Replace("{save_update_sql}", save_update_sql)

        str_aspx_cs_code = str_aspx_cs_code.Replace("{save_define}", save_define)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{save_request}", save_request)
        str_aspx_cs_code = str_aspx_cs_code.Replace("{save_update_sql}", save_update_sql)

        ' Writes only when path is set; both files are overwritten and encoded as gb2312.
        If path <> "" Then
            Dim _file As New System.IO.StreamWriter(path & "\" & aspfile & ".aspx", False, System.Text.Encoding.GetEncoding("gb2312"))
            _file.Write(str_aspx_code)
            _file.Close()

            _file = New System.IO.StreamWriter(path & "\" & aspfile & ".aspx.cs", False, System.Text.Encoding.GetEncoding("gb2312"))
            _file.Write(str_aspx_cs_code)
            _file.Close()
        End If

        Return str_aspx_code & vbNewLine & str_aspx_cs_code
    End Function
#End Region

End Class
