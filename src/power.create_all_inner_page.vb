Imports ocr

Imports ICSharpCode.TextEditor
Imports ICSharpCode.TextEditor.Document
Imports Microsoft.Win32

Partial Public Module power

    ''' <summary>
    ''' Generates server-side page code for up to four page kinds, each gated by a checkbox on
    ''' _dlg_out_all: a category page showing one article, an article detail page, a paged article
    ''' list and a paged picture list. For each enabled kind, file_ext from the first row of
    ''' dt_system_set selects ASP, ASP.NET or PHP output. That output fills the placeholders in the
    ''' module-level div_content and, for ASP.NET, extends code_cs. out_div1 is then called with
    ''' mode 1 and the site path, and again with mode 2 and the copy path when is_copy is checked.
    ''' Every branch restarts from the div_content and code_cs captured on entry.
    ''' </summary>
    Function create_all_inner_page(ByVal dt As DataTable, ByVal pic As Image, ByVal dlg As dlg_out_set, ByVal tmp As String, ByVal lbl As Label, ByVal pb As ProgressBar)
        ' These are snapshots of the template text taken before any branch edits it. Every branch
        ' assigns div_content back from inner_content first, because String.Replace consumes each
        ' placeholder. Once the category page has replaced {content}, a list page built from that
        ' edited text would find no {content} left and would be written out with the category
        ' page's code in it.
        Dim inner_content As String = div_content
        Dim inner_code_cs As String = code_cs
        ' These output roots come from the settings dialog, with surrounding spaces trimmed. str
        ' is handed to out_div1 together with mode 1, and str_copy together with mode 2. The two
        ' calls in each branch therefore differ only in root and mode, while sharing the same
        ' generated page text.
        Dim str As String = _dlg_out_set.txt_site_path.Text.Trim
        Dim str_copy As String = _dlg_out_set.txt_copy_path.Text.Trim


        ' This is the category page, which emits code that shows a single article of the category
        ' named by the cataid request value. The four sections below are independent, so any
        ' combination of checked boxes yields that many pages, always produced in this order.
        If _dlg_out_all.chk_inner_page.Checked = True Then
            ' Only the first row of dt_system_set is consulted, and an empty table makes Rows(0)
            ' throw before anything is written. An extension other than the three listed matches
            ' no Case, so this page kind is skipped without output while the later sections still
            ' run.
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp"
                    div_content = inner_content
                    Dim tmp_content As String = ""
                    ' Each doubled quote is a Visual Basic escape and becomes one quote character
                    ' in the generated VBScript. The emitted script wraps cataid in clng so it
                    ' reaches the SQL as a number. It opens the recordset with arguments that must
                    ' allow rs.update, because the incremented hits value is written back before
                    ' the recordset closes.
                    tmp_content = tmp_content & "<%" & NL
                    tmp_content = tmp_content & "'从新闻表中读出相应的新闻" & NL
                    tmp_content = tmp_content & "sql=""select top 1 * from news where 1=1 and cataid=""&clng(Request.QueryString(""cataid""))" & NL
                    tmp_content = tmp_content & "rs.Open sql,conn,1,3	" & NL
                    tmp_content = tmp_content & "If Not rs.eof Then" & NL
                    tmp_content = tmp_content & "	    subject=rs(""title"")" & NL
                    tmp_content = tmp_content & "	    content=rs(""content"")" & NL
                    tmp_content = tmp_content & "	    rs(""hits"")=rs(""hits"")+1	'增加阅读次数	 " & NL
                    tmp_content = tmp_content & "	    rs.update" & NL
                    tmp_content = tmp_content & "     Response.write(content)" & NL
                    tmp_content = tmp_content & "End If " & NL
                    tmp_content = tmp_content & "rs.close" & NL
                    tmp_content = tmp_content & "%>" & NL
                    ' Replace substitutes every occurrence, so a template with {content} twice
                    ' would run the emitted query twice. The snippet uses rs and conn without
                    ' creating them, so the template must provide both before the point where
                    ' {content} sits.
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' In the ASP branch, all four metadata placeholders map to the same category
                    ' title. getSubject is called with a table, a column and a where clause, and
                    ' the cataid value again passes through clng before it reaches SQL.
                    div_content = div_content.Replace("{title}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")

                    div_content = div_content.Replace("{description}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")


                    div_content = div_content.Replace("{cata_title}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")


                    ' tmp is reassigned from the dialog's inner-page text box in every branch
                    ' before use. The value out_div1 receives therefore comes from txt_inner_page,
                    ' not from the caller's tmp argument.
                    tmp = _dlg_out_all.txt_inner_page.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    ' The copy run reuses the same div_content, so both roots receive identical
                    ' page text. The second out_div1 call is made only when is_copy is checked.
                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                ' In the ASP.NET variant, code_cs is reset as well as div_content because this
                ' branch appends to code_cs. Without the reset, a second ASP.NET page in the same
                ' run would carry two cata_title fields and two Page_Load methods, and the
                ' generated class would not compile.
                Case ".aspx"

                    div_content = inner_content
                    code_cs = inner_code_cs
                    Dim tmp_content As String = ""
                    ' The emitted inline C# loop shows at most one row. With i=0 and j=1 it enters
                    ' once when dt has a row; after the increment, i=1 fails the i<j test and the
                    ' loop ends. When the query finds nothing, dt.Rows.Count>i is false and the
                    ' block writes nothing.
                    tmp_content = tmp_content & "" & NL
                    tmp_content = tmp_content & "<%" & NL
                    tmp_content = tmp_content & "sql=""select top 1 * from news where 1=1 and cataid=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by id desc"";" & NL
                    tmp_content = tmp_content & "DataTable   dt = cls_db.GetDataTable(sql);" & NL

                    tmp_content = tmp_content & "i=0;" & NL
                    tmp_content = tmp_content & "j=i+1;" & NL
                    tmp_content = tmp_content & "while (i<j && dt.Rows.Count>i){ %>" & NL
                    tmp_content = tmp_content & "<div id=""inner_page_subject"" >" & NL
                    tmp_content = tmp_content & "<%=dt.Rows[i][""subject""]%>" & NL
                    tmp_content = tmp_content & "</div>" & NL
                    tmp_content = tmp_content & "<div id=""inner_page_content"" >" & NL
                    tmp_content = tmp_content & "<%=dt.Rows[i][""content""]%>" & NL
                    tmp_content = tmp_content & "</div>" & NL
                    tmp_content = tmp_content & "<% i=i+1;" & NL
                    tmp_content = tmp_content & "if(i>100) break;" & NL
                    tmp_content = tmp_content & "}%>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' These code-behind members are appended to the template's code. cata_title is
                    ' public so the markup can print it through <%=cata_title%>. Page_Load calls
                    ' ProcessRequest on every load, but fills cata_title only on the first request
                    ' and not on postbacks.
                    code_cs = code_cs & "    public string cata_title="""";" & NL
                    code_cs = code_cs & "    protected void Page_Load(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        cls_db.ProcessRequest();" & NL
                    code_cs = code_cs & "        if (!IsPostBack)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            cata_title=cls_db.getSubject(""newsCata"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"");" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    ' Unlike the ASP branch, the title here comes from the category's subject
                    ' column. Keyword and description both come from its memo column, and each is
                    ' keyed by Convert.ToInt32 of the cataid query value.
                    div_content = div_content.Replace("{title}", "<%=cls_db.getSubject(""newsCata"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=cls_db.getSubject(""newsCata"",""memo"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")

                    div_content = div_content.Replace("{description}", "<%=cls_db.getSubject(""newsCata"",""memo"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")


                    ' The placeholder becomes a reference to the cata_title field, so its value
                    ' depends on Page_Load having run for that request.
                    div_content = div_content.Replace("{cata_title}", "<%=cata_title%>")


                    tmp = _dlg_out_all.txt_inner_page.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                ' In the PHP variant, only div_content is reset because PHP output uses no
                ' code_cs. The emitted code reads the article table instead of news. intval forces
                ' $cataid to an integer before it is concatenated into SQL.
                Case ".php"

                    div_content = inner_content
                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "<?php " & NL
                    tmp_content = tmp_content & "//从新闻表中读出相应的新闻" & NL
                    ' The emitted code treats $r as a single row, so with order by id desc it
                    ' shows the category's highest-id article. When nothing matches, $r is falsy
                    ' and nothing is echoed.
                    tmp_content = tmp_content & "$sql=""select * from article where cataid="".intval($cataid)."" order by id desc"";" & NL
                    tmp_content = tmp_content & "$r=$db->getRow($sql);" & NL
                    tmp_content = tmp_content & "if($r){" & NL
                    tmp_content = tmp_content & "	  $subject=$r[""title""];" & NL
                    tmp_content = tmp_content & "	  $content=$r[""content""];" & NL
                    tmp_content = tmp_content & "     echo($content);" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content & "?>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' Title and category title read the category's title column, keyword reads
                    ' keywords, and description reads description. All four are keyed by the same
                    ' intval($cataid).
                    div_content = div_content.Replace("{title}", "<?php echo(getSubject(""articlecata"",""title"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{keyword}", "<?php echo(getSubject(""articlecata"",""keywords"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{description}", "<?php echo(getSubject(""articlecata"",""description"",""id="".intval($cataid)));?>")


                    div_content = div_content.Replace("{cata_title}", "<?php echo(getSubject(""articlecata"",""title"",""id="".intval($cataid)));?>")


                    tmp = _dlg_out_all.txt_inner_page.Text
                    ' As in the other sections, the PHP branch takes its out_div1 value from
                    ' txt_inner_page and writes the site copy first.
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

            End Select
        End If


        ' This is the article detail page. The emitted code is keyed by an article id rather than
        ' a category, and each view adds one to that article's hits count.
        If _dlg_out_all.chk_new_view.Checked = True Then
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp"
                    div_content = inner_content
                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "<%" & NL
                    ' The snippet reads the article's fields into script variables, increments
                    ' hits and calls rs.update before rs.close. The count is stored before any of
                    ' the page output is built.
                    tmp_content = tmp_content & "sql=""select top 1 * from news where id=""&clng(id)" & NL
                    tmp_content = tmp_content & "rs.Open sql,conn,1,3" & NL
                    tmp_content = tmp_content & "If Not rs.eof Then" & NL
                    tmp_content = tmp_content & "	subject=rs(""title"")" & NL
                    tmp_content = tmp_content & "	content=rs(""content"")" & NL
                    tmp_content = tmp_content & "	addtime=formatdatetime(rs(""addtime""),2)" & NL
                    tmp_content = tmp_content & "	hits=rs(""hits"")" & NL
                    tmp_content = tmp_content & "	pic_show = rs(""pic_show"")" & NL
                    tmp_content = tmp_content & "	pic=rs(""pic"")" & NL
                    tmp_content = tmp_content & "	rs(""hits"")=rs(""hits"")+1	'增加阅读次数	 " & NL
                    tmp_content = tmp_content & "	rs.update" & NL
                    tmp_content = tmp_content & "End if" & NL
                    tmp_content = tmp_content & "rs.close" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content + "" & NL
                    ' The picture is prepended only when pic is non-empty and pic_show equals the
                    ' string 1. For example, pic a.jpg with pic_show 0 leaves content unchanged.
                    ' The onload attribute calls autoSize, which the generated pages must define.
                    tmp_content = tmp_content & "If pic<>"""" and pic_show=""1"" Then" & NL
                    tmp_content = tmp_content & "	content=""<center><img src='uppic/""&pic&""' width=500 hsapce='10' height=500 onload='autoSize(this,500,500)';></center>"" & content" & NL
                    tmp_content = tmp_content & "End If" & NL
                    tmp_content = tmp_content + "" & NL

                    ' detail builds a three-row table: the subject as a heading, then a line with
                    ' hits and add time, then the content with the optional picture.
                    ' Response.write emits the whole table once, at the end of the script block.
                    tmp_content = tmp_content & "detail=detail&""<table width='100%'>""" & NL
                    tmp_content = tmp_content & "detail=detail&""<tr>""" & NL
                    tmp_content = tmp_content & "detail=detail&""<td align='center'>""" & NL
                    tmp_content = tmp_content & "detail=detail&""<strong><font size=4>""" & NL
                    tmp_content = tmp_content & "detail=detail&subject" & NL
                    tmp_content = tmp_content & "detail=detail&""</font></strong></td>""" & NL
                    tmp_content = tmp_content & "detail=detail&""</tr>""" & NL
                    tmp_content = tmp_content & "detail=detail&""<tr>""" & NL
                    tmp_content = tmp_content & "detail=detail&""<td height='20' align='center'>人气:""&hits&""&nbsp;&nbsp;&nbsp;&nbsp;发布时间:""&addtime&""</td>""" & NL
                    tmp_content = tmp_content & "detail=detail&""</tr>""" & NL
                    tmp_content = tmp_content & "detail=detail&""<tr>""" & NL
                    tmp_content = tmp_content & "detail=detail&""<td align='left' valign='top'>""&content&""</td>""" & NL
                    tmp_content = tmp_content & "detail=detail&""</tr>""" & NL
                    tmp_content = tmp_content & "detail=detail&""</table>""" & NL
                    tmp_content = tmp_content & "Response.write(detail)" & NL
                    tmp_content = tmp_content & "%>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)
                    ' Title and keyword come from the article's title, and description from its
                    ' brief column, all keyed by clng(id). {cata_title} still reads the category
                    ' by cataid, so the detail page needs both id and cataid in scope.
                    div_content = div_content.Replace("{title}", "<%=getSubject(""news"",""title"",""id=""&clng(id)&"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=getSubject(""news"",""title"",""id=""&clng(id)&"" order by  id asc"")%>")


                    div_content = div_content.Replace("{description}", "<%=getSubject(""news"",""brief"",""id=""&clng(id)&"" order by  id asc"")%>")

                    div_content = div_content.Replace("{cata_title}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")

                    ' The detail page takes its out_div1 value from txt_new_view.
                    tmp = _dlg_out_all.txt_new_view.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                Case ".aspx"

                    ' The ASP.NET detail uses the same one-row loop as the category page, but its
                    ' query is keyed by the id request value. The hits update sits inside the loop
                    ' after i is incremented, so it runs once for a shown row and not at all when
                    ' the id matches nothing.
                    div_content = inner_content
                    code_cs = inner_code_cs
                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "" & NL
                    tmp_content = tmp_content & "<%" & NL
                    tmp_content = tmp_content & "sql=""select top 1 * from news where 1=1 and id=""+Convert.ToInt32(Request.QueryString[""id""])+"" order by id desc"";" & NL
                    tmp_content = tmp_content & "DataTable   dt = cls_db.GetDataTable(sql);" & NL

                    tmp_content = tmp_content & "i=0;" & NL
                    tmp_content = tmp_content & "j=i+1;" & NL
                    tmp_content = tmp_content & "while (i<j && dt.Rows.Count>i){ %>" & NL
                    tmp_content = tmp_content & "<div id=""inner_page_subject"" >" & NL
                    tmp_content = tmp_content & "<%=dt.Rows[i][""subject""]%>" & NL
                    tmp_content = tmp_content & "</div>" & NL
                    tmp_content = tmp_content & "<div id=""inner_page_other"" >" & NL
                    tmp_content = tmp_content & "发布时间:<%=dt.Rows[i][""addtime""]%>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;人气:<%=dt.Rows[i][""hits""]%>" & NL
                    tmp_content = tmp_content & "</div>" & NL
                    tmp_content = tmp_content & "<div id=""inner_page_content"" >" & NL
                    ' The C# check tests only that pic is non-empty, and the image path is rooted
                    ' at /uppic/. A row with an empty pic renders the content with no image
                    ' element.
                    tmp_content = tmp_content & "<%if(dt.Rows[i][""pic""].ToString()!=""""){ Response.Write(""<center><img src='/uppic/""+dt.Rows[i][""pic""].ToString()+""' width=500 vsapce='10' height=500 onload='autoSize(this,500,500)';></center>"");}%>" & NL

                    tmp_content = tmp_content & "<%=dt.Rows[i][""content""]%>" & NL
                    tmp_content = tmp_content & "</div>" & NL
                    tmp_content = tmp_content & "<% i=i+1;" & NL
                    tmp_content = tmp_content & "if(i>100) break;" & NL
                    tmp_content = tmp_content & "sql=""update news set hits=hits+1 where id=""+Convert.ToInt32(Request.QueryString[""id""]);" & NL
                    tmp_content = tmp_content & "cls_db.ExecuteSql(sql);" & NL
                    tmp_content = tmp_content & "}%>" & NL

                    div_content = div_content.Replace("{content}", tmp_content)

                    ' The code-behind members are the same as the category page's. cata_title is
                    ' looked up from cataid even though the body content is keyed by id.
                    code_cs = code_cs & "    public string cata_title="""";" & NL
                    code_cs = code_cs & "    protected void Page_Load(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        cls_db.ProcessRequest();" & NL
                    code_cs = code_cs & "        if (!IsPostBack)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            cata_title=cls_db.getSubject(""newsCata"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"");" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    ' Title and keyword both read the article's subject by id. Description reads
                    ' the column named in its string from the same row, and {cata_title} points at
                    ' the code-behind field.
                    div_content = div_content.Replace("{title}", "<%=cls_db.getSubject(""news"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""id""])+"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=cls_db.getSubject(""news"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""id""])+"" order by  id asc"")%>")


                    div_content = div_content.Replace("{description}", "<%=cls_db.getSubject(""news"",""breif"","" and id=""+Convert.ToInt32(Request.QueryString[""id""])+"" order by  id asc"")%>")

                    div_content = div_content.Replace("{cata_title}", "<%=cata_title%>")


                    tmp = _dlg_out_all.txt_new_view.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                ' In the PHP detail, the hits update is issued right after the row is read and
                ' before the output is built, and only when $r is truthy. A missing id produces
                ' neither output nor an update.
                Case ".php"

                    div_content = inner_content
                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "<?php " & NL
                    tmp_content = tmp_content & "$sql=""select * from article where id="".intval($id);" & NL
                    tmp_content = tmp_content & "$r=$db->getRow($sql);" & NL
                    tmp_content = tmp_content & "if($r){" & NL
                    tmp_content = tmp_content & "	$subject=$r[""title""];" & NL
                    tmp_content = tmp_content & "	$content=$r[""content""];" & NL
                    tmp_content = tmp_content & "	$addtime=$r[""addtime""];" & NL
                    tmp_content = tmp_content & "	$hits=$r[""hits""];" & NL
                    tmp_content = tmp_content & "	$pic=$r[""pic""];" & NL
                    tmp_content = tmp_content & "	$result=$db->query(""update article set hits=hits+1 where id="".intval($id));//增加阅读次数" & NL
                    ' The image is prepended only when $pic is non-empty. The detail table that
                    ' follows mirrors the ASP layout and is echoed inside the if block, so nothing
                    ' prints for a missing article.
                    tmp_content = tmp_content & "   if($pic!=""""){;" & NL
                    tmp_content = tmp_content & "	    $content=""<center><img src='uppic/"".$pic.""' width=500 hsapce='10' height=500 onload='autoSize(this,500,500)';></center>"".$content;" & NL
                    tmp_content = tmp_content & "   }" & NL

                    tmp_content = tmp_content & "   $detail="""";" & NL
                    tmp_content = tmp_content & "   $detail.=""<table width='100%'>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""<tr>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""<td align='center'>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""<strong><font size=4>"";" & NL
                    tmp_content = tmp_content & "   $detail.=$subject;" & NL
                    tmp_content = tmp_content & "   $detail.=""</font></strong></td>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""</tr>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""<tr>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""<td height='20' align='center'>人气:"".$hits.""&nbsp;&nbsp;&nbsp;&nbsp;发布时间:"".$addtime.""</td>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""</tr>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""<tr>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""<td align='left' valign='top'>"".$content.""</td>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""</tr>"";" & NL
                    tmp_content = tmp_content & "   $detail.=""</table>"";" & NL
                    tmp_content = tmp_content & "   echo $detail;" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content & "?>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' Metadata comes from the article row keyed by intval($id), with description
                    ' taken from brief. {cata_title} reads articlecata by $cataid, so both request
                    ' values matter.
                    div_content = div_content.Replace("{title}", "<?php echo(getSubject(""article"",""title"",""id="".intval($id)."" order by  id asc""));?>")
                    div_content = div_content.Replace("{keyword}", "<?php echo(getSubject(""article"",""title"",""id="".intval($id)."" order by  id asc""));?>")

                    div_content = div_content.Replace("{description}", "<?php echo(getSubject(""article"",""brief"",""id="".intval($id)."" order by  id asc""));?>")

                    div_content = div_content.Replace("{cata_title}", "<?php echo(getSubject(""articlecata"",""title"",""id="".intval($cataid)."" order by  id asc""));?>")

                    tmp = _dlg_out_all.txt_new_view.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If


            End Select
        End If

        ' This is the paged article list. Each branch loads a per-item HTML template and fills
        ' {subject}, {pic}, {id} and {cataid} for every row; the ASP.NET and PHP branches also
        ' fill {addtime}. Page navigation is appended after the items.
        If _dlg_out_all.chk_news.Checked = True Then
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp"


                    div_content = inner_content

                    Dim tmp_content As String = ""
                    ' The item template loads from a fixed path. pages starts as a table with a
                    ' spacer row, and each item's HTML is appended raw, so the template itself
                    ' must supply any row or cell markup.
                    tmp_content = tmp_content & "<%" & NL
                    tmp_content = tmp_content & "html_item=LoadFile(""\gl_cms\template\inner_template_new_item.htm"")" & NL

                    tmp_content = tmp_content & "'分页内部" & NL
                    tmp_content = tmp_content & "pages=""<table width='98%' border='0' align='center' cellspacing='0'>""" & NL
                    tmp_content = tmp_content & "pages=pages&""<tr>""" & NL
                    tmp_content = tmp_content & "pages=pages&""<td height='10' colspan='2'></td>""" & NL
                    tmp_content = tmp_content & "pages=pages&""</tr>""" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "'构造查询语句" & NL
                    ' tj collects optional filters appended after where 1=1, which lets every
                    ' filter begin with and. keyword is matched with like on the column named by
                    ' seekby, with single quotes doubled; cataid goes through clng. Both keyword
                    ' and cataid are script variables the surrounding page must set.
                    tmp_content = tmp_content & "sql=""select * from news where 1=1 """ & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "If keyword<>"""" Then" & NL
                    tmp_content = tmp_content & "	tj=tj&""and ""&seekby&"" like '%""&replace(keyword,""'"",""''"")&""%' """ & NL
                    tmp_content = tmp_content & "End If" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "If cataid<>"""" Then" & NL
                    tmp_content = tmp_content & "	tj=tj&""and cataid=""&clng(cataid)" & NL
                    tmp_content = tmp_content & "End If" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "sql=sql&tj&"" order by id desc""" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "'开始查询" & NL
                    tmp_content = tmp_content & "rs.CursorType=1		" & NL
                    tmp_content = tmp_content & "rs.open sql,conn,1,1" & NL
                    tmp_content = tmp_content & "'分页开始" & NL
                    ' Here is the clamp traced with 65 matching rows and PageSize 30, which gives
                    ' a pagecount of 3. An empty or 0 nowpage becomes 1, and a nowpage of 5
                    ' becomes 3, so AbsolutePage=3 then positions the recordset at row 61. On an
                    ' empty result, the eof guard skips AbsolutePage and pages is replaced by the
                    ' empty-list message.
                    tmp_content = tmp_content & "rs.PageSize=30		" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "'分页代码" & NL
                    tmp_content = tmp_content & "nowpage=Request.querystring(""nowpage"")" & NL
                    tmp_content = tmp_content & "If nowpage="""" or nowpage<1 then nowpage=1" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "if cint(nowpage)>rs.pagecount then nowpage=rs.pagecount" & NL
                    tmp_content = tmp_content & "if not rs.eof then" & NL
                    tmp_content = tmp_content & "rs.AbsolutePage=nowpage" & NL
                    tmp_content = tmp_content & "end if" & NL
                    tmp_content = tmp_content & "if rs.eof then " & NL
                    tmp_content = tmp_content & "	pages= (""<br><center>暂无!</center>"")" & NL
                    tmp_content = tmp_content & "end if" & NL
                    tmp_content = tmp_content & "i=0" & NL
                    tmp_content = tmp_content & "row_count=1" & NL
                    tmp_content = tmp_content & "n=0" & NL
                    tmp_content = tmp_content + "" & NL

                    ' n counts the items emitted on this page, and exit do fires once n reaches
                    ' PageSize. Page 1 of 65 rows therefore shows rows 1 to 30 and stops, while
                    ' page 3 shows rows 61 to 65 and ends at eof.
                    tmp_content = tmp_content & "do while not rs.eof" & NL
                    tmp_content = tmp_content & "	    n=n+1" & NL
                    tmp_content = tmp_content & "      tmp_html_item=html_item" & NL
                    tmp_content = tmp_content & "      tmp_html_item=replace(tmp_html_item,""{subject}"",rs(""title""))" & NL
                    tmp_content = tmp_content & "      tmp_html_item=replace(tmp_html_item,""{pic}"",rs(""pic""))" & NL
                    tmp_content = tmp_content & "      tmp_html_item=replace(tmp_html_item,""{id}"",rs(""id""))" & NL
                    tmp_content = tmp_content & "      tmp_html_item=replace(tmp_html_item,""{cataid}"",rs(""cataid""))" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "      pages=pages&tmp_html_item" & NL
                    tmp_content = tmp_content & "	" & NL
                    tmp_content = tmp_content & "	    row_count=row_count+1" & NL
                    tmp_content = tmp_content & "	    if n>=rs.PageSize then exit do" & NL
                    tmp_content = tmp_content & " 	rs.movenext" & NL
                    tmp_content = tmp_content & "Loop" & NL

                    ' This closes the item area; the pager row that follows is appended to the
                    ' same table.
                    tmp_content = tmp_content & "pages=pages&"" </tr>""" & NL

                    tmp_content = tmp_content + "" & NL


                    tmp_content = tmp_content & "'分页代码" & NL
                    tmp_content = tmp_content & "pages=pages&""<tr align='center'>""" & NL
                    tmp_content = tmp_content & "pages=pages&""<td height='25' colspan='2'>""" & NL
                    tmp_content = tmp_content + "" & NL


                    ' Navigation re-reads nowpage from the query string and builds links only when
                    ' there is more than one page. With lastpage 3 and nowpage 2, the middle case
                    ' emits first, previous (1), next (3) and last (3) links, each carrying the
                    ' request's cataid.
                    tmp_content = tmp_content & "nowpage=Request.querystring(""nowpage"")" & NL
                    tmp_content = tmp_content & "if nowpage="""" or nowpage<1 then nowpage=1" & NL
                    tmp_content = tmp_content & "lastpage=rs.pagecount" & NL
                    tmp_content = tmp_content & "if not rs.eof then" & NL
                    tmp_content = tmp_content & "	rs.absolutepage=nowpage" & NL
                    tmp_content = tmp_content & "end if" & NL
                    tmp_content = tmp_content & "if rs.pagecount>1 then		  " & NL
                    tmp_content = tmp_content & "	if nowpage=1 then" & NL
                    ' On page 1, the first and previous labels are plain text, and only next (page
                    ' 2) and last are links. On the last page the reverse holds: first and
                    ' previous are links, next and last are text.
                    tmp_content = tmp_content & "		pages=pages&"" 首页 | 上页 | <a href=?nowpage=2&cataid=""+cstr(request(""cataid""))+"" >下页</a> | <a href=?nowpage=""&cstr(lastpage)+""&cataid=""+cstr(request(""cataid""))+"">尾页</a>""" & NL
                    tmp_content = tmp_content & "	end if " & NL
                    tmp_content = tmp_content & "	if cint(nowpage)>1 and cint(nowpage)<lastpage then" & NL
                    tmp_content = tmp_content & "		pages=pages&""<a href=?nowpage=1&cataid=""+cstr(request(""cataid""))+"">首页</a> | <a href=?nowpage=""&cstr(nowpage-1)&""&cataid=""+cstr(request(""cataid""))+"">上页</a> | <a href=?nowpage=""&cstr(nowpage+1)&""&cataid=""+cstr(request(""cataid""))+"">下页</a> | <a href=?nowpage=""&cstr(lastpage)&""&cataid=""+cstr(request(""cataid""))+"" class=wfl_a>尾页</a>""" & NL
                    tmp_content = tmp_content & "	end if" & NL
                    tmp_content = tmp_content & "	if cint(nowpage)=lastpage then			 " & NL
                    tmp_content = tmp_content & "		pages=pages&""<a href=?nowpage=1&cataid=""+cstr(request(""cataid""))+"">首页</a> | <a href=?nowpage=""&cstr(lastpage-1)&""&cataid=""+cstr(request(""cataid""))+"">上页</a> | 下页 | 尾页""" & NL
                    tmp_content = tmp_content & "	end if 	 " & NL
                    tmp_content = tmp_content & "end if" & NL

                    ' The per-page figure in this text is literal, so changing rs.PageSize above
                    ' also requires changing this number to match.
                    tmp_content = tmp_content & "pages=pages&"" <font color=#ff0000>""&nowpage&""</font> /""&lastpage&""  每页: 30 条  """ & NL
                    tmp_content = tmp_content & "rs.close" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "pages=pages&""</td></tr>""" & NL
                    tmp_content = tmp_content & "pages=pages&"" </table>""" & NL
                    tmp_content = tmp_content & "response.write(pages)" & NL
                    tmp_content = tmp_content & "%>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)
                    ' All metadata placeholders of the ASP list read the category title by
                    ' clng(cataid).
                    div_content = div_content.Replace("{title}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")


                    div_content = div_content.Replace("{description}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")

                    div_content = div_content.Replace("{cata_title}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")

                    ' The article list takes its out_div1 value from txt_news.
                    tmp = _dlg_out_all.txt_news.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                ' In the ASP.NET list, the markup loop reads the page's dt, which DbListBind fills
                ' with the current page window. DbListBind must therefore run before render;
                ' Page_Load does this on first load, and each pager handler does it on postback.
                Case ".aspx"
                    div_content = inner_content

                    code_cs = inner_code_cs

                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "" & NL
                    tmp_content = tmp_content & "                           <div id=""datalist"">" & NL
                    tmp_content = tmp_content & "                                <% " & NL
                    tmp_content = tmp_content & "                                    string pages=""<table width='98%' border='0' align='center' cellspacing='0'>"";" & NL
                    tmp_content = tmp_content & "                                    pages=pages+""<tr>"";" & NL
                    tmp_content = tmp_content & "                                    pages=pages+""<td height='10' colspan='2'></td>"";" & NL
                    tmp_content = tmp_content & "                                    pages=pages+""</tr>"";" & NL
                    ' The item template is loaded through cls_db.LoadFile. With no rows, a single
                    ' placeholder row is added before the loop, and the loop then does nothing.
                    tmp_content = tmp_content & "                                    string html_item=cls_db.LoadFile(""template/inner_template_new_item.htm"");" & NL
                    tmp_content = tmp_content & "                                    int i = 0;" & NL
                    tmp_content = tmp_content & "                                    if(dt.Rows.Count ==0){" & NL
                    tmp_content = tmp_content & "                                    pages+= (""<tr><td><br><center>暂无!</center></td></tr>"");" & NL
                    tmp_content = tmp_content & "                                    }" & NL
                    tmp_content = tmp_content & "                                    for (i = 0; i <= dt.Rows.Count - 1; i++)" & NL
                    tmp_content = tmp_content & "                                    {" & NL
                    tmp_content = tmp_content & "                                        string tmp_subject = dt.Rows[i][""subject""].ToString();" & NL
                    tmp_content = tmp_content & "                                        string tmp_hits = dt.Rows[i][""hits""].ToString();" & NL
                    ' Each row's pic is prefixed with /uppic/, and addtime is formatted with the
                    ' {0:d} short-date pattern. Both values are then substituted into a fresh copy
                    ' of the template.
                    tmp_content = tmp_content & "                                        string tmp_pic = ""/uppic/""+dt.Rows[i][""pic""].ToString();" & NL
                    tmp_content = tmp_content & "                                        string tmp_addtime = string.Format(""{0:d}"", dt.Rows[i][""addtime""]);" & NL
                    tmp_content = tmp_content & "                                        string tmp_id = dt.Rows[i][""id""].ToString();" & NL
                    tmp_content = tmp_content & "                                        string tmp_cataid = dt.Rows[i][""cataid""].ToString();" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "                                        string tmp_html_item=html_item;" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{subject}"",tmp_subject);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{pic}"",tmp_pic);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{id}"",tmp_id);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{cataid}"",tmp_cataid);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{addtime}"",tmp_addtime);" & NL
                    tmp_content = tmp_content & "                                        pages=pages+tmp_html_item;" & NL
                    tmp_content = tmp_content & "                                        pages=pages+"" </tr>"";" & NL
                    tmp_content = tmp_content & "                                    }" & NL
                    tmp_content = tmp_content & "                                pages=pages+"" </table>"";" & NL
                    tmp_content = tmp_content & "                                Response.Write(pages);" & NL
                    tmp_content = tmp_content & "                                %>" & NL
                    tmp_content = tmp_content & "                        </div>" & NL
                    ' The server control IDs and the OnClick and OnTextChanged names here must
                    ' match the code_cs members below. These include lblRecordCount, lblpagecount,
                    ' lb_pre, lb_next, lblCurrentPage and btnredirect_Click, and renaming one side
                    ' without the other breaks the generated page.
                    tmp_content = tmp_content & "                        <div id=""pages"">" & NL
                    tmp_content = tmp_content & "                            <asp:Label ID=""lbl_Total"" runat=""server"" Text=""共有""></asp:Label><asp:Label ID=""lblRecordCount"" runat=""server"" Text=""总记录数""></asp:Label><asp:Label ID=""lbl_Record"" runat=""server"" Text=""条""></asp:Label>&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:LinkButton ID=""lb_pre"" runat=""server"" OnClick=""lb_pre_Click"">上一页</asp:LinkButton>&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:LinkButton ID=""lb_next"" runat=""server"" OnClick=""lb_next_Click"">下一页</asp:LinkButton>&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:Label ID=""lbl_TotalPage"" runat=""server"" Text=""共""></asp:Label><asp:Label ID=""lblpagecount"" runat=""server"" Text=""总页数""></asp:Label><asp:Label ID=""lbl_page"" runat=""server"" Text=""页""></asp:Label>&nbsp;&nbsp; 当前第" & NL
                    tmp_content = tmp_content & "                            <asp:TextBox ID=""lblCurrentPage"" Columns=""3"" MaxLength=""4"" onkeypress=""return(clickButton());"" AutoPostBack=""True"" runat=""server"" Width=""24px"" OnTextChanged=""lblCurrentPage_TextChanged"" />" & NL
                    tmp_content = tmp_content & "                            页&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:ImageButton ID=""go_to"" runat=""server"" ImageUrl=""/images/tiao.jpg"" ImageAlign=""AbsMiddle"" OnClick=""btnredirect_Click"" />" & NL
                    tmp_content = tmp_content & "                        </div>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' pagesize is 45 in the generated code-behind. The ASP and PHP list branches
                    ' use their own literal sizes, so the three languages page independently.
                    code_cs = code_cs & "    public string cata_title="""";" & NL
                    code_cs = code_cs & "    public int pagesize = 45;" & NL
                    code_cs = code_cs + "" & NL

                    ' The first load starts at page index 0, in both the field and ViewState, and
                    ' then binds. CurrentPage, PageCount, RecordCount, tj, sql and dt are used
                    ' without being declared here, so the template's existing code_cs must declare
                    ' them.
                    code_cs = code_cs & "    protected void Page_Load(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        cls_db.ProcessRequest();" & NL
                    code_cs = code_cs & "        if (!IsPostBack)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            cata_title=cls_db.getSubject(""newsCata"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"");" & NL
                    code_cs = code_cs & "            //分页设置" & NL
                    code_cs = code_cs & "            ViewState[""state""] = ""all"";" & NL
                    code_cs = code_cs & "            CurrentPage = 0;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = 0;" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "            //执行显数据清单显示任务" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    public void DbListBind()" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        //显示数据清单" & NL
                    ' DbListBind rebuilds the filter from the cataid query value on every call. It
                    ' counts the matching news rows, derives the page count and then fetches one
                    ' window of rows.
                    code_cs = code_cs & "        tj = """";" & NL
                    code_cs = code_cs & "        " & NL
                    code_cs = code_cs & "        if (Request.QueryString[""cataid""] != null && Request.QueryString[""cataid""] != """")" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            tj += "" and cataid=""+ Convert.ToInt32(Request.QueryString[""cataid""]);" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        //得到总数" & NL
                    code_cs = code_cs & "        sql = ""select count(*) as num from news where 1=1 "" + tj;" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        dt = cls_db.GetDataTable(sql);" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        //计算共有多少条记录" & NL
                    code_cs = code_cs & "        if (dt.Rows.Count > 0)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            RecordCount = (int)dt.Rows[0][""num""];" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            RecordCount = 0;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        lblRecordCount.Text = RecordCount.ToString();" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "        //计算共有多少页" & NL
                    ' Ceiling division, traced: 100 records at 45 per page leave a remainder of
                    ' 10, so PageCount is 100/45+1 = 3. 90 records divide evenly into 2 pages, and
                    ' 0 records give 0 pages. PageCount is kept in ViewState because page fields
                    ' are rebuilt on every request.
                    code_cs = code_cs & "        if (RecordCount % pagesize == 0)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            PageCount = RecordCount / pagesize;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            PageCount = RecordCount / pagesize + 1;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        lblpagecount.Text = PageCount.ToString();" & NL
                    code_cs = code_cs & "        ViewState[""pagecount""] = PageCount;" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        int startindex = 0;" & NL
                    code_cs = code_cs & "        string @orderby = "" order by addtime desc"";" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "        //导入数据起始地址" & NL
                    ' startindex is the zero-based row offset of the window, so page index 2 with
                    ' pagesize 45 starts at row 90. The four-argument GetDataTable call receives
                    ' the table name, the query, that offset and the size.
                    code_cs = code_cs & "        startindex = CurrentPage * pagesize;" & NL
                    code_cs = code_cs & "        sql = ""select * from news where 1=1 "" + tj + @orderby;" & NL
                    code_cs = code_cs & "        dt = cls_db.GetDataTable(""news"", sql, startindex, pagesize);" & NL
                    code_cs = code_cs + "" & NL
                    ' Both buttons are enabled first and then selectively disabled: next when
                    ' CurrentPage >= PageCount-1, and previous when CurrentPage is 0. With 0
                    ' records PageCount is 0, so 0 >= -1 disables next as well and both are off.
                    ' The text box shows the one-based page number.
                    code_cs = code_cs & "        lb_pre.Enabled = true;" & NL
                    code_cs = code_cs & "        lb_next.Enabled = true;" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "        if (CurrentPage >= PageCount - 1)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            lb_next.Enabled = false;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        if (CurrentPage == 0)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            lb_pre.Enabled = false;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        lblCurrentPage.Text = Convert.ToString(CurrentPage + 1);" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    //检查提交内容是数字的函数" & NL
                    ' CheckNum returns 1 for any text that int.Parse rejects. Typing abc in the
                    ' page box therefore lands on page 1, which is index 0.
                    code_cs = code_cs & "    public int CheckNum(string number)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        try" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            int i = int.Parse(number);" & NL
                    code_cs = code_cs & "            return (i);" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        catch (Exception objex)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            return (1);" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void lb_pre_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    ' Each handler restores CurrentPage and PageCount from ViewState before doing
                    ' anything else. Previous decrements only when above 0, and the new index is
                    ' saved before rebinding.
                    code_cs = code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & NL
                    code_cs = code_cs & "        PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "        if (CurrentPage > 0) CurrentPage = CurrentPage - 1;" & NL
                    code_cs = code_cs & "        ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "        DbListBind();" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void lb_next_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & NL
                    code_cs = code_cs & "        PageCount = (int)ViewState[""pagecount""];" & NL
                    ' Next increments only while below PageCount-1, so with 3 pages, index 2 stays
                    ' at 2.
                    code_cs = code_cs & "        if (CurrentPage < PageCount - 1) CurrentPage = CurrentPage + 1;" & NL
                    code_cs = code_cs & "        ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "        DbListBind();" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void bt_seek_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        DbListBind();" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void btnredirect_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    ' In the jump handler, a number up to the stored page count maps to index
                    ' number-1; for example, 2 of 3 pages gives index 1. A larger number such as 7
                    ' resets to index 0. The text-changed handler below applies the same rule when
                    ' the box posts back.
                    code_cs = code_cs & "        int number = CheckNum(lblCurrentPage.Text);" & NL
                    code_cs = code_cs & "        if (number <= (int)ViewState[""pagecount""])" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = number - 1;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = 0;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void lblCurrentPage_TextChanged(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    ' AutoPostBack on lblCurrentPage triggers this handler when the typed page
                    ' changes, so pressing the image button is not required.
                    code_cs = code_cs & "        int number = CheckNum(lblCurrentPage.Text);" & NL
                    code_cs = code_cs & "        if (number <= (int)ViewState[""pagecount""])" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = number - 1;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = 0;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "    }" & NL

                    ' Metadata for the ASP.NET list reads the category's subject for the title,
                    ' and its memo for keyword and description.
                    div_content = div_content.Replace("{title}", "<%=cls_db.getSubject(""newsCata"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=cls_db.getSubject(""newsCata"",""memo"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")

                    div_content = div_content.Replace("{description}", "<%=cls_db.getSubject(""newsCata"",""memo"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")


                    div_content = div_content.Replace("{cata_title}", "<%=cata_title%>")


                    tmp = _dlg_out_all.txt_news.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                Case ".php"

                    div_content = inner_content
                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "<?php " & NL
                    ' The PHP list loads the item template and reads the page number from
                    ' $_GET['page'] through intval, defaulting to 1. It shows 30 items per page.
                    tmp_content = tmp_content & "$html_item=LoadFile(""template\inner_template_new_item.htm"");" & NL
                    tmp_content = tmp_content & "//分页内部" & NL
                    tmp_content = tmp_content & "$pages=""<table width='98%' border='0' align='center' cellspacing='0'>"";" & NL
                    tmp_content = tmp_content & "$pages.=""<tr>"";" & NL
                    tmp_content = tmp_content & "$pages.=""<td height='10' colspan='2'></td>"";" & NL
                    tmp_content = tmp_content & "$pages.=""</tr>"";" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "//构造查询语句" & NL
                    tmp_content = tmp_content & "if( isset($_GET['page']) ){" & NL
                    tmp_content = tmp_content & "   $page = intval( $_GET['page'] );" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content & "else{" & NL
                    tmp_content = tmp_content & "   $page = 1;" & NL
                    tmp_content = tmp_content & "} " & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "// 每页数量" & NL
                    tmp_content = tmp_content & "$page_size = 30; " & NL
                    tmp_content = tmp_content & "// 获取总数据量" & NL
                    tmp_content = tmp_content & "$sql=""select count(*) as amount from article where 1=1"";" & NL
                    tmp_content = tmp_content + "" & NL
                    ' The same $tj filter is appended to both the count query and the row query,
                    ' which keeps the total consistent with the rows shown. keyword is matched
                    ' against title or content with addslashes escaping, and cataid goes through
                    ' intval.
                    tmp_content = tmp_content & "if($keyword!="""")" & "{" & NL
                    tmp_content = tmp_content & "  $tj=$tj."" and (title like '%"".addslashes($keyword).""%' or content like '%"".addslashes($keyword).""%')"";" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content & "if($cataid!="""")" & "{" & NL
                    tmp_content = tmp_content & "  $tj=$tj."" and cataid="".intval($cataid);" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "$sql.=$tj;" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "$r = $db->getRow($sql);" & NL
                    tmp_content = tmp_content & "$amount = $r['amount'];" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "$sql=""select * from article where 1=1"";" & NL
                    tmp_content = tmp_content & "if( $amount ){" & NL
                    ' The offset is (page-1)*page_size, so page 3 emits limit 60,30. When the
                    ' count is 0, no row query runs and a no-records row is added instead.
                    tmp_content = tmp_content & "   $sql.=$tj.""  order by id desc limit "".($page-1)*$page_size."",$page_size"";   " & NL
                    tmp_content = tmp_content & "   $result=$db->query($sql);" & NL
                    tmp_content = tmp_content & "   $num=$db->get_num_rows();" & NL
                    tmp_content = tmp_content & "}else{" & NL
                    tmp_content = tmp_content & "   $pages.= ""<tr><td colspan='30'><div align='center'>没有记录!</div></td></tr>"";" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "//循环列出所有文章" & NL
                    tmp_content = tmp_content & "$i=0;" & NL
                    ' The loop runs only while $amount is positive and rows remain, and $i counts
                    ' the fetched items. addtime is passed through $utf->splite_mulit_utf8_word
                    ' with 0 and 10 before being substituted.
                    tmp_content = tmp_content & "while($amount>0&&$r=$db->fetch_row($result)){" & NL
                    tmp_content = tmp_content & "	if($i>$page_size) break;  " & NL
                    tmp_content = tmp_content & "	$i++;" & NL
                    tmp_content = tmp_content & "	$tmp_html_item=$html_item;" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=str_replace(""{subject}"",$r[""title""],$tmp_html_item);" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=str_replace(""{pic}"",$r[""pic""],$tmp_html_item);" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=str_replace(""{id}"",$r[""id""],$tmp_html_item);" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=str_replace(""{cataid}"",$r[""cataid""],$tmp_html_item);" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=str_replace(""{addtime}"",$utf->splite_mulit_utf8_word($r[""addtime""],0,10),$tmp_html_item);" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "   $pages.=$tmp_html_item;" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "//分页代码" & NL
                    tmp_content = tmp_content & "$pages.= ""<tr align='center'>"";" & NL
                    ' The pager cell is produced by get_pages_num from the total, the page size
                    ' and the current page; the generated PHP calls it, so it must exist there.
                    tmp_content = tmp_content & "$pages.= ""<td height='25' colspan='2'>"".get_pages_num($amount,$page_size,$page).""</td></tr>"";" & NL
                    tmp_content = tmp_content & "$pages.= ""</table>"";" & NL


                    tmp_content = tmp_content & "echo $pages;" & NL
                    tmp_content = tmp_content & "?>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' PHP list metadata reads articlecata columns by intval($cataid): title for
                    ' the title and category title, and keywords and description for the other
                    ' two.
                    div_content = div_content.Replace("{title}", "<?php echo(getSubject(""articlecata"",""title"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{keyword}", "<?php echo(getSubject(""articlecata"",""keywords"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{description}", "<?php echo(getSubject(""articlecata"",""description"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{cata_title}", "<?php echo(getSubject(""articlecata"",""title"",""id="".intval($cataid)));?>")

                    tmp = _dlg_out_all.txt_news.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If
            End Select
        End If

        ' The picture list is structured like the article list but has its own page sizes. In ASP
        ' and ASP.NET, all items flow inside one container instead of taking a table row each.
        If _dlg_out_all.chk_pics.Checked = True Then
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".asp"

                    div_content = inner_content

                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "<%" & NL
                    ' The picture list uses the picture item template. Its header ends with an
                    ' open <tr><td>, so every item lands in that single cell, which is closed
                    ' after the loop.
                    tmp_content = tmp_content & "html_item=LoadFile(""\gl_cms\template\inner_template_pic_item.htm"")" & NL

                    tmp_content = tmp_content & "'分页内部" & NL
                    tmp_content = tmp_content & "pages=""<table width='98%' border='0' align='center' cellspacing='0'>""" & NL
                    tmp_content = tmp_content & "pages=pages&""<tr>""" & NL
                    tmp_content = tmp_content & "pages=pages&""<td height='10' colspan='2'></td>""" & NL
                    tmp_content = tmp_content & "pages=pages&""</tr><tr><td>""" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "'构造查询语句" & NL
                    tmp_content = tmp_content & "sql=""select * from news where 1=1 """ & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "If keyword<>"""" Then" & NL
                    tmp_content = tmp_content & "	tj=tj&""and ""&seekby&"" like '%""&replace(keyword,""'"",""''"")&""%' """ & NL
                    tmp_content = tmp_content & "End If" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "If cataid<>"""" Then" & NL
                    tmp_content = tmp_content & "	tj=tj&""and cataid=""&clng(cataid)" & NL
                    tmp_content = tmp_content & "End If" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "sql=sql&tj&"" order by id desc""" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "'开始查询" & NL
                    tmp_content = tmp_content & "rs.CursorType=1		" & NL
                    tmp_content = tmp_content & "rs.open sql,conn,1,1" & NL
                    tmp_content = tmp_content & "'分页开始" & NL
                    ' This list shows 15 per page: 40 rows give a pagecount of 3, and page 3 shows
                    ' rows 31 to 40. The literal 15 in the page indicator below must change with
                    ' this value.
                    tmp_content = tmp_content & "rs.PageSize=15	" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "'分页代码" & NL
                    tmp_content = tmp_content & "nowpage=Request.querystring(""nowpage"")" & NL
                    tmp_content = tmp_content & "If nowpage="""" or nowpage<1 then nowpage=1" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "if cint(nowpage)>rs.pagecount then nowpage=rs.pagecount" & NL
                    tmp_content = tmp_content & "if not rs.eof then" & NL
                    tmp_content = tmp_content & "rs.AbsolutePage=nowpage" & NL
                    tmp_content = tmp_content & "end if" & NL
                    tmp_content = tmp_content & "if rs.eof then " & NL
                    tmp_content = tmp_content & "	pages= (""<br><center>暂无!</center>"")" & NL
                    tmp_content = tmp_content & "end if" & NL
                    tmp_content = tmp_content & "i=0" & NL
                    tmp_content = tmp_content & "row_count=1" & NL
                    tmp_content = tmp_content & "n=0" & NL

                    ' This is the same loop as the article list: n stops it after PageSize items,
                    ' and {subject}, {pic}, {id} and {cataid} are filled for each row.
                    tmp_content = tmp_content & "do while not rs.eof" & NL
                    tmp_content = tmp_content & "	    n=n+1" & NL
                    tmp_content = tmp_content & "     tmp_html_item=html_item" & NL
                    tmp_content = tmp_content & "	    tmp_html_item=replace(tmp_html_item,""{subject}"",rs(""title""))" & NL
                    tmp_content = tmp_content & " 	tmp_html_item=replace(tmp_html_item,""{pic}"",rs(""pic""))" & NL
                    tmp_content = tmp_content & "     tmp_html_item=replace(tmp_html_item,""{id}"",rs(""id""))" & NL
                    tmp_content = tmp_content & "     tmp_html_item=replace(tmp_html_item,""{cataid}"",rs(""cataid""))" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "	    pages=pages&tmp_html_item" & NL
                    tmp_content = tmp_content & "	" & NL
                    tmp_content = tmp_content & "	    row_count=row_count+1" & NL
                    tmp_content = tmp_content & "	    if n>=rs.PageSize then exit do" & NL
                    tmp_content = tmp_content & " 	rs.movenext" & NL
                    tmp_content = tmp_content & "loop" & NL
                    tmp_content = tmp_content & "pages=pages&""</td></tr>""" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "'分页代码" & NL
                    tmp_content = tmp_content & "pages=pages&""<tr align='center'>""" & NL
                    tmp_content = tmp_content & "pages=pages&""<td height='25' colspan='2'>""" & NL
                    tmp_content = tmp_content + "" & NL


                    ' The navigation links follow the same three cases as the article list and
                    ' likewise carry the request's cataid.
                    tmp_content = tmp_content & "nowpage=Request.querystring(""nowpage"")" & NL
                    tmp_content = tmp_content & "if nowpage="""" or nowpage<1 then nowpage=1" & NL
                    tmp_content = tmp_content & "lastpage=rs.pagecount" & NL
                    tmp_content = tmp_content & "if not rs.eof then" & NL
                    tmp_content = tmp_content & "	rs.absolutepage=nowpage" & NL
                    tmp_content = tmp_content & "end if" & NL
                    tmp_content = tmp_content & "if rs.pagecount>1 then		  " & NL
                    tmp_content = tmp_content & "	if nowpage=1 then" & NL
                    tmp_content = tmp_content & "		pages=pages&"" 首页 | 上页 | <a href=?nowpage=2&cataid=""+cstr(request(""cataid""))+"" >下页</a> | <a href=?nowpage=""&cstr(lastpage)+""&cataid=""+cstr(request(""cataid""))+"">尾页</a>""" & NL
                    tmp_content = tmp_content & "	end if " & NL
                    tmp_content = tmp_content & "	if cint(nowpage)>1 and cint(nowpage)<lastpage then" & NL
                    tmp_content = tmp_content & "		pages=pages&""<a href=?nowpage=1&cataid=""+cstr(request(""cataid""))+"">首页</a> | <a href=?nowpage=""&cstr(nowpage-1)&""&cataid=""+cstr(request(""cataid""))+"">上页</a> | <a href=?nowpage=""&cstr(nowpage+1)&""&cataid=""+cstr(request(""cataid""))+"">下页</a> | <a href=?nowpage=""&cstr(lastpage)&""&cataid=""+cstr(request(""cataid""))+"" class=wfl_a>尾页</a>""" & NL
                    tmp_content = tmp_content & "	end if" & NL
                    tmp_content = tmp_content & "	if cint(nowpage)=lastpage then			 " & NL
                    tmp_content = tmp_content & "		pages=pages&""<a href=?nowpage=1&cataid=""+cstr(request(""cataid""))+"">首页</a> | <a href=?nowpage=""&cstr(lastpage-1)&""&cataid=""+cstr(request(""cataid""))+"">上页</a> | 下页 | 尾页""" & NL
                    tmp_content = tmp_content & "	end if 	 " & NL
                    tmp_content = tmp_content & "end if" & NL
                    tmp_content = tmp_content & "pages=pages&"" <font color=#ff0000>""&nowpage&""</font> /""&lastpage&""  每页: 15 条  """ & NL
                    tmp_content = tmp_content & "rs.close" & NL
                    tmp_content = tmp_content & "			" & NL
                    tmp_content = tmp_content & "pages=pages&""</td></tr>""" & NL
                    tmp_content = tmp_content & "pages=pages&"" </table>""" & NL
                    tmp_content = tmp_content & "response.write(pages)" & NL
                    tmp_content = tmp_content & "%>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' All four metadata placeholders read the category title by clng(cataid).
                    div_content = div_content.Replace("{title}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")


                    div_content = div_content.Replace("{description}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")


                    div_content = div_content.Replace("{cata_title}", "<%=getSubject(""newscata"",""title"",""id=""&clng(cataid)&"" order by  id asc"")%>")


                    ' The picture list takes its out_div1 value from txt_pics.
                    tmp = _dlg_out_all.txt_pics.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                ' The ASP.NET picture list reuses the article list's code-behind. Its markup wraps
                ' the items in a div and separates them with spaces instead of table rows.
                Case ".aspx"

                    div_content = inner_content

                    code_cs = inner_code_cs

                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "" & NL
                    tmp_content = tmp_content & "                           <div id=""datalist"">" & NL
                    tmp_content = tmp_content & "                                <% " & NL
                    ' With no rows, the empty-list message is added inside the div. Otherwise,
                    ' each item is the filled picture template followed by a space, and the div is
                    ' closed after the loop.
                    tmp_content = tmp_content & "                                    string pages=""<div>"";" & NL
                    tmp_content = tmp_content & "                                    string html_item=cls_db.LoadFile(""template/inner_template_pic_item.htm"");" & NL
                    tmp_content = tmp_content & "                                    int i = 0;" & NL
                    tmp_content = tmp_content & "                                    if(dt.Rows.Count ==0){" & NL
                    tmp_content = tmp_content & "                                    pages+= (""<br><center>暂无!</center>"");" & NL
                    tmp_content = tmp_content & "                                    }" & NL
                    tmp_content = tmp_content & "                                    for (i = 0; i <= dt.Rows.Count - 1; i++)" & NL
                    tmp_content = tmp_content & "                                    {" & NL
                    tmp_content = tmp_content & "                                        string tmp_subject = dt.Rows[i][""subject""].ToString();" & NL
                    tmp_content = tmp_content & "                                        string tmp_hits = dt.Rows[i][""hits""].ToString();" & NL
                    tmp_content = tmp_content & "                                        string tmp_pic = ""/uppic/""+dt.Rows[i][""pic""].ToString();" & NL
                    tmp_content = tmp_content & "                                        string tmp_addtime = string.Format(""{0:d}"", dt.Rows[i][""addtime""]);" & NL
                    tmp_content = tmp_content & "                                        string tmp_id = dt.Rows[i][""id""].ToString();" & NL
                    tmp_content = tmp_content & "                                        string tmp_cataid = dt.Rows[i][""cataid""].ToString();" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "                                        string tmp_html_item=html_item;" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{subject}"",tmp_subject);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{pic}"",tmp_pic);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{id}"",tmp_id);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{cataid}"",tmp_cataid);" & NL
                    tmp_content = tmp_content & "                                        tmp_html_item=tmp_html_item.Replace(""{addtime}"",tmp_addtime);" & NL
                    tmp_content = tmp_content & "                                        pages=pages+tmp_html_item;" & NL
                    tmp_content = tmp_content & "                                        pages=pages+"" "";" & NL
                    tmp_content = tmp_content & "                                    }" & NL
                    tmp_content = tmp_content & "                                pages=pages+"" </div>"";" & NL
                    tmp_content = tmp_content & "                                Response.Write(pages);" & NL
                    tmp_content = tmp_content & "                                %>" & NL
                    tmp_content = tmp_content & "                        </div>" & NL
                    tmp_content = tmp_content & "                        <div id=""pages"">" & NL
                    tmp_content = tmp_content & "                            <asp:Label ID=""lbl_Total"" runat=""server"" Text=""共有""></asp:Label><asp:Label ID=""lblRecordCount"" runat=""server"" Text=""总记录数""></asp:Label><asp:Label ID=""lbl_Record"" runat=""server"" Text=""条""></asp:Label>&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:LinkButton ID=""lb_pre"" runat=""server"" OnClick=""lb_pre_Click"">上一页</asp:LinkButton>&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:LinkButton ID=""lb_next"" runat=""server"" OnClick=""lb_next_Click"">下一页</asp:LinkButton>&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:Label ID=""lbl_TotalPage"" runat=""server"" Text=""共""></asp:Label><asp:Label ID=""lblpagecount"" runat=""server"" Text=""总页数""></asp:Label><asp:Label ID=""lbl_page"" runat=""server"" Text=""页""></asp:Label>&nbsp;&nbsp; 当前第" & NL
                    tmp_content = tmp_content & "                            <asp:TextBox ID=""lblCurrentPage"" Columns=""3"" MaxLength=""4"" onkeypress=""return(clickButton());"" AutoPostBack=""True"" runat=""server"" Width=""24px"" OnTextChanged=""lblCurrentPage_TextChanged"" />" & NL
                    tmp_content = tmp_content & "                            页&nbsp;&nbsp;" & NL
                    tmp_content = tmp_content & "                            <asp:ImageButton ID=""go_to"" runat=""server"" ImageUrl=""/images/tiao.jpg"" ImageAlign=""AbsMiddle"" OnClick=""btnredirect_Click"" />" & NL
                    tmp_content = tmp_content & "                        </div>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' The generated pagesize is 45 here too, independent of the 15 used by the ASP
                    ' picture list.
                    code_cs = code_cs & "    public string cata_title="""";" & NL
                    code_cs = code_cs & "    public int pagesize = 45;" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void Page_Load(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        cls_db.ProcessRequest();" & NL
                    code_cs = code_cs & "        if (!IsPostBack)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            cata_title=cls_db.getSubject(""newsCata"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"");" & NL
                    code_cs = code_cs & "            //分页设置" & NL
                    code_cs = code_cs & "            ViewState[""state""] = ""all"";" & NL
                    code_cs = code_cs & "            CurrentPage = 0;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = 0;" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "            //执行显数据清单显示任务" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    public void DbListBind()" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        //显示数据清单" & NL
                    code_cs = code_cs & "        tj = """";" & NL
                    code_cs = code_cs & "        " & NL
                    code_cs = code_cs & "        if (Request.QueryString[""cataid""] != null && Request.QueryString[""cataid""] != """")" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            tj += "" and cataid=""+ Convert.ToInt32(Request.QueryString[""cataid""]);" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        //得到总数" & NL
                    code_cs = code_cs & "        sql = ""select count(*) as num from news where 1=1 "" + tj;" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        dt = cls_db.GetDataTable(sql);" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        //计算共有多少条记录" & NL
                    code_cs = code_cs & "        if (dt.Rows.Count > 0)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            RecordCount = (int)dt.Rows[0][""num""];" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            RecordCount = 0;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        lblRecordCount.Text = RecordCount.ToString();" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "        //计算共有多少页" & NL
                    ' As a worked case, 46 records leave a remainder of 1, so PageCount is 46/45+1
                    ' = 2.
                    code_cs = code_cs & "        if (RecordCount % pagesize == 0)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            PageCount = RecordCount / pagesize;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            PageCount = RecordCount / pagesize + 1;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        lblpagecount.Text = PageCount.ToString();" & NL
                    code_cs = code_cs & "        ViewState[""pagecount""] = PageCount;" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        int startindex = 0;" & NL
                    code_cs = code_cs & "        string @orderby = "" order by addtime desc"";" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "        //导入数据起始地址" & NL
                    ' The offset for page index 1 with pagesize 45 is 45, so the second page
                    ' starts at the 46th row of the addtime-descending query.
                    code_cs = code_cs & "        startindex = CurrentPage * pagesize;" & NL
                    code_cs = code_cs & "        sql = ""select * from news where 1=1 "" + tj + @orderby;" & NL
                    code_cs = code_cs & "        dt = cls_db.GetDataTable(""news"", sql, startindex, pagesize);" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        lb_pre.Enabled = true;" & NL
                    code_cs = code_cs & "        lb_next.Enabled = true;" & NL
                    code_cs = code_cs + "" & NL

                    ' With a single page, PageCount is 1 and CurrentPage is 0, which satisfies 0
                    ' >= 0, so next and previous are both disabled.
                    code_cs = code_cs & "        if (CurrentPage >= PageCount - 1)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            lb_next.Enabled = false;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs + "" & NL
                    code_cs = code_cs & "        if (CurrentPage == 0)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            lb_pre.Enabled = false;" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        lblCurrentPage.Text = Convert.ToString(CurrentPage + 1);" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    //检查提交内容是数字的函数" & NL
                    ' Text that overflows an int, such as 99999999999, also makes int.Parse throw,
                    ' and the catch returns 1.
                    code_cs = code_cs & "    public int CheckNum(string number)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        try" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            int i = int.Parse(number);" & NL
                    code_cs = code_cs & "            return (i);" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        catch (Exception objex)" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            return (1);" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void lb_pre_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    ' The previous and next handlers mirror the article list's: restore from
                    ' ViewState, move by one within 0 to PageCount-1, save, then rebind.
                    code_cs = code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & NL
                    code_cs = code_cs & "        PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "        if (CurrentPage > 0) CurrentPage = CurrentPage - 1;" & NL
                    code_cs = code_cs & "        ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "        DbListBind();" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void lb_next_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        CurrentPage = (int)ViewState[""pageindex""];" & NL
                    code_cs = code_cs & "        PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "        if (CurrentPage < PageCount - 1) CurrentPage = CurrentPage + 1;" & NL
                    code_cs = code_cs & "        ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "        DbListBind();" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void bt_seek_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        DbListBind();" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void btnredirect_Click(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    ' With 2 pages, entering 2 selects index 1, while entering 3 falls to the else
                    ' branch and returns to index 0.
                    code_cs = code_cs & "        int number = CheckNum(lblCurrentPage.Text);" & NL
                    code_cs = code_cs & "        if (number <= (int)ViewState[""pagecount""])" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = number - 1;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = 0;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "    }" & NL
                    code_cs = code_cs + "" & NL

                    code_cs = code_cs & "    protected void lblCurrentPage_TextChanged(object sender, System.EventArgs e)" & NL
                    code_cs = code_cs & "    {" & NL
                    code_cs = code_cs & "        int number = CheckNum(lblCurrentPage.Text);" & NL
                    code_cs = code_cs & "        if (number <= (int)ViewState[""pagecount""])" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = number - 1;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "        else" & NL
                    code_cs = code_cs & "        {" & NL
                    code_cs = code_cs & "            CurrentPage = 0;" & NL
                    code_cs = code_cs & "            ViewState[""pageindex""] = CurrentPage;" & NL
                    code_cs = code_cs & "            PageCount = (int)ViewState[""pagecount""];" & NL
                    code_cs = code_cs & "            DbListBind();" & NL
                    code_cs = code_cs & "        }" & NL
                    code_cs = code_cs & "    }" & NL


                    ' Metadata again reads the newsCata subject and memo, keyed by the cataid
                    ' query value.
                    div_content = div_content.Replace("{title}", "<%=cls_db.getSubject(""newsCata"",""subject"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")
                    div_content = div_content.Replace("{keyword}", "<%=cls_db.getSubject(""newsCata"",""memo"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")

                    div_content = div_content.Replace("{description}", "<%=cls_db.getSubject(""newsCata"",""memo"","" and id=""+Convert.ToInt32(Request.QueryString[""cataid""])+"" order by  id asc"")%>")


                    div_content = div_content.Replace("{cata_title}", "<%=cata_title%>")


                    tmp = _dlg_out_all.txt_pics.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

                ' The PHP picture list resets only div_content and loads the item template named
                ' in the string. It sets $tj to empty before adding any filters.
                Case ".php"

                    div_content = inner_content
                    Dim tmp_content As String = ""
                    tmp_content = tmp_content & "<?php " & NL
                    tmp_content = tmp_content & "$html_item=LoadFile(""template\inner_template_new_item.htm"");" & NL
                    tmp_content = tmp_content & "//分页内部" & NL
                    tmp_content = tmp_content & "$pages=""<table width='98%' border='0' align='center' cellspacing='0'>"";" & NL
                    tmp_content = tmp_content & "$pages.=""<tr>"";" & NL
                    tmp_content = tmp_content & "$pages.=""<td height='10' colspan='2'></td>"";" & NL
                    tmp_content = tmp_content & "$pages.=""</tr>"";" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "//构造查询语句" & NL
                    tmp_content = tmp_content & "if( isset($_GET['page']) ){" & NL
                    tmp_content = tmp_content & "   $page = intval( $_GET['page'] );" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content & "else{" & NL
                    tmp_content = tmp_content & "   $page = 1;" & NL
                    tmp_content = tmp_content & "} " & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "// 每页数量" & NL
                    tmp_content = tmp_content & "$page_size = 30; " & NL
                    tmp_content = tmp_content & "// 获取总数据量" & NL
                    tmp_content = tmp_content & "$sql=""select count(*) as amount from article where 1=1"";" & NL
                    tmp_content = tmp_content & "$tj="""";" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "if($keyword!="""")" & "{" & NL
                    tmp_content = tmp_content & "  $tj=$tj."" and (title like '%"".addslashes($keyword).""%' or content like '%"".addslashes($keyword).""%')"";" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content & "if($cataid!="""")" & "{" & NL
                    tmp_content = tmp_content & "  $tj=$tj."" and cataid="".intval($cataid);" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "$sql.=$tj;" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "$r = $db->getRow($sql);" & NL
                    tmp_content = tmp_content & "$amount = $r['amount'];" & NL
                    tmp_content = tmp_content + "" & NL
                    tmp_content = tmp_content & "$sql=""select * from article where 1=1"";" & NL
                    tmp_content = tmp_content & "if( $amount ){" & NL
                    ' Traced: page 2 with a page_size of 30 emits limit 30,30.
                    tmp_content = tmp_content & "   $sql.=$tj.""  order by id desc limit "".($page-1)*$page_size."",$page_size"";   " & NL
                    tmp_content = tmp_content & "   $result=$db->query($sql);" & NL
                    tmp_content = tmp_content & "   $num=$db->get_num_rows();" & NL
                    tmp_content = tmp_content & "}else{" & NL
                    tmp_content = tmp_content & "   $pages.= ""<tr><td colspan='30'><div align='center'>没有记录!</div></td></tr>"";" & NL
                    tmp_content = tmp_content & "}" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "//循环列出所有文章" & NL
                    tmp_content = tmp_content & "$i=0;" & NL
                    ' Each fetched row fills a copy of the template through a replace call that
                    ' takes the template first, then the placeholder and then the value. {addtime}
                    ' is not filled in this branch.
                    tmp_content = tmp_content & "while($amount>0&&$r=$db->fetch_row($result)){" & NL
                    tmp_content = tmp_content & "	if($i>$page_size) break;  " & NL
                    tmp_content = tmp_content & "	$i++;" & NL
                    tmp_content = tmp_content & "	$tmp_html_item=$html_item;" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=$html_item;" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=replace($tmp_html_item,""{subject}"",$r[""title""]);" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=replace($tmp_html_item,""{pic}"",$r[""pic""]);" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=replace($tmp_html_item,""{id}"",$r[""id""]);" & NL
                    tmp_content = tmp_content & "   $tmp_html_item=replace($tmp_html_item,""{cataid}"",$r[""cataid""]);" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "   $pages.=$tmp_html_item;" & NL
                    tmp_content = tmp_content & "}" & NL
                    ' After the loop, a closing </tr> is appended, followed by the pager row and
                    ' the end of the table.
                    tmp_content = tmp_content & "$pages.= ""</tr>"";" & NL
                    tmp_content = tmp_content + "" & NL

                    tmp_content = tmp_content & "//分页代码" & NL
                    tmp_content = tmp_content & "$pages.= ""<tr align='center'>"";" & NL
                    ' The pager cell comes from get_pages_num, given the total, the page size and
                    ' the current page.
                    tmp_content = tmp_content & "$pages.= ""<td height='25' colspan='2'>"".get_pages_num($amount,$page_size,$page).""</td></tr>"";" & NL
                    tmp_content = tmp_content & "$pages.= ""</table>"";" & NL

                    tmp_content = tmp_content & "echo $pages;" & NL
                    tmp_content = tmp_content & "?>" & NL
                    div_content = div_content.Replace("{content}", tmp_content)

                    ' Metadata reads articlecata by intval($cataid): title for the title and
                    ' category title, keywords and description for the rest.
                    div_content = div_content.Replace("{title}", "<?php echo(getSubject(""articlecata"",""title"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{keyword}", "<?php echo(getSubject(""articlecata"",""keywords"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{description}", "<?php echo(getSubject(""articlecata"",""description"",""id="".intval($cataid)));?>")

                    div_content = div_content.Replace("{cata_title}", "<?php echo(getSubject(""articlecata"",""title"",""id="".intval($cataid)));?>")


                    ' The PHP picture list takes its out_div1 value from txt_pics; the copy run
                    ' below repeats it with mode 2 when is_copy is checked.
                    tmp = _dlg_out_all.txt_pics.Text
                    out_div1(dt, pic, _dlg_out_set, str, tmp, lbl, 1, pb)

                    If _dlg_out_set.is_copy.Checked = True Then
                        out_div1(dt, pic, _dlg_out_set, str_copy, tmp, lbl, 2, pb)
                    End If

            End Select
        End If

    End Function


End Module
