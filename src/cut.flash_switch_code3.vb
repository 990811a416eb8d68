' Builds, as text, the markup for a data-driven image switcher, written in the server language
' that matches the site's configured file extension: ASP, ASP.NET, PHP or JSP. The generated
' server code walks the item's row source and keeps only rows whose image cell is not empty. From
' those rows it builds three pipe-separated lists (image URLs, titles and links), and entry k of
' each list comes from the same row. A script block then writes the switcher size and those lists
' into JavaScript variables and appends the player code from create_flash_switch_js_Bcastr3,
' passing the item's colours and title flag. Items that reference a style file go to
' create_flash_switch_static_code instead, while static HTML targets, unlisted extensions and
' items without a data table yield an empty string.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ocr
Imports ImageQuantization
Imports System.Drawing.Imaging

Partial Public Module cut

#Region "图片切换"
    ''' <summary>
    ''' dt is the data source table and a is the settings row of one page item; _space_level is put
    ''' in front of every emitted line as indentation. The result is built only by appending to the
    ''' function name, so the empty value set first is what the caller gets when no branch appends
    ''' anything.
    ''' </summary>
    Public Function create_flash_switch_code3(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        ' Holds the server-language expression for one row's link, rebuilt in the chosen branch
        ' and then spliced into the statement that appends to the link list.
        Dim link_href2 As String

        Dim is_swf_switch_bg_color As String
        Dim is_swf_switch_color As String
        Dim is_swf_switch_button_color As String

        ' Set to 20 only when the title is shown and to 0 otherwise; only the ASP branch subtracts
        ' it, while the other branches use a fixed 20.
        Dim text_height As Integer
        Dim is_swf_show_title As String


        create_flash_switch_code3 = ""

        link_href2 = ""

        Dim dt_name As String = get_data_source_name(dt, a)

        ' Strips every "#", so a colour of "#FF6600" reaches create_flash_switch_js_Bcastr3 as
        ' "FF6600".
        is_swf_switch_bg_color = a("is_swf_switch_bg_color").replace("#", "")
        is_swf_switch_color = a("is_swf_switch_color").replace("#", "")
        is_swf_switch_button_color = a("is_swf_switch_button_color").replace("#", "")

        text_height = 0
        is_swf_show_title = ""

        ' The flag text is "|0:..." by default and "|1:..." when the title is shown, and it is
        ' handed unchanged to create_flash_switch_js_Bcastr3 in every branch.
        is_swf_show_title = "|0:控制栏显示参数"
        ' Only the exact value "1" turns the title on; an empty value or any other value keeps
        ' text_height at 0.
        If a("is_swf_show_title") = "1" Then
            text_height = 20
            is_swf_show_title = "|1:控制栏显示参数"
        End If

        '判断是否有引用样式
        If a("is_swf_files").ToString <> "" Then
            ' Early exit: an item with a referenced style file skips the extension switch
            ' entirely, and its w and h are passed on as the size.
            create_flash_switch_code3 = create_flash_switch_static_code(dt, _space_level, a("is_swf_files"), a("w"), a("h"), a)
            Exit Function
        End If

        ' The extension comes from the first row of the global dt_system_set. Each "(Include)"
        ' variant takes the same path as its plain form, and any value not listed here appends
        ' nothing.
        Select Case dt_system_set.Rows(0)("file_ext")
            ' Static HTML pages get no output from this function, so the result stays empty.
            Case ".htm", ".html", ".htm(Include)", ".html(Include)"

            Case ".asp", ".asp(Include)"
                ' Each dynamic branch emits code only when the item names a data table; without
                ' one, the result stays empty.
                If a("data_table").ToString <> "" Then
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <%" & NL

                    ' The generated code reads a recordset named rs_ plus the data source name,
                    ' which must already be open on the page before this block runs.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     if not rs_" & dt_name & ".eof then" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgUrl=""""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgtext=""""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgLink=""""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         do while not rs_" & dt_name & ".eof" & NL
                    ' A row with an empty image cell adds nothing to any of the three lists, which
                    ' keeps URLs, titles and links aligned by position.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "        	  if rs_" & dt_name & "(""" & a("img_field") & """) <> """" then" & NL
                    ' upload_path is put in front of the cell as literal text, so "upload/" and
                    ' "a.jpg" give "upload/a.jpg|".
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgUrl = imgUrl & """ & a("upload_path") & """ & rs_" & dt_name & "(""" & a("img_field") & """) & ""|""" & NL
                    ' The emitted replace(cell & "", """", "") turns a null cell into empty text
                    ' and removes double quotes, which would otherwise end the JavaScript string
                    ' literal that later receives imgtext.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgtext = imgtext & replace(rs_" & dt_name & "(""" & a("template_item_field_title") & """) & """", """""""", """") & ""|""" & NL

                    ' With data_link set, the link is that page plus an id parameter taken from
                    ' link_field; without it, the link_field cell itself is used as the URL.
                    If a("data_link").ToString <> "" Then

                        ' When data_link already holds a query, the extra parameter is joined with
                        ' %26, the encoded form of "&". For example, "show.asp?cat=2", id field
                        ' "id" and row value 7 give "show.asp?cat=2%26id=7", and "show.asp" alone
                        ' gives "show.asp?id=7".
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            link_href2 = """" & a("data_link") & "%26" & a("template_item_field_id") & "=""" & " & rs_" & dt_name & "(""" & a("link_field") & """)"
                        Else
                            link_href2 = """" & a("data_link") & "?" & a("template_item_field_id") & "=""" & " & rs_" & dt_name & "(""" & a("link_field") & """)"
                        End If

                    Else
                        ' The "&" to "%26" replacement here applies to the field name written into
                        ' the code, not to the value of the cell.
                        link_href2 = "rs_" & dt_name & "(""" & a("link_field").ToString.Replace("&", "%26") & """)"
                    End If

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgLink = imgLink & " & link_href2 & " & ""|""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	      end if" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "            rs_" & dt_name & ".movenext" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         loop" & NL
                    ' Drops the trailing pipe, so "a.jpg|b.jpg|" becomes "a.jpg|b.jpg"; the guard
                    ' keeps Left from being called with length -1 on an empty string.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         if imgUrl<>"""" then imgUrl = left(imgUrl,len(imgUrl) - 1)" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         if imgtext<>"""" then imgtext =left(imgtext,len(imgtext) - 1)" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         if imgLink<>"""" then  imgLink = left(imgLink,len(imgLink) - 1)" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     end if" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     %>" & NL
                    ' The script block follows the server block because it prints the variables
                    ' that block has just filled.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <script type=""text/javascript"" charset=""gb2312"">" & NL

                    '切换区
                    If a("border_width").ToString <> "" And a("border_width").ToString <> "0" Then
                        ' Both border tests are evaluated, and the arithmetic relies on late-bound
                        ' conversion of the row's cells. For example, w 300, h 200, border 2 and
                        ' the title shown give a width of 296 and a height of 196 - 20 = 176.
                        create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_width=" & a("w") - (a("border_width") * 2) & ";" & NL
                        create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_height=" & ((Integer.Parse(a("h") - (a("border_width") * 2)))) - text_height & ";" & NL
                    Else
                        create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_width=" & a("w") & ";" & NL
                        create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - text_height & ";" & NL
                    End If
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var text_height=" & text_height & NL
                    ' swf_height adds text_height back, so the total height equals h minus both
                    ' borders, which is 196 in the example above.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var swf_height = focus_height+text_height" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL

                    '传入参数
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var pics=""<%=imgUrl%>""" & NL
                    ' Only the titles have their quotes removed before being printed into these
                    ' literals.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var links=""<%=imgLink%>""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var texts=""<%=imgtext%>""" & NL


                    ' The player code gets its arguments in the order switch colour, background
                    ' colour, title flag, button colour; the same call closes every dynamic
                    ' branch.
                    create_flash_switch_code3 = create_flash_switch_code3 & create_flash_switch_js_Bcastr3(_space_level, is_swf_switch_color, is_swf_switch_bg_color, is_swf_show_title, is_swf_switch_button_color)

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     </script>" & NL
                End If

            Case ".aspx", ".ascx"
                If a("data_table").ToString <> "" Then
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <%" & NL

                    ' The ASP.NET output reads the DataTable dt_ plus the data source name, and
                    ' this block assigns i and the three strings without declaring them.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     if (dt_" & dt_name & ".Rows.Count > 0)" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     {" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgUrl="""";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgtext="""";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgLink="""";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         for (i = 0; i < dt_" & dt_name & ".Rows.Count; i++)" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         {" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         " & NL

                    ' Like the ASP branch, this test skips rows whose image cell is empty or
                    ' null.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "        	  if (dt_" & dt_name & ".Rows[i][""" & a("img_field") & """].ToString() != """")" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	      {" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgUrl = imgUrl + """ & a("upload_path") & """ + dt_" & dt_name & ".Rows[i][""" & a("img_field") & """] + ""|"";" & NL
                    ' ToString() turns a DBNull title into empty text, and Replace("\"", "")
                    ' removes double quotes before the pipe is added.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgtext = imgtext + dt_" & dt_name & ".Rows[i][""" & a("template_item_field_title") & """].ToString().Replace(""\""""," & """" & """" & ") + ""|"";" & NL


                    If a("data_link").ToString <> "" Then

                        ' Unlike the ASP and PHP branches, this one also encodes the "&" already
                        ' inside data_link, so "list.aspx?a=1&b=2" becomes
                        ' "list.aspx?a=1%26b=2%26id=" followed by the row value.
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            link_href2 = """" & a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=""+dt_" & dt_name & ".Rows[i][""" & a("link_field") & """]"
                        Else
                            link_href2 = """" & a("data_link") & "?" & a("template_item_field_id") & "=""+dt_" & dt_name & ".Rows[i][""" & a("link_field") & """]"
                        End If

                    Else
                        ' As in the ASP branch, the "&" replacement only touches the field name,
                        ' and the cell's value is used as the URL.
                        link_href2 = "dt_" & dt_name & ".Rows[i][""" & a("link_field").ToString.Replace("&", "%26") & """]"
                    End If

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgLink = imgLink + " & link_href2 & " + ""|"";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	      }" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         }" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL
                    ' The trailing pipe is removed here, inside the Rows.Count > 0 block, when
                    ' any row added an image.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         if (imgUrl != """") imgUrl = imgUrl.Substring(0, imgUrl.Length - 1);" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         if (imgtext != """") imgtext =imgtext.Substring(0, imgtext.Length - 1);" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         if (imgLink != """") imgLink = imgLink.Substring(0, imgLink.Length - 1);" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     }" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     %>" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <script type=""text/javascript"" charset=""gb2312"">" & NL

                    '切换区
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_width=" & a("w") & ";" & NL
                    ' Here the width is taken straight from w with no border adjustment, and the
                    ' height is always h minus 20 whatever is_swf_show_title holds. An h of 200
                    ' gives 180, and swf_height is back to 200.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - 20 & ";" & NL
                    ' This fixed 20 is what makes swf_height equal h in this branch and in the PHP
                    ' and JSP branches.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var text_height=20" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var swf_height = focus_height+text_height" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL

                    '传入参数
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var pics=""<%=imgUrl%>""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var links=""<%=imgLink%>""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var texts=""<%=imgtext%>""" & NL

                    ' Same player call as in the ASP branch, with the same colour and title
                    ' arguments.
                    create_flash_switch_code3 = create_flash_switch_code3 & create_flash_switch_js_Bcastr3(_space_level, is_swf_switch_color, is_swf_switch_bg_color, is_swf_show_title, is_swf_switch_button_color)

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     </script>" & NL
                End If

            Case ".php", ".php(Include)"
                If a("data_table").ToString <> "" Then
                    ' The "<" and "?php" pieces join into the PHP opening tag.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <" & "?php " & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         $imgUrl="""";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         $imgtext="""";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         $imgLink="""";" & NL
                    ' Rows are fetched with $db->fetch_row from $result_ plus the item name, while
                    ' the row variable uses the data source name; the loop ends when fetch_row
                    ' returns a falsy value.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         while($r_" & dt_name & "=$db->fetch_row($result_" & a("name") & ")){" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "        	  if($r_" & dt_name & "[""" & a("img_field") & """] != """"){" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         $imgUrl = $imgUrl . """ & a("upload_path") & """ . $r_" & dt_name & "[""" & a("img_field") & """] . ""|"";" & NL
                    ' str_replace("\"", "", ...) removes double quotes from the title for the same
                    ' reason as in the other branches.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         $imgtext = $imgtext . str_replace(""\"""", """", $r_" & dt_name & "[""" & a("template_item_field_title") & """]) . ""|"";" & NL

                    If a("data_link").ToString <> "" Then

                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            ' Same %26 joining rule as the ASP branch; any "&" already inside
                            ' data_link is emitted unchanged.
                            link_href2 = """" & a("data_link") & "%26" & a("template_item_field_id") & "=""" & " . $r_" & dt_name & "[""" & a("link_field") & """]"
                        Else
                            link_href2 = """" & a("data_link") & "?" & a("template_item_field_id") & "=""" & " . $r_" & dt_name & "[""" & a("link_field") & """]"
                        End If

                    Else
                        ' With no data_link, the cell named by link_field is the link.
                        link_href2 = "$r_" & dt_name & "[""" & a("link_field").ToString.Replace("&", "%26") & """]"
                    End If

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         $imgLink = $imgLink . " & link_href2 & " . ""|"";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	      }" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         }" & NL
                    ' The trim runs without a guard. When no row passed the image test, the
                    ' strings are empty and the result echoes as nothing.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         $imgUrl = substr($imgUrl,0,strlen($imgUrl) - 1);" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         $imgtext =substr($imgtext,0,strlen($imgtext) - 1);" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         $imgLink = substr($imgLink,0,strlen($imgLink) - 1);" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     ?>" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <script type=""text/javascript"" charset=""gb2312"">" & NL

                    '切换区
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_width=" & a("w") & ";" & NL
                    ' Same fixed 20-pixel text height as the ASP.NET branch.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - 20 & ";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var text_height=20" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var swf_height = focus_height+text_height" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL

                    '传入参数
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var pics=""<?php echo($imgUrl);?>""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var links=""<?php echo($imgLink);?>""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var texts=""<?php echo($imgtext);?>""" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & create_flash_switch_js_Bcastr3(_space_level, is_swf_switch_color, is_swf_switch_bg_color, is_swf_show_title, is_swf_switch_button_color)

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     </script>" & NL
                End If

            ' Preview and publish behave differently here, as the existing note says. The JSP
            ' output builds the same three lists as the ASP output, in Java.
            Case ".jsp", ".jsp(Include)" '如果这三种方式都没有设置数据源，‘图片预览中将’没有图片不显示，只有发布页面时，才会获取到数据
                If a("data_table").ToString <> "" Then

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <%" & NL
                    ' Every JSP variable carries the item name as a suffix, so switchers with
                    ' different names declare separate variables in the same page scope.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     String imgUrl_" & a("name") & " = """";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     String imgtext_" & a("name") & " = """";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     String imgLink_" & a("name") & " = """";" & NL
                    ' Each call to next() moves the rs_ result set forward one row, and the loop
                    ' stops when it returns false.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     while (rs_" & get_data_source_name(dt, a) & ".next()) {" & NL
                    ' A row is kept only when its image cell is neither null nor empty, so no
                    ' "null" text reaches the URL list.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "        	  if (rs_" & get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """) != null && !rs_" & get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """).equals("""")) {" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgUrl_" & a("name") & " += """ & a("upload_path") & """ + rs_" & get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """) + ""|"";" & NL
                    ' Titles are not stripped of quotes here, and Java concatenation turns a null
                    ' title into the text "null".
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgtext_" & a("name") & " += rs_" & get_data_source_name(dt, a) & ".getString(""" & a("template_item_field_title") & """) + ""|"";" & NL
                    ' This branch never reads data_link; the link is always the link_field cell,
                    ' with "&" encoded only in the field name.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	         imgLink_" & a("name") & " += rs_" & get_data_source_name(dt, a) & ".getString(""" & a("link_field").ToString.Replace("&", "%26") & """) + ""|"";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     	      }" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         }" & NL
                    ' One length check is enough to trim all three strings, because each kept row
                    ' appends to all three at once.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         if (imgUrl_" & a("name") & ".length() > 0) {" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgUrl_" & a("name") & " = imgUrl_" & a("name") & ".substring(0, imgUrl_" & a("name") & ".length() - 1);" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgtext_" & a("name") & " = imgtext_" & a("name") & ".substring(0, imgtext_" & a("name") & ".length() - 1);" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "         imgLink_" & a("name") & " = imgLink_" & a("name") & ".substring(0, imgLink_" & a("name") & ".length() - 1);" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     }" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     %>" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     <script type=""text/javascript"" charset=""gb2312"">" & NL

                    '切换区
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_width=" & a("w") & ";" & NL
                    ' Same fixed height rule as the ASP.NET and PHP branches: h minus 20.
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - 20 & ";" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var text_height=20" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var swf_height = focus_height+text_height" & NL

                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     " & NL

                    '传入参数
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var pics=""<%=imgUrl_" & a("name") & "%>""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var links=""<%=imgLink_" & a("name") & "%>""" & NL
                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     var texts=""<%=imgtext_" & a("name") & "%>""" & NL

                    ' Same player call as the other branches, appended before the script tag is
                    ' closed.
                    create_flash_switch_code3 = create_flash_switch_code3 & create_flash_switch_js_Bcastr3(_space_level, is_swf_switch_color, is_swf_switch_bg_color, is_swf_show_title, is_swf_switch_button_color)


                    create_flash_switch_code3 = create_flash_switch_code3 & _space_level & "     </script>" & NL
                End If
        End Select

    End Function


#End Region


End Module
