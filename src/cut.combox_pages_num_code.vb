' Builds generated page source for two kinds of form control, a drop-down list and a paging bar,
' and returns it as a string for the caller to splice into a page. Both functions read the target
' file extension from the first row of power.dt_system_set and emit HTML, PHP, classic ASP or
' ASP.NET markup to match. The drop-down builder turns the row's ctl_items text into option
' elements, one per value|text line. For .aspx and .ascx targets the paging builder also appends
' C# event handlers to the shared power.code_cs buffer, so the markup and that code-behind text
' must be used together.
Partial Public Module cut
    ''' <summary>
    ''' Returns the markup for one drop-down control described by row a, using its ctl_name, w,
    ''' is_textbox_tip, ctl_items and ctl_bind_field columns. For extensions not listed below, the
    ''' result is only the leading newline and indent.
    ''' </summary>
    Public Function create_is_combox_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim i As Integer
        Dim i_name As String
        Dim data_source_name As String
        ' The result starts with a newline plus indent, so the select tag in the first two
        ' branches is appended without a second indent.
        Dim _re As String = power.NL & _space_level


        '得到控件名称
        i_name = a("ctl_name")

        '得到数据源名称
        data_source_name = get_data_source_name(dt, a)

        ' The extension comes from row 0 of the system settings table, so that table must hold at
        ' least one row before this is called.
        Select Case power.dt_system_set.Rows(0)("file_ext")
            Case ".htm", ".htm(Include)", ".html", ".html(Include)", ".asp", ".asp(Include)", ".jsp", ".jsp(Include)"
                ' The inline style fixes the width in pixels from column w, e.g. w = 120 gives
                ' width:120px.
                _re = _re & "     <select name=""" & i_name & """ id=""" & i_name & """ style=""width:" & a("w") & "px;padding:0px; margin:0px;"">" & power.NL
                ' A tip becomes a first option with no value attribute, shown before the listed
                ' items.
                If a("is_textbox_tip").ToString <> "" Then
                    _re = _re & _space_level & "     <option>" & a("is_textbox_tip") & "</option>" & power.NL
                End If
                '将ctl_items分解成下拉框选项
                If a("ctl_items").ToString <> "" Then
                    Dim items() As String
                    Dim item() As String

                    ' ctl_items holds one option per line in the form value|text; e.g. "1|Male"
                    ' becomes <option value="1">Male</option>.
                    items = a("ctl_items").ToString.Split(power.NL)
                    For i = 0 To items.Length - 1
                        ' Blank or whitespace-only lines are skipped, so trailing newlines add no
                        ' empty options.
                        If items(i).Trim <> "" Then
                            ' Any CR or LF characters left on the piece after the split are
                            ' removed, so they do not end up inside the value or text.
                            items(i) = items(i).Replace(Chr(13), "")
                            items(i) = items(i).Replace(Chr(10), "")
                            ' Only the first two pieces of the pipe split are used, as value and
                            ' display text.
                            item = items(i).Split("|")
                            _re = _re & _space_level & "     <option value=""" & item(0) & """>" & item(1) & "</option>" & power.NL
                        End If
                    Next
                End If
                _re = _re & _space_level & "     </select>"

            Case ".php", ".php(Include)"
                ' PHP output uses the same select tag as the plain HTML branch; the difference is
                ' in how options are filled.
                _re = _re & "     <select name=""" & i_name & """ id=""" & i_name & """ style=""width:" & a("w") & "px;padding:0px; margin:0px;"">" & power.NL
                ' With a bound field set, options come from a runtime createCombox call and the
                ' tip and ctl_items are not used.
                If a("ctl_bind_field").ToString <> "" Then
                    ' The fixed literal arguments are passed unchanged; only the last argument
                    ' varies, reading the bound field from the $r_ array named after the data
                    ' source, e.g. source "news" and field "type" give $r_news["type"].
                    _re = _re & _space_level & "     <?php echo(createCombox(""china"",""code"",""subject"",""1=2"",""""," & "$r_" & data_source_name & "[""" & a("ctl_bind_field") & """]));?>" & power.NL
                Else
                    If a("is_textbox_tip").ToString <> "" Then
                        _re = _re & _space_level & "     <option>" & a("is_textbox_tip") & "</option>" & power.NL
                    End If
                    '将ctl_items分解成下拉框选项
                    If a("ctl_items").ToString <> "" And a("ctl_items").ToString.IndexOf("|") <> -1 Then
                        Dim items() As String
                        Dim item() As String
                        items = a("ctl_items").ToString.Split(power.NL)
                        For i = 0 To items.Length - 1
                            If items(i).Trim <> "" Then
                                items(i) = items(i).Replace(Chr(13), "")
                                items(i) = items(i).Replace(Chr(10), "")
                                item = items(i).Split("|")
                                ' Each option carries inline PHP that adds " selected" when the
                                ' PHP variable named after the control equals the option value;
                                ' e.g. control "sex" and item "1|Male" emit if($sex=="1") inside
                                ' the tag.
                                _re = _re & _space_level & "     <option value=""" & item(0) & """ <?php  if($" & i_name & "==""" & item(0) & """){ echo "" selected"";}?> >" & item(1) & "</option>" & power.NL
                            End If
                        Next
                    End If
                    '以上为初始化程序如果是php语句就直接分离写在加载的时候写
                    If a("ctl_items").ToString <> "" And a("ctl_items").ToString.IndexOf("<?php ") <> -1 Then
                        _re = _re & _space_level & "     " & a("ctl_items").ToString & power.NL
                    End If
                End If
                _re = _re & _space_level & "     </select>"

            ' ASP.NET targets get a server-side DropDownList whose ID is the control name, with
            ' options written as plain option elements.
            Case ".aspx", ".ascx"


                ' Here the indent is added again after the one already at the start of the result,
                ' so the tag lands one indent deeper than in the other branches.
                _re = _re & _space_level & "<asp:DropDownList ID=""" & i_name & """ runat=""server"" style=""width:" & a("w") & "px;padding:0px; margin:0px;"">" & power.NL
                '如果有默认提示
                If a("is_textbox_tip").ToString <> "" Then
                    _re = _re & _space_level & "     <option>" & a("is_textbox_tip") & "</option>" & power.NL
                End If
                '将ctl_items分解成下拉框选项
                If a("ctl_items").ToString <> "" Then
                    Dim items() As String
                    Dim item() As String

                    items = a("ctl_items").ToString.Split(power.NL)
                    For i = 0 To items.Length - 1
                        ' Empty lines and lines holding only spaces, CR or LF are skipped here.
                        If items(i).Trim <> "" Then
                            items(i) = items(i).Replace(Chr(13), "")
                            items(i) = items(i).Replace(Chr(10), "")
                            item = items(i).Split("|")
                            _re = _re & _space_level & "     <option value=""" & item(0) & """>" & item(1) & "</option>" & power.NL
                        End If
                    Next
                End If
                ' Unlike the other branches, this one ends with a newline after the closing tag.
                _re = _re & _space_level & "     </asp:DropDownList>" & power.NL
        End Select
        Return _re
    End Function
    ''' <summary>
    ''' Returns paging markup for the current target extension; .jsp targets and unlisted extensions
    ''' return an empty string. The .aspx branch also appends handler code to power.code_cs on every
    ''' call, so calling it twice adds the handlers twice.
    ''' </summary>
    Public Function create_is_pages_num_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String

        Dim _re As String = ""
        Dim data_source_name As String
        Select Case power.dt_system_set.Rows(0)("file_ext")
            Case ".asp", ".asp(Include)"
                'get_data_source_name获得数据源的表名
                data_source_name = get_data_source_name(dt, a)
                ' The classic ASP block assumes the generated page defines GetUrl, SplitPage,
                ' pagestr, nowpage, totalNum and pageSize.
                _re = _re & _space_level & "" & power.NL

                _re = _re & _space_level & "      <%" & power.NL
                _re = _re & _space_level & "      come_url=GetUrl()" & power.NL
                ' Removes the current "&page-key=number" pair from the URL so SplitPage can append
                ' a fresh page number without repeating the parameter.
                _re = _re & _space_level & "      come_url=replace(come_url,""&""&pagestr&""=""&nowpage,"""")" & power.NL
                _re = _re & _space_level & "      SplitPage totalNum,pageSize,nowpage,come_url" & power.NL
                _re = _re & _space_level & "      %>" & power.NL
                _re = _re & _space_level & "" & power.NL
            Case ".aspx", ".ascx"
                '正常使用的翻页标签

                _re = _re & _space_level & "" & power.NL

                ' Label and button IDs here must match the handler names and control references
                ' written into power.code_cs below.
                _re = _re & _space_level & "      <asp:Label ID=""lbl_Total"" runat=""server"" Text=""共有""></asp:Label>" & power.NL

                _re = _re & _space_level & "      <asp:Label ID=""lblRecordCount"" runat=""server"" Text=""总记录数""></asp:Label>" & power.NL

                _re = _re & _space_level & "      <asp:Label ID=""lbl_Record"" runat=""server"" Text=""条""></asp:Label>" & power.NL

                _re = _re & _space_level & "      &nbsp;&nbsp;" & power.NL

                _re = _re & _space_level & "      <asp:LinkButton ID=""lb_first"" runat=""server"" OnClick=""lb_first_Click"">第一页</asp:LinkButton>" & power.NL

                _re = _re & _space_level & "      &nbsp;&nbsp;" & power.NL

                _re = _re & _space_level & "      <asp:LinkButton ID=""lb_pre"" runat=""server"" OnClick=""lb_pre_Click"">上一页</asp:LinkButton>" & power.NL

                _re = _re & _space_level & "      &nbsp;&nbsp;" & power.NL

                _re = _re & _space_level & "      <asp:LinkButton ID=""lb_next"" runat=""server"" OnClick=""lb_next_Click"">下一页</asp:LinkButton>" & power.NL

                _re = _re & _space_level & "      &nbsp;&nbsp;" & power.NL

                _re = _re & _space_level & "      <asp:LinkButton ID=""lb_last"" runat=""server"" OnClick=""lb_last_Click"">最后一页</asp:LinkButton>" & power.NL

                _re = _re & _space_level & "      &nbsp;&nbsp;" & power.NL

                _re = _re & _space_level & "      <asp:Label ID=""lbl_TotalPage"" runat=""server"" Text=""共""></asp:Label>" & power.NL

                _re = _re & _space_level & "      <asp:Label ID=""lblpagecount"" runat=""server"" Text=""总页数""></asp:Label>" & power.NL

                _re = _re & _space_level & "      <asp:Label ID=""lbl_page"" runat=""server"" Text=""页""></asp:Label>" & power.NL

                _re = _re & _space_level & "      &nbsp;&nbsp; 当前第" & power.NL

                ' The text box shows a one-based page number and posts back on change, which runs
                ' lblCurrentPage_TextChanged.
                _re = _re & _space_level & "      <asp:TextBox ID=""lblCurrentPage"" Columns=""3"" MaxLength=""4"" onkeypress=""return(clickButton());"" AutoPostBack=""True"" runat=""server"" Width=""24px"" OnTextChanged=""lblCurrentPage_TextChanged"" />" & power.NL

                _re = _re & _space_level & "      页&nbsp;&nbsp;" & power.NL

                _re = _re & _space_level & "      <asp:Button ID=""btnredirect"" Text=""跳转"" runat=""server"" OnClick=""btnredirect_Click"" />" & power.NL

                ' The generated handlers expect the page to declare CurrentPage, PageCount and
                ' DbListBind and to keep a zero-based page index in ViewState["pageindex"] and the
                ' page total in ViewState["pagecount"].
                power.code_cs = power.code_cs & "   //检查提交内容是数字的函数" & power.NL
                power.code_cs = power.code_cs & "    public int CheckNum(string number)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                ' Any text that int.Parse rejects makes CheckNum return 1, which sends the user to
                ' the first page.
                power.code_cs = power.code_cs & "        try" & power.NL
                power.code_cs = power.code_cs & "        {" & power.NL
                power.code_cs = power.code_cs & "            int i = int.Parse(number);" & power.NL
                power.code_cs = power.code_cs & "            return (i);" & power.NL
                power.code_cs = power.code_cs & "        }" & power.NL
                power.code_cs = power.code_cs & "        catch (Exception objex)" & power.NL
                power.code_cs = power.code_cs & "        {" & power.NL
                power.code_cs = power.code_cs & "            return (1);" & power.NL
                power.code_cs = power.code_cs & "        }" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL
                power.code_cs = power.code_cs & "" & power.NL
                power.code_cs = power.code_cs & "    protected void lb_first_Click(object sender, System.EventArgs e)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                power.code_cs = power.code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & power.NL
                power.code_cs = power.code_cs & "        PageCount = (int)ViewState[""pagecount""];" & power.NL
                ' The first page is index 0 because the stored index is zero-based.
                power.code_cs = power.code_cs & "        CurrentPage = 0;" & power.NL
                power.code_cs = power.code_cs & "        ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "        DbListBind();" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL
                power.code_cs = power.code_cs & "" & power.NL
                power.code_cs = power.code_cs & "    protected void lb_pre_Click(object sender, System.EventArgs e)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                power.code_cs = power.code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & power.NL
                power.code_cs = power.code_cs & "        PageCount = (int)ViewState[""pagecount""];" & power.NL
                ' Previous stops at index 0, so clicking it on the first page only rebinds the
                ' same page.
                power.code_cs = power.code_cs & "        if (CurrentPage > 0) CurrentPage = CurrentPage - 1;" & power.NL
                power.code_cs = power.code_cs & "        ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "        DbListBind();" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL
                power.code_cs = power.code_cs & "" & power.NL
                power.code_cs = power.code_cs & "    protected void lb_next_Click(object sender, System.EventArgs e)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                power.code_cs = power.code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & power.NL
                power.code_cs = power.code_cs & "        PageCount = (int)ViewState[""pagecount""];" & power.NL
                ' Next stops at PageCount - 1; e.g. with 5 pages and index 4 the index stays 4.
                power.code_cs = power.code_cs & "        if (CurrentPage < PageCount - 1) CurrentPage = CurrentPage + 1;" & power.NL
                power.code_cs = power.code_cs & "        ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "        DbListBind();" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL
                power.code_cs = power.code_cs & "" & power.NL
                power.code_cs = power.code_cs & "    protected void lb_last_Click(object sender, System.EventArgs e)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                power.code_cs = power.code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & power.NL
                power.code_cs = power.code_cs & "        PageCount = (int)ViewState[""pagecount""];" & power.NL
                ' The last page index is PageCount - 1; e.g. 5 pages give index 4.
                power.code_cs = power.code_cs & "        CurrentPage = PageCount - 1;" & power.NL
                power.code_cs = power.code_cs & "        ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "        DbListBind();" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL
                power.code_cs = power.code_cs & "" & power.NL
                ' The search button handler only rebinds, keeping whatever page index is already
                ' stored.
                power.code_cs = power.code_cs & "    protected void bt_seek_Click(object sender, System.EventArgs e)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                power.code_cs = power.code_cs & "        DbListBind();" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL
                power.code_cs = power.code_cs & "" & power.NL
                power.code_cs = power.code_cs & "    protected void btnredirect_Click(object sender, System.EventArgs e)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                ' The typed page is one-based; e.g. "3" with 5 pages sets index 2, while "9"
                ' exceeds the page count and falls back to index 0.
                power.code_cs = power.code_cs & "        int number = CheckNum(lblCurrentPage.Text);" & power.NL
                power.code_cs = power.code_cs & "        if (number <= (int)ViewState[""pagecount""])" & power.NL
                power.code_cs = power.code_cs & "        {" & power.NL
                power.code_cs = power.code_cs & "            CurrentPage = number - 1;" & power.NL
                power.code_cs = power.code_cs & "            ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "            PageCount = (int)ViewState[""pagecount""];" & power.NL
                power.code_cs = power.code_cs & "            DbListBind();" & power.NL
                power.code_cs = power.code_cs & "        }" & power.NL
                power.code_cs = power.code_cs & "        else" & power.NL
                power.code_cs = power.code_cs & "        {" & power.NL
                power.code_cs = power.code_cs & "            CurrentPage = 0;" & power.NL
                power.code_cs = power.code_cs & "            ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "            PageCount = (int)ViewState[""pagecount""];" & power.NL
                power.code_cs = power.code_cs & "            DbListBind();" & power.NL
                power.code_cs = power.code_cs & "        }" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL
                power.code_cs = power.code_cs & "" & power.NL
                power.code_cs = power.code_cs & "    protected void lblCurrentPage_TextChanged(object sender, System.EventArgs e)" & power.NL
                power.code_cs = power.code_cs & "    {" & power.NL
                ' Same logic as the jump button, so typing a page and pressing the button reach
                ' the same index.
                power.code_cs = power.code_cs & "        int number = CheckNum(lblCurrentPage.Text);" & power.NL
                power.code_cs = power.code_cs & "        if (number <= (int)ViewState[""pagecount""])" & power.NL
                power.code_cs = power.code_cs & "        {" & power.NL
                power.code_cs = power.code_cs & "            CurrentPage = number - 1;" & power.NL
                power.code_cs = power.code_cs & "            ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "            PageCount = (int)ViewState[""pagecount""];" & power.NL
                power.code_cs = power.code_cs & "            DbListBind();" & power.NL
                power.code_cs = power.code_cs & "        }" & power.NL
                power.code_cs = power.code_cs & "        else" & power.NL
                power.code_cs = power.code_cs & "        {" & power.NL
                power.code_cs = power.code_cs & "            CurrentPage = 0;" & power.NL
                power.code_cs = power.code_cs & "            ViewState[""pageindex""] = CurrentPage;" & power.NL
                power.code_cs = power.code_cs & "            PageCount = (int)ViewState[""pagecount""];" & power.NL
                power.code_cs = power.code_cs & "            DbListBind();" & power.NL
                power.code_cs = power.code_cs & "        }" & power.NL
                power.code_cs = power.code_cs & "    }" & power.NL

            Case ".php", ".php(Include)"
                '设置了有查询条件的翻页以后传回的效果用

                '得到数据源的数据

                '得到 以$分隔符分隔开的数组

                '检查数组的每项查找$_REQUEST[""]  获得其字段名 写一个隐藏域过去保留住以上request name就可以了

                Dim data_source_table As DataTable = power.GetDataTableFromDataTable(dt, "data_table<>'' and is_pages_content='1'", "")
                ' With no paged data source there is nothing to page, so no pager markup is
                ' produced.
                If data_source_table.Rows.Count = 0 Then
                    Return ""
                End If
                Dim data_tj As String = data_source_table.Rows(0)("data_tj").ToString
                ' After splitting on "$" each piece that mentions _REQUEST starts with the request
                ' key, e.g. _REQUEST["kw"] yields piece _REQUEST["kw"] ... with the dollar sign
                ' removed.
                Dim data_tjs() As String = data_tj.Split("$")
                Dim i As Integer
                Dim str1 As String
                Dim field_value As String
                Dim str_param As String = ""

                For i = 0 To data_tjs.Length - 1
                    str1 = data_tjs(i)

                    If str1.IndexOf("_REQUEST") <> -1 Then
                        ' The field name is the text between the first double quote and the first
                        ' quote-bracket pair; e.g. _REQUEST["kw"] gives kw.
                        field_value = str1.Substring(str1.IndexOf("""") + 1, str1.IndexOf("""]") - str1.IndexOf("""") - 1)
                        ' The hidden input text itself contains $_REQUEST["kw"], so this search
                        ' skips a field already emitted and each request key gets one input.
                        If str_param.IndexOf("$_REQUEST[""" + field_value + """]") = -1 Then
                            ' Each hidden input echoes the current request value through
                            ' htmlspecialchars with ENT_QUOTES, so the search value is carried
                            ' into the pager output as an escaped attribute.
                            str_param = str_param + "<input type=""hidden"" name=""" & field_value & """ id=""" & field_value & """ value=""<?php echo(htmlspecialchars($_REQUEST[""" & field_value & """], ENT_QUOTES));?>"" />"
                        End If
                    End If

                Next
                _re = _re & _space_level & "" & power.NL
                ' The hidden inputs sit directly before the pager call with no indent between
                ' them; $amount, $page_size and $page must be set by the generated page.
                _re = _re & _space_level & str_param & "      <?php echo(get_pages_num($amount,$page_size,$page));?>"

            ' JSP targets get no pager markup, so the empty result is returned.
            Case ".jsp", ".jsp(Include)"

        End Select
        Return _re
    End Function
End Module
