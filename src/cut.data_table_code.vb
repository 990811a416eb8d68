Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Partial Public Module cut
    ''' <summary>
    ''' Writes the code that opens the data for one dynamic region, the row a, before its listing
    ''' loop. The target language comes from file_ext in the first row of dt_system_set, and
    ''' is_create_static chooses between generator code and inline page code. For ASP.NET with
    ''' paging the code is appended to code_cs instead. In that case the returned text holds only
    ''' the template lines in static mode and is empty in dynamic mode.
    ''' </summary>
    Function create_data_table_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        ' ResultString collects the generated text through &= in every branch and is returned
        ' unchanged at the end, so it stays empty when file_ext matches none of the cases. code_cs
        ' is different: this function only appends to it and never clears it, so each call for a
        ' paged ASP.NET region adds another full set of members to that buffer.
        Dim ResultString As String = ""

        ' The static branch writes generator code that runs on the server, with no page
        ' delimiters. The dynamic branch below wraps each block in <% %> or <?php ?> so it can sit
        ' inline in the page.
        If is_create_static = True Then
            '生成静态页面代码
            _space_level = ""
            ' _space_level has just been cleared, so in static mode each generated line starts
            ' with only the fixed run of spaces written in the literal. Each Case pairs a plain
            ' extension with its "(Include)" form, so include files get the same data-opening code
            ' as full pages.
            Select Case dt_system_set.Rows(0).Item("file_ext")
                ' Static ASP output is VBScript for the page generator. It fetches the region's
                ' template fragment and starts an empty program buffer. Then it either sets up
                ' paging on rs_ plus the region name, or builds and opens a top-N query.
                Case ".asp", ".asp(Include)"
                    ' Both variable names and the template key join div_name and the region name,
                    ' so regions with the same name in different divs do not clash.
                    ResultString &= _space_level & "     tmplate_item_" & div_name & "_" & a.Item("name") & "=get_tempate_item(html,""" & div_name & "_" & a.Item("name") & """)" & NL
                    ' The literal "=""""" becomes ="" in the output, an empty VBScript string.
                    ' Example: div_name "top" and region name "news" give
                    ' tmplate_item_top_news=get_tempate_item(html,"top_news") on the line above
                    ' and program_top_news="" here.
                    ResultString &= _space_level & "     program_" & div_name & "_" & a.Item("name") & "=""""" & NL
                    ' The order clause starts with a space because it is glued straight after the
                    ' table name or the condition. For example, field "id" with "Reverse Order"
                    ' gives " order by id desc". Any data_order_by other than the two exact
                    ' strings adds no direction, leaving the database default. An empty field
                    ' gives no order by at all.
                    Dim data_order_field_2 As String = ""
                    If a.Item("data_order_field").ToString <> "" Then
                        data_order_field_2 = " order by " & a.Item("data_order_field")
                        ' This emptiness check only skips the two comparisons below. An empty
                        ' data_order_by would fail both exact matches anyway, so the clause comes
                        ' out the same either way.
                        If a.Item("data_order_by").ToString <> "" Then
                            If a.Item("data_order_by").ToString = "Reverse Order" Then
                                data_order_field_2 = data_order_field_2 & " desc"
                            End If
                            If a.Item("data_order_by").ToString = "Normal Order" Then
                                data_order_field_2 = data_order_field_2 & " asc"
                            End If
                        End If
                    End If
                    ' Only a value equal to "1" turns paging on. Anything else, including an empty
                    ' field, takes the top-N branch.
                    If a.Item("is_pages_content") = "1" Then
                        '开启分页生成代码
                        ResultString &= _space_level & "      pagestr_" & a.Item("name") & "=""page_" & a.Item("name") & """" & NL
                        ' In paging mode data_top_num is the page size, not a cap on the total
                        ' rows.
                        ResultString &= _space_level & "      pageSize=" & a.Item("data_top_num") & NL
                        ' Lines that begin with ' go into the output as VBScript comments. They
                        ' mark sections of the generated code and do nothing when it runs.
                        ResultString &= _space_level & "      '分页开始" & NL
                        ' PageSize is set before recordCount and pagecount are read, because ADO
                        ' works out pagecount from PageSize. Example: 23 records with pageSize 10
                        ' give pagecount 3. If pagecount were read first, it would be based on
                        ' whatever page size was in effect at that moment.
                        ResultString &= _space_level & "      rs_" & a.Item("name") & ".PageSize=pageSize" & NL
                        ' totalNum and pageNum keep the record and page counts under fixed names
                        ' that do not include the region name. A second paged region on the same
                        ' page overwrites them.
                        ResultString &= _space_level & "      totalNum=rs_" & a.Item("name") & ".recordCount" & NL
                        ResultString &= _space_level & "      pageNum=rs_" & a.Item("name") & ".pagecount" & NL
                        ResultString &= _space_level & "      '分页代码" & NL
                        ' The query-string key is built from the region name, so each paged ASP
                        ' region reads its own page number. Example: region "news" reads
                        ' Request.querystring("page_news"), so ?page_news=2 asks for page 2 of
                        ' that region only.
                        ResultString &= _space_level & "      nowpage=Request.querystring(pagestr_" & a.Item("name") & ")" & NL
                        ' A missing key comes back from Request.querystring as an empty string,
                        ' and this line turns it into page 1. It does the same for 0 or a negative
                        ' number.
                        ResultString &= _space_level & "      If nowpage="""" or nowpage<1 then nowpage=1" & NL
                        ' lastpage holds pagecount again under another fixed name, so, like
                        ' totalNum, all paged ASP regions on one page share it.
                        ResultString &= _space_level & "      lastpage=rs_" & a.Item("name") & ".pagecount" & NL
                        ResultString &= _space_level & "      " & NL
                        ' Clamps the requested page to at most pagecount. With 5 pages, a request
                        ' for page 9 becomes 5, and the line above turns an empty or 0 value into
                        ' 1.
                        ResultString &= _space_level & "      if cint(nowpage)>=rs_" & a.Item("name") & ".pagecount then nowpage=rs_" & a.Item("name") & ".pagecount" & NL
                        ' AbsolutePage is set only when the result has rows, since an empty
                        ' recordset has no page to move to. The empty case prints the notice
                        ' instead.
                        ResultString &= _space_level & "      if not rs_" & a.Item("name") & ".eof then" & NL
                        ' Setting AbsolutePage moves the cursor to the first record of that page.
                        ' Example: page 3 with pageSize 10 puts the cursor on record 21, so the
                        ' listing loop starts there.
                        ResultString &= _space_level & "      	rs_" & a.Item("name") & ".AbsolutePage=nowpage" & NL
                        ResultString &= _space_level & "      end if" & NL
                        ' This second test handles the empty result, for which AbsolutePage was
                        ' skipped. The generated code writes the notice into the response itself
                        ' through response.write.
                        ResultString &= _space_level & "      if rs_" & a.Item("name") & ".eof then " & NL
                        ResultString &= _space_level & "         	response.write (""<br><center>暂无记录，敬请期待!</center>"")" & NL
                        ResultString &= _space_level & "      end if" & NL
                    Else
                        ResultString &= _space_level & "     " & NL
                        ' data_tj chooses between two query shapes. With a condition, a where
                        ' clause is written. Without one, the table name is followed directly by
                        ' the order clause.
                        If a.Item("data_tj").ToString <> "" Then
                            ' When this check returns "1", the query gets no top limit and fetches
                            ' every matching row. Otherwise it is capped at data_top_num rows.
                            If check_down_have_is_pages_content(dt, a) = "1" Then
                                ' "where 1=1" lets data_tj be appended as it stands, so data_tj
                                ' has to begin with a connective such as "and". With no condition
                                ' the where clause is left out altogether.
                                ResultString &= _space_level & "     sql=""select * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & """" & NL
                            Else
                                ' Example: data_top_num 8, data_table news, data_tj "and hot=1"
                                ' and order " order by id desc" give sql="select top 8 * from news
                                ' where 1=1 and hot=1 order by id desc". data_top_num is written
                                ' into the SQL as it stands, so it must be a whole number.
                                ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & """" & NL
                            End If
                        Else
                            ' The same choice with no condition gives "select * from news order by
                            ' id desc" when the check returns "1". Otherwise top and data_top_num
                            ' are put in right after select.
                            If check_down_have_is_pages_content(dt, a) = "1" Then
                                ResultString &= _space_level & "     sql=""select * from " & a.Item("data_table") & data_order_field_2 & """" & NL
                            Else
                                ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & data_order_field_2 & """" & NL
                            End If
                        End If
                        ' The recordset is created through Server.CreateObject and then opened on
                        ' conn, so the generated page must already hold a connection under that
                        ' name.
                        ResultString &= _space_level & "     set rs_" & a.Item("name") & "=server.CreateObject(""adodb.recordset"")" & NL
                        ' Cursor type 1 with lock type 1 opens a keyset, read-only recordset. A
                        ' keyset cursor is what lets recordCount and pagecount return real counts
                        ' for the paging code.
                        ResultString &= _space_level & "     rs_" & a.Item("name") & ".open sql,conn,1,1" & NL
                        ' The row counter for the listing loop is reset for each region, and its
                        ' name carries the region name so regions do not share it.
                        ResultString &= _space_level & "     i_" & a.Item("name") & "=0" & NL
                    End If

                ' Paged ASP.NET output goes into code_cs as class fields plus the Page_Load and
                ' DbListBind methods. These names are fixed, so only one paged region can be
                ' written into the same code_cs.
                Case ".aspx", ".ascx"
                    ' The static ASP.NET output is C#. Each statement ends with a semicolon, and
                    ' the template helper is called through cls_db. The variable names follow the
                    ' same div_name-plus-region pattern as the ASP case, for example
                    ' tmplate_item_top_news.
                    ResultString &= _space_level & "     string tmplate_item_" & div_name & "_" & a.Item("name") & "=cls_db.get_tempate_item(html,""" & div_name & "_" & a.Item("name") & """);" & NL
                    ResultString &= _space_level & "     string program_" & div_name & "_" & a.Item("name") & "="""";" & NL
                    ' With paging on, only the two template declarations above go into
                    ' ResultString. The fields and the two methods below are appended to code_cs
                    ' as C# class members, and i_ and j_ become public int fields, named after the
                    ' region, that start at 0.
                    If a.Item("is_pages_content") = "1" Then
                        code_cs &= "       public int i_" & a.Item("name") & "=0;" & NL
                        code_cs &= "       public int j_" & a.Item("name") & "=0;" & NL
                        ' dt_ is named from get_data_source_name and is used twice in DbListBind.
                        ' It first takes the count query's result, then is overwritten with the
                        ' page of rows. After binding, it holds the listed rows, not the count.
                        code_cs &= "       public DataTable dt_" & get_data_source_name(dt, a) & ";" & NL
                        ' pagesize is the divisor for the page count and the multiplier for the
                        ' start offset further down. It is written from data_top_num as it stands.
                        code_cs &= "       public int pagesize = " & a.Item("data_top_num") & ";" & NL
                        code_cs &= "       " & NL
                        ' Page_Load calls cls_db.ProcessRequest on every request, before the
                        ' postback test, and only after that decides whether to bind.
                        code_cs &= "       protected void Page_Load(object sender, System.EventArgs e)" & NL
                        code_cs &= "       {" & NL
                        code_cs &= "           cls_db.ProcessRequest();" & NL
                        code_cs &= "   " & NL
                        ' Binding happens inside this test, so CurrentPage and the two ViewState
                        ' values below are set only on the first request, not on postbacks.
                        code_cs &= "           if (!IsPostBack)" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "   " & NL
                        code_cs &= "               //分页设置" & NL
                        ' ViewState "state", CurrentPage and ViewState "pageindex" are set
                        ' together here, so all of them start from the first page before
                        ' DbListBind runs.
                        code_cs &= "               ViewState[""state""] = ""all"";" & NL
                        ' CurrentPage is zero-based; the label further down shows CurrentPage + 1.
                        code_cs &= "               CurrentPage = 0;" & NL
                        code_cs &= "               ViewState[""pageindex""] = 0;" & NL
                        ' DbListBind has to come after CurrentPage = 0, since it multiplies
                        ' CurrentPage by pagesize to find the first row it fetches.
                        code_cs &= "               DbListBind();" & NL
                        code_cs &= "               //执行显数据清单显示任务" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "   " & NL
                        code_cs &= "       }" & NL
                        code_cs &= "   " & NL
                        code_cs &= "       public void DbListBind()" & NL
                        code_cs &= "       {" & NL
                        code_cs &= "           //显示数据清单" & NL
                        ' data_tj goes inside a C# string literal exactly as written, so it must
                        ' be valid there. An empty condition gives tj = "", and both queries keep
                        ' only where 1=1. tj, RecordCount, PageCount and CurrentPage are assigned
                        ' in this method without being declared in it, so the generated page class
                        ' has to declare them.
                        If a.Item("data_tj").ToString <> "" Then
                            code_cs &= "           tj = """ & a.Item("data_tj").ToString & """;" & NL
                        Else
                            code_cs &= "           tj = """";" & NL
                        End If
                        code_cs &= "   " & NL
                        code_cs &= "   " & NL
                        code_cs &= "   " & NL
                        code_cs &= "           //得到总数" & NL
                        ' The count query uses the same tj as the page query, so the page count
                        ' matches the rows that are listed.
                        code_cs &= "           sql = ""select count(*) as num from " & a.Item("data_table") & " where 1=1 "" + tj;" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           dt_" & get_data_source_name(dt, a) & " = cls_db.GetDataTable(sql);" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           //计算共有多少条记录" & NL
                        ' The Rows.Count guard stops Rows[0] from being read on an empty result.
                        ' RecordCount then becomes 0, which gives PageCount 0, because 0 %
                        ' pagesize is 0.
                        code_cs &= "           if (dt_" & get_data_source_name(dt, a) & ".Rows.Count > 0)" & NL
                        code_cs &= "           {" & NL
                        ' The count(*) in the query above is aliased num, and that alias is the
                        ' column read here, so the two must change together.
                        code_cs &= "               RecordCount = (int)dt_" & get_data_source_name(dt, a) & ".Rows[0][""num""];" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "           else" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "               RecordCount = 0;" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "   " & NL
                        ' lblRecordCount, lblpagecount and lblCurrentPage are controls the
                        ' generated page must declare, since DbListBind writes their Text.
                        code_cs &= "           lblRecordCount.Text = RecordCount.ToString();" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           //计算共有多少页" & NL
                        ' Pages are rounded up. 23 records at 10 per page give 2 with remainder 3,
                        ' so 3 pages, while 20 records give exactly 2. data_top_num must be
                        ' non-zero, because the generated code divides by it.
                        code_cs &= "           if (RecordCount % pagesize == 0)" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "               PageCount = RecordCount / pagesize;" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "           else" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "               PageCount = RecordCount / pagesize + 1;" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           lblpagecount.Text = PageCount.ToString();" & NL
                        ' PageCount is kept in ViewState so it survives postbacks, when Page_Load
                        ' skips the binding.
                        code_cs &= "           ViewState[""pagecount""] = PageCount;" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           int startindex = 0;" & NL

                        ' The order clause is built again inside this branch by the same rules as
                        ' the ASP case. Each case keeps its own copy, so a change to the ordering
                        ' rules has to be repeated in every one.
                        Dim data_order_field_2 As String = ""
                        If a.Item("data_order_field").ToString <> "" Then
                            data_order_field_2 = " order by " & a.Item("data_order_field")
                            If a.Item("data_order_by").ToString <> "" Then
                                If a.Item("data_order_by").ToString = "Reverse Order" Then
                                    data_order_field_2 = data_order_field_2 & " desc"
                                End If
                                If a.Item("data_order_by").ToString = "Normal Order" Then
                                    data_order_field_2 = data_order_field_2 & " asc"
                                End If
                            End If
                        End If

                        ' The clause already starts with a space, so the extra one only widens the
                        ' gap. With no order field the generated string holds only spaces.
                        code_cs &= "           string @orderby = "" " & data_order_field_2 & """;" & NL
                        code_cs &= "   " & NL

                        code_cs &= "           //导入数据起始地址" & NL
                        ' The offset is zero-based. Page index 2 at 10 per page starts at row 20,
                        ' which lists rows 21 to 30.
                        code_cs &= "           startindex = CurrentPage * pagesize;" & NL
                        ' tj and @orderby are joined when the generated page runs. Example: table
                        ' news, tj "and hot=1" and @orderby "  order by id desc" give select *
                        ' from  news where 1=1 and hot=1  order by id desc. The doubled spaces do
                        ' not change the SQL.
                        code_cs &= "           sql = ""select * from  " & a.Item("data_table") & " where 1=1 "" + tj + @orderby;" & NL
                        ' This call passes the table name, the full query, startindex and pagesize
                        ' to cls_db.GetDataTable. Picking out the page's rows is left to that
                        ' method, not to the SQL text.
                        code_cs &= "           dt_" & get_data_source_name(dt, a) & " = cls_db.GetDataTable(""" & a.Item("data_table") & """, sql, startindex, pagesize);" & NL
                        code_cs &= "   " & NL
                        ' These lines reach the generated file as comments and do nothing there.
                        code_cs &= "           //        lb_pre.Enabled = true;" & NL
                        code_cs &= "           //        lb_next.Enabled = true;" & NL
                        code_cs &= "           //" & NL
                        code_cs &= "           //        if (CurrentPage >= PageCount - 1)" & NL
                        code_cs &= "           //        {" & NL
                        code_cs &= "           //            lb_next.Enabled = false;" & NL
                        code_cs &= "           //        }" & NL
                        code_cs &= "           //" & NL
                        code_cs &= "           //        if (CurrentPage == 0)" & NL
                        code_cs &= "           //        {" & NL
                        code_cs &= "           //            lb_pre.Enabled = false;" & NL
                        code_cs &= "           //        }" & NL
                        code_cs &= "           lblCurrentPage.Text = Convert.ToString(CurrentPage + 1);" & NL
                        ' code_cs is plain text, so its braces must be balanced by hand. Page_Load
                        ' is closed before DbListBind opens, and this line closes DbListBind.
                        code_cs &= "       }" & NL
                        code_cs &= "   " & NL
                    Else
                        ' Without paging, the ASP.NET query is capped with top data_top_num. Each
                        ' statement ends with a semicolon because the output is C#.
                        ResultString &= _space_level & "     " & NL
                        Dim data_order_field_2 As String = ""
                        If a.Item("data_order_field").ToString <> "" Then
                            data_order_field_2 = " order by " & a.Item("data_order_field")
                            If a.Item("data_order_by").ToString <> "" Then
                                If a.Item("data_order_by").ToString = "Reverse Order" Then
                                    data_order_field_2 = data_order_field_2 & " desc"
                                End If
                                If a.Item("data_order_by").ToString = "Normal Order" Then
                                    data_order_field_2 = data_order_field_2 & " asc"
                                End If
                            End If
                        End If
                        ' Example: data_top_num 8, table news and data_tj "and hot=1" give
                        ' sql="select top 8 * from news where 1=1 and hot=1";. With no order
                        ' field, nothing follows the condition.
                        If a.Item("data_tj").ToString <> "" Then
                            ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & """;" & NL
                        Else
                            ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & data_order_field_2 & """;" & NL
                        End If
                        ' The table variable is named from get_data_source_name, not from the
                        ' region name, so the listing code has to use the same helper to find it.
                        ResultString &= _space_level & "     DataTable   dt_" & get_data_source_name(dt, a) & " = cls_db.GetDataTable(sql);" & NL
                        ' Here i_ is declared as a local int in the page code, while the paged
                        ' form makes it a public field in code_cs.
                        ResultString &= _space_level & "     int i_" & a.Item("name") & "=0;" & NL
                    End If

                ' PHP paging reads the fixed key "page", so every paged PHP region on one page
                ' shares one page number. intval turns a non-numeric value into 0, which the check
                ' further down raises to 1.
                Case ".php", ".php(Include)"
                    ' In the PHP case the order clause is built before the paging test, so the
                    ' paged query and the plain limit query below use the same string.
                    Dim data_order_field_2 As String = ""
                    If a.Item("data_order_field").ToString <> "" Then
                        data_order_field_2 = " order by " & a.Item("data_order_field")
                        If a.Item("data_order_by").ToString <> "" Then
                            If a.Item("data_order_by").ToString = "Reverse Order" Then
                                data_order_field_2 = data_order_field_2 & " desc"
                            End If
                            If a.Item("data_order_by").ToString = "Normal Order" Then
                                data_order_field_2 = data_order_field_2 & " asc"
                            End If
                        End If
                    End If
                    If a.Item("is_pages_content") = "1" Then
                        '开启分页生成代码
                        ResultString &= _space_level & "     " & NL
                        ' A missing page parameter gives page 1. A present one goes through
                        ' intval, so "2" gives 2 and a non-numeric value gives 0.
                        ResultString &= _space_level & "     if( isset($_GET['page']) ){" & NL
                        ResultString &= _space_level & "        $page = intval( $_GET['page'] );" & NL
                        ResultString &= _space_level & "     }" & NL
                        ResultString &= _space_level & "     else{" & NL
                        ResultString &= _space_level & "        $page = 1;" & NL
                        ResultString &= _space_level & "     } " & NL
                        ResultString &= _space_level & "     " & NL
                        ResultString &= _space_level & "     // 每页数量" & NL
                        ' $page_size comes from data_top_num. It sets both the number of rows per
                        ' page and the step of the limit offset.
                        ResultString &= _space_level & "     $page_size = " & a.Item("data_top_num").ToString() & "; " & NL
                        ResultString &= _space_level & "     // 获取总数据量" & NL
                        ' The alias amount must match the key read from $r after getRow.
                        ResultString &= _space_level & "     $sql=""select count(*) as amount from " & a.Item("data_table").ToString() & " where 1=1"";" & NL
                        ' $tj starts empty and is appended to only when a condition is set. The
                        ' appended text gets one leading space so it joins cleanly after where
                        ' 1=1. Example: data_tj "and hot=1" gives $tj " and hot=1".
                        ResultString &= _space_level & "     $tj="""";" & NL
                        If a.Item("data_tj").ToString <> "" Then
                            '有特殊条件约束
                            ResultString &= _space_level & "     $tj.="" " & a.Item("data_tj").ToString() & """;" & NL
                        End If

                        Dim tj As String = a.Item("data_tj").ToString()
                        Dim orginArr() As String = tj.Split("$"c)

                        Dim returnString As String = ""
                        For i As Integer = 0 To orginArr.Length - 1
                            Dim orginItem As String = orginArr(i)
                            If orginItem.IndexOf("_REQUEST") <> -1 AndAlso orginItem.IndexOf("""]") > orginItem.IndexOf("""") Then
                                Dim element As String = orginItem.Substring(orginItem.IndexOf("""") + 1, orginItem.IndexOf("""]") - orginItem.IndexOf("""") - 1)
                                If returnString.IndexOf("$_REQUEST[""" & element & """]") = -1 Then
                                    returnString &= element & "="".$_REQUEST[""" & element & """]."".&"
                                End If
                            End If
                        Next

                        ' The count query takes the same $tj as the page query, so $amount counts
                        ' exactly the rows that can be paged through. Example: "select count(*) as
                        ' amount from news where 1=1 and hot=1".
                        ResultString &= _space_level & "     $sql.=$tj;" & NL
                        ResultString &= _space_level & "     " & NL
                        ' $db->getRow fetches the single count row, and $amount is read from it by
                        ' the alias set in the count query.
                        ResultString &= _space_level & "     $r = $db->getRow($sql);" & NL
                        ResultString &= _space_level & "     $amount = $r['amount'];" & NL
                        ResultString &= _space_level & "     " & NL
                        ' The second query reuses the filter in $tj and adds the order clause and
                        ' limit on the lines below.
                        ResultString &= _space_level & "     $sql=""select * from " & a.Item("data_table").ToString & " as a where 1=1"";" & NL
                        ' With no matching rows the notice is echoed, but the page query still
                        ' runs and returns nothing.
                        ResultString &= _space_level & "     if(!$amount){" & NL
                        ResultString &= _space_level & "        echo ""<div align='center'>没有记录!</div>"";" & NL
                        ResultString &= _space_level & "     }" & NL
                        ' A page of 0, which intval gives for non-numeric input, is raised to 1 so
                        ' that the offset computed below starts at 0 instead of going negative.
                        ResultString &= _space_level & "     if($page==0) $page=$page+1;" & NL
                        ' The limit takes offset then count. Page 3 at 10 per page gives "limit
                        ' 20,10", and page 1 gives "limit 0,10".
                        ResultString &= _space_level & "     $sql.=$tj.""  " & data_order_field_2 & " limit "".($page-1)*$page_size."",$page_size"";" & NL
                        ' The page query's result is stored in $result_ followed by the region
                        ' name, for example $result_news, so several regions on one page each keep
                        ' their own result.
                        ResultString &= _space_level & "     $result_" & a.Item("name") & "=$db->query($sql);" & NL
                        ' $num has a fixed name, so it holds the row count of the most recent
                        ' paged PHP region to run on the page.
                        ResultString &= _space_level & "     $num=$db->get_num_rows();" & NL
                        ' $i_ is the region's row counter for the listing loop, set to 0 before
                        ' the loop starts.
                        ResultString &= _space_level & "     $i_" & a.Item("name") & "=0;" & NL
                    Else
                        ResultString &= _space_level & "     " & NL
                        ' Without paging, the PHP query caps the rows with limit data_top_num.
                        ' Example: data_top_num 8, table news, no condition and order " order by
                        ' id desc" give $sql="select * from news order by id desc limit 8".
                        If a.Item("data_tj").ToString <> "" Then
                            ResultString &= _space_level & "     $sql=""select * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & " limit " & a.Item("data_top_num") & """;" & NL
                        Else
                            ResultString &= _space_level & "     $sql=""select * from " & a.Item("data_table") & data_order_field_2 & " limit " & a.Item("data_top_num") & """;" & NL
                        End If
                        ' The non-paged form uses the same $result_ and $i_ names as the paged
                        ' form, so the listing code can read either form the same way.
                        ResultString &= _space_level & "     $result_" & a.Item("name") & "=$db->query($sql);" & NL
                        ResultString &= _space_level & "     $i_" & a.Item("name") & "=0;" & NL
                    End If

                ' The JSP query names its table under the SCOTT schema and caps rows with rownum,
                ' the Oracle row counter.
                Case ".jsp", ".jsp(Include)"
                    Dim data_order_field_2 As String = ""
                    If a.Item("data_order_field").ToString <> "" Then
                        data_order_field_2 = " order by " & a.Item("data_order_field")
                        If a.Item("data_order_by").ToString <> "" Then
                            If a.Item("data_order_by").ToString = "Reverse Order" Then
                                data_order_field_2 = data_order_field_2 & " desc"
                            End If
                            If a.Item("data_order_by").ToString = "Normal Order" Then
                                data_order_field_2 = data_order_field_2 & " asc"
                            End If
                        End If
                    End If
                    If a.Item("is_pages_content") = "1" Then
                        '开启分页生成代码
                    Else
                        ResultString &= _space_level & "     " & NL
                        If a.Item("data_tj").ToString <> "" Then
                            ' sql is assigned here without a type, so the generated Java page must
                            ' already declare it as a String. rs_ and i_ below are declared where
                            ' they are written.
                            ResultString &= _space_level & "     sql=""select * from  SCOTT." & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & " and rownum <= " & a.Item("data_top_num") & data_order_field_2 & """;" & NL
                        Else
                            ' Example: data_top_num 5, table news and no condition give
                            ' sql="select * from  SCOTT.news where rownum <= 5";. With a
                            ' condition, the rownum test is joined after it with and.
                            ResultString &= _space_level & "     sql=""select * from  SCOTT." & a.Item("data_table") & " where rownum <= " & a.Item("data_top_num") & data_order_field_2 & """;" & NL
                        End If
                        ' The rows come back from cls_db.OpenSql as a Java ResultSet named rs_
                        ' plus the region name, for example rs_news.
                        ResultString &= _space_level & "     ResultSet rs_" & a.Item("name") & "=cls_db.OpenSql(sql);" & NL
                        ' int i_ is a Java local, so the generated code declares it exactly once
                        ' per region in this block.
                        ResultString &= _space_level & "     int i_" & a.Item("name") & "=0;" & NL
                    End If

            End Select
        Else
            '生成动态页面代码
            Select Case dt_system_set.Rows(0).Item("file_ext")
                ' Dynamic ASP follows the same query rules as the static branch, wrapped in <% %>
                ' so it sits inline in the page.
                Case ".asp", ".asp(Include)"
                    Dim data_order_field_2 As String = ""
                    If a.Item("data_order_field").ToString <> "" Then
                        data_order_field_2 = " order by " & a.Item("data_order_field")
                        If a.Item("data_order_by").ToString <> "" Then
                            If a.Item("data_order_by").ToString = "Reverse Order" Then
                                data_order_field_2 = data_order_field_2 & " desc"
                            End If
                            If a.Item("data_order_by").ToString = "Normal Order" Then
                                data_order_field_2 = data_order_field_2 & " asc"
                            End If
                        End If
                    End If
                    ' Paged ASP fetches every matching row with no top limit and lets ADO split
                    ' them into pages. The recordset is opened before recordCount and pagecount
                    ' are read, since those counts come from the open result.
                    If a.Item("is_pages_content") = "1" Then
                        ' The <% opened here is closed by the %> written at the end of the paged
                        ' block. Every line in between runs as VBScript inline in the page, so the
                        ' two must stay paired.
                        ResultString &= _space_level & "     <%" & NL
                        If a.Item("data_tj").ToString <> "" Then
                            ResultString &= _space_level & "     sql=""select * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & """" & NL
                        Else
                            ResultString &= _space_level & "     sql=""select * from " & a.Item("data_table") & data_order_field_2 & """" & NL
                        End If
                        ResultString &= _space_level & "     set rs_" & a.Item("name") & "=server.CreateObject(""adodb.recordset"")" & NL
                        ResultString &= _space_level & "     rs_" & a.Item("name") & ".open sql,conn,1,1" & NL
                        ' i_ is reset here, before the paging setup. The static non-paged form
                        ' resets it after opening the recordset instead, and both leave it at 0
                        ' before the listing loop.
                        ResultString &= _space_level & "     i_" & a.Item("name") & "=0" & NL
                        ' From here on, the paging lines match the static ASP paging lines one for
                        ' one, including the per-region query key. A change to either copy has to
                        ' be made in both.
                        ResultString &= _space_level & "      pagestr_" & a.Item("name") & "=""page_" & a.Item("name") & """" & NL
                        ResultString &= _space_level & "      pageSize=" & a.Item("data_top_num") & NL
                        ResultString &= _space_level & "      '分页开始" & NL
                        ResultString &= _space_level & "      rs_" & a.Item("name") & ".PageSize=pageSize" & NL
                        ResultString &= _space_level & "      totalNum=rs_" & a.Item("name") & ".recordCount" & NL
                        ResultString &= _space_level & "      pageNum=rs_" & a.Item("name") & ".pagecount" & NL
                        ResultString &= _space_level & "      '分页代码" & NL
                        ResultString &= _space_level & "      nowpage=Request.querystring(pagestr_" & a.Item("name") & ")" & NL
                        ResultString &= _space_level & "      If nowpage="""" or nowpage<1 then nowpage=1" & NL
                        ResultString &= _space_level & "      lastpage=rs_" & a.Item("name") & ".pagecount" & NL
                        ResultString &= _space_level & "      " & NL
                        ResultString &= _space_level & "      if cint(nowpage)>=rs_" & a.Item("name") & ".pagecount then nowpage=rs_" & a.Item("name") & ".pagecount" & NL
                        ResultString &= _space_level & "      if not rs_" & a.Item("name") & ".eof then" & NL
                        ResultString &= _space_level & "      	rs_" & a.Item("name") & ".AbsolutePage=nowpage" & NL
                        ResultString &= _space_level & "      end if" & NL
                        ResultString &= _space_level & "      if rs_" & a.Item("name") & ".eof then " & NL
                        ResultString &= _space_level & "         	response.write (""<br><center>暂无记录，敬请期待!</center>"")" & NL
                        ResultString &= _space_level & "      end if" & NL
                        ResultString &= _space_level & "      %>" & NL

                    Else
                        ResultString &= _space_level & "     " & NL
                        ' The non-paged dynamic ASP block has its own <% %> pair. Unlike the
                        ' static form, it does not check for a paged child and always puts top
                        ' data_top_num in the query.
                        ResultString &= _space_level & "     <%" & NL
                        If a.Item("data_tj").ToString <> "" Then
                            ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & """" & NL
                        Else
                            ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & data_order_field_2 & """" & NL
                        End If
                        ResultString &= _space_level & "     set rs_" & a.Item("name") & "=server.CreateObject(""adodb.recordset"")" & NL
                        ResultString &= _space_level & "     rs_" & a.Item("name") & ".open sql,conn,1,1" & NL
                        ResultString &= _space_level & "     i_" & a.Item("name") & "=0" & NL
                        ResultString &= _space_level & "     %>" & NL
                    End If

                ' This is the same code-behind output as the static ASP.NET paging branch; nothing
                ' is added to ResultString here.
                Case ".aspx", ".ascx"
                    If a.Item("is_pages_content") = "1" Then
                        code_cs &= "       public int i_" & a.Item("name") & "=0;" & NL
                        code_cs &= "       public int j_" & a.Item("name") & "=0;" & NL
                        code_cs &= "       public DataTable dt_" & get_data_source_name(dt, a) & ";" & NL
                        code_cs &= "       public int pagesize = " & a.Item("data_top_num") & ";" & NL
                        code_cs &= "       " & NL
                        code_cs &= "       protected void Page_Load(object sender, System.EventArgs e)" & NL
                        code_cs &= "       {" & NL
                        code_cs &= "           cls_db.ProcessRequest();" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           if (!IsPostBack)" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "   " & NL
                        code_cs &= "               //分页设置" & NL
                        code_cs &= "               ViewState[""state""] = ""all"";" & NL
                        code_cs &= "               CurrentPage = 0;" & NL
                        code_cs &= "               ViewState[""pageindex""] = 0;" & NL
                        code_cs &= "               DbListBind();" & NL
                        code_cs &= "               //执行显数据清单显示任务" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "   " & NL
                        code_cs &= "       }" & NL
                        code_cs &= "   " & NL
                        code_cs &= "       public void DbListBind()" & NL
                        code_cs &= "       {" & NL
                        code_cs &= "           //显示数据清单" & NL
                        If a.Item("data_tj").ToString <> "" Then
                            code_cs &= "           tj = """ & a.Item("data_tj").ToString & """;" & NL
                        Else
                            code_cs &= "           tj = """";" & NL
                        End If
                        code_cs &= "   " & NL
                        code_cs &= "   " & NL
                        code_cs &= "   " & NL
                        code_cs &= "           //得到总数" & NL
                        code_cs &= "           sql = ""select count(*) as num from " & a.Item("data_table") & " where 1=1 "" + tj;" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           dt_" & get_data_source_name(dt, a) & " = cls_db.GetDataTable(sql);" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           //计算共有多少条记录" & NL
                        code_cs &= "           if (dt_" & get_data_source_name(dt, a) & ".Rows.Count > 0)" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "               RecordCount = (int)dt_" & get_data_source_name(dt, a) & ".Rows[0][""num""];" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "           else" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "               RecordCount = 0;" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           lblRecordCount.Text = RecordCount.ToString();" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           //计算共有多少页" & NL
                        code_cs &= "           if (RecordCount % pagesize == 0)" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "               PageCount = RecordCount / pagesize;" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "           else" & NL
                        code_cs &= "           {" & NL
                        code_cs &= "               PageCount = RecordCount / pagesize + 1;" & NL
                        code_cs &= "           }" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           lblpagecount.Text = PageCount.ToString();" & NL
                        code_cs &= "           ViewState[""pagecount""] = PageCount;" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           int startindex = 0;" & NL

                        Dim data_order_field_2 As String = ""
                        If a.Item("data_order_field").ToString <> "" Then
                            data_order_field_2 = " order by " & a.Item("data_order_field")
                            If a.Item("data_order_by").ToString <> "" Then
                                If a.Item("data_order_by").ToString = "Reverse Order" Then
                                    data_order_field_2 = data_order_field_2 & " desc"
                                End If
                                If a.Item("data_order_by").ToString = "Normal Order" Then
                                    data_order_field_2 = data_order_field_2 & " asc"
                                End If
                            End If
                        End If

                        code_cs &= "           string @orderby = "" " & data_order_field_2 & """;" & NL
                        code_cs &= "   " & NL

                        code_cs &= "           //导入数据起始地址" & NL
                        code_cs &= "           startindex = CurrentPage * pagesize;" & NL
                        code_cs &= "           sql = ""select * from  " & a.Item("data_table") & " where 1=1 "" + tj + @orderby;" & NL
                        code_cs &= "           dt_" & get_data_source_name(dt, a) & " = cls_db.GetDataTable(""" & a.Item("data_table") & """, sql, startindex, pagesize);" & NL
                        code_cs &= "   " & NL
                        code_cs &= "           //        lb_pre.Enabled = true;" & NL
                        code_cs &= "           //        lb_next.Enabled = true;" & NL
                        code_cs &= "           //" & NL
                        code_cs &= "           //        if (CurrentPage >= PageCount - 1)" & NL
                        code_cs &= "           //        {" & NL
                        code_cs &= "           //            lb_next.Enabled = false;" & NL
                        code_cs &= "           //        }" & NL
                        code_cs &= "           //" & NL
                        code_cs &= "           //        if (CurrentPage == 0)" & NL
                        code_cs &= "           //        {" & NL
                        code_cs &= "           //            lb_pre.Enabled = false;" & NL
                        code_cs &= "           //        }" & NL
                        ' lblCurrentPage shows CurrentPage + 1 even when PageCount is 0, so an
                        ' empty result reads as page 1 of 0.
                        code_cs &= "           lblCurrentPage.Text = Convert.ToString(CurrentPage + 1);" & NL
                        code_cs &= "       }" & NL
                        code_cs &= "   " & NL
                    Else
                        ResultString &= _space_level & "     " & NL
                        ' This line begins with its own NL after the blank line above, so the <%
                        ' tag sits one empty line below the preceding output.
                        ResultString &= NL & _space_level & "     <%" & NL
                        Dim data_order_field_2 As String = ""
                        If a.Item("data_order_field").ToString <> "" Then
                            data_order_field_2 = " order by " & a.Item("data_order_field")
                            If a.Item("data_order_by").ToString <> "" Then
                                If a.Item("data_order_by").ToString = "Reverse Order" Then
                                    data_order_field_2 = data_order_field_2 & " desc"
                                End If
                                If a.Item("data_order_by").ToString = "Normal Order" Then
                                    data_order_field_2 = data_order_field_2 & " asc"
                                End If
                            End If
                        End If
                        If a.Item("data_tj").ToString <> "" Then
                            ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & """;" & NL
                        Else
                            ResultString &= _space_level & "     sql=""select top " & a.Item("data_top_num") & " * from " & a.Item("data_table") & data_order_field_2 & """;" & NL
                        End If
                        ' dt_ and i_ are declared inside this inline block, so they exist only in
                        ' the page code that follows it. A listing that reads them has to come
                        ' after this block.
                        ResultString &= _space_level & "     DataTable   dt_" & get_data_source_name(dt, a) & " = cls_db.GetDataTable(sql);" & NL
                        ResultString &= _space_level & "     int i_" & a.Item("name") & "=0;" & NL
                        ResultString &= _space_level & "     %>" & NL
                    End If


                Case ".php", ".php(Include)"
                    Dim data_order_field_2 As String = ""
                    If a.Item("data_order_field").ToString <> "" Then
                        data_order_field_2 = " order by " & a.Item("data_order_field")
                        If a.Item("data_order_by").ToString <> "" Then
                            If a.Item("data_order_by").ToString = "Reverse Order" Then
                                data_order_field_2 = data_order_field_2 & " desc"
                            End If
                            If a.Item("data_order_by").ToString = "Normal Order" Then
                                data_order_field_2 = data_order_field_2 & " asc"
                            End If
                        End If
                    End If
                    ' This is the same PHP logic as the static branch, wrapped in <?php ?> for
                    ' inline use.
                    If a.Item("is_pages_content") = "1" Then
                        ResultString &= _space_level & "     " & NL
                        ' The <?php opened here is closed by the ?> at the end of the paged block.
                        ' Everything in between runs as one PHP block, so $page, $tj and $amount
                        ' remain available to later PHP on the same page.
                        ResultString &= _space_level & "     <?php " & NL
                        ResultString &= _space_level & "     if( isset($_GET['page']) ){" & NL
                        ResultString &= _space_level & "        $page = intval( $_GET['page'] );" & NL
                        ResultString &= _space_level & "     }" & NL
                        ResultString &= _space_level & "     else{" & NL
                        ResultString &= _space_level & "        $page = 1;" & NL
                        ResultString &= _space_level & "     } " & NL
                        ResultString &= _space_level & "     " & NL
                        ResultString &= _space_level & "     // 每页数量" & NL
                        ResultString &= _space_level & "     $page_size = " & a.Item("data_top_num").ToString() & "; " & NL
                        ResultString &= _space_level & "     // 获取总数据量" & NL
                        ResultString &= _space_level & "     $sql=""select count(*) as amount from " & a.Item("data_table").ToString() & " where 1=1"";" & NL
                        ResultString &= _space_level & "     $tj="""";" & NL
                        If a.Item("data_tj").ToString <> "" Then
                            '有特殊条件约束
                            ResultString &= _space_level & "     $tj.="" " & a.Item("data_tj").ToString() & """;" & NL
                        End If
                        Dim tj As String = a.Item("data_tj").ToString()
                        Dim orginArr() As String = tj.Split("$"c)

                        Dim returnString As String = ""
                        For i As Integer = 0 To orginArr.Length - 1
                            Dim orginItem As String = orginArr(i)
                            If orginItem.IndexOf("_REQUEST") <> -1 AndAlso orginItem.IndexOf("""]") > orginItem.IndexOf("""") Then
                                Dim element As String = orginItem.Substring(orginItem.IndexOf("""") + 1, orginItem.IndexOf("""]") - orginItem.IndexOf("""") - 1)
                                If returnString.IndexOf("$_REQUEST[""" & element & """]") = -1 Then
                                    returnString &= element & "="".$_REQUEST[""" & element & """]."".&"
                                End If
                            End If
                        Next
                        ResultString &= _space_level & "     $sql.=$tj;" & NL
                        ResultString &= _space_level & "     " & NL
                        ResultString &= _space_level & "     $r = $db->getRow($sql);" & NL
                        ResultString &= _space_level & "     $amount = $r['amount'];" & NL
                        ResultString &= _space_level & "     " & NL
                        ResultString &= _space_level & "     $sql=""select * from " & a.Item("data_table").ToString & " as a where 1=1"";" & NL
                        ResultString &= _space_level & "     if(!$amount){" & NL
                        ResultString &= _space_level & "        echo ""<div align='center'>没有记录!</div>"";" & NL
                        ResultString &= _space_level & "     }" & NL
                        ResultString &= _space_level & "     if($page==0) $page=$page+1;" & NL
                        ' The limit offset is computed in PHP when the page runs, as
                        ' ($page-1)*$page_size. Example: page 2 at 8 per page gives limit 8,8.
                        ResultString &= _space_level & "     $sql.=$tj.""  " & data_order_field_2 & " limit "".($page-1)*$page_size."",$page_size"";" & NL
                        ResultString &= _space_level & "     $result_" & a.Item("name") & "=$db->query($sql);" & NL
                        ResultString &= _space_level & "     $num=$db->get_num_rows();" & NL
                        ResultString &= _space_level & "     $i_" & a.Item("name") & "=0;" & NL
                        ResultString &= _space_level & "     ?>" & NL

                    Else
                        ResultString &= _space_level & "     " & NL
                        ' The non-paged dynamic PHP block opens and closes its own <?php ?> pair
                        ' around the limit query and the two region variables.
                        ResultString &= _space_level & "     <?php " & NL
                        If a.Item("data_tj").ToString <> "" Then
                            ResultString &= _space_level & "     $sql=""select * from " & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & data_order_field_2 & " limit " & a.Item("data_top_num") & """;" & NL
                        Else
                            ResultString &= _space_level & "     $sql=""select * from " & a.Item("data_table") & data_order_field_2 & " limit " & a.Item("data_top_num") & """;" & NL
                        End If
                        ResultString &= _space_level & "     $result_" & a.Item("name") & "=$db->query($sql);" & NL
                        ResultString &= _space_level & "     $i_" & a.Item("name") & "=0;" & NL
                        ResultString &= _space_level & "     ?>" & NL

                    End If

                Case ".jsp", ".jsp(Include)"
                    Dim data_order_field_2 As String = ""
                    If a.Item("data_order_field").ToString <> "" Then
                        data_order_field_2 = " order by " & a.Item("data_order_field")
                        If a.Item("data_order_by").ToString <> "" Then
                            If a.Item("data_order_by").ToString = "Reverse Order" Then
                                data_order_field_2 = data_order_field_2 & " desc"
                            End If
                            If a.Item("data_order_by").ToString = "Normal Order" Then
                                data_order_field_2 = data_order_field_2 & " asc"
                            End If
                        End If
                    End If
                    If a.Item("is_pages_content") = "1" Then
                        '开启分页生成代码
                    Else
                        ResultString &= _space_level & "     " & NL
                        ' The dynamic JSP form writes the same statements as the static one,
                        ' inside a <% %> scriptlet pair that is closed at the end of this block.
                        ResultString &= _space_level & "     <%" & NL
                        If a.Item("data_tj").ToString <> "" Then
                            ResultString &= _space_level & "     sql=""select * from  SCOTT." & a.Item("data_table") & " where 1=1 " & a.Item("data_tj").ToString & " and rownum <= " & a.Item("data_top_num") & data_order_field_2 & """;" & NL
                        Else
                            ResultString &= _space_level & "     sql=""select * from  SCOTT." & a.Item("data_table") & " where rownum <= " & a.Item("data_top_num") & data_order_field_2 & """;" & NL
                        End If
                        ResultString &= _space_level & "     ResultSet rs_" & a.Item("name") & "=cls_db.OpenSql(sql);" & NL
                        ResultString &= _space_level & "     int i_" & a.Item("name") & "=0;" & NL
                        ResultString &= _space_level & "     %>" & NL
                    End If

            End Select
        End If

        ' In every non-empty case the returned text ends with NL after its last line, so the
        ' caller can append it directly ahead of the listing loop.
        Return ResultString
    End Function
End Module
