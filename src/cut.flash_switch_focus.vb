' Builds the page markup for a Flash image slideshow block described by the configuration row a,
' and returns it as one string. Image paths, titles and links are gathered into three parallel
' pipe-separated lists. They are fixed at generation time from the uploaded file list in
' is_swf_files, or, when that is empty, filled at page run time by server script emitted for the
' site's output language (ASP, ASP.NET, PHP or JSP). That script walks a record set whose name
' comes from get_data_source_name. Either way the lists are written into a SWFObject script that
' draws the movie into a DIV keyed by the row's id, and the module-level js_file string gets the
' swfobject include the first time it is needed.
Imports System.Data.SqlClient
Imports ICSharpCode.TextEditor.Util
Imports Oracle.DataAccess.Client
Imports UnRARNET
Imports welvidor.power_templet_tag.tag_label
Imports ImageQuantization
Imports System.Drawing.Imaging


Partial Public Module cut
    '创建聚焦代码
    Public Function create_flash_switch_code_focus(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        ' create_code collects every emitted line. Each line is prefixed with _space_level plus
        ' five spaces and ends with NL, so _space_level sets the indentation of the whole block.
        Dim create_code As String = "", sshow As String = ""
        Dim foot_link As String
        Dim color_Browse, color_word, color_word_over, color_bottom, color As String
        Dim tpcolor As String
        foot_link = ""
        Dim dt_sql As String
        ' dt_sql becomes the suffix of the record-set variables (rs_, dt_, $r_) that the emitted
        ' loops read. The loops only use those variables and never open them.
        dt_sql = get_data_source_name(dt, a)
        '-------
        color_Browse = a("is_swf_switch_bg_color").replace("#", "") '下方的背景色 
        color_word = a("is_swf_switch_color").replace("#", "") '文字颜色 
        color_bottom = a("is_swf_switch_button_color").replace("#", "") '时间轴颜色 

        ' sw, sw_link and swbtn hold the image, link and title lists. They are kept parallel:
        ' every kept entry adds exactly one slot to all three, even when its link or title is
        ' empty.
        Dim sw As String
        sw = ""
        Dim sw_link As String
        sw_link = ""
        Dim swbtn As String
        swbtn = ""
        If a("is_swf_files").ToString <> "" Then '含有已上传相册
            ' The upload list is comma-separated. Empty pieces, such as the one after a trailing
            ' comma, are skipped by the check below and add no slot.
            Dim sw_p As String() = a("is_swf_files").Split(",")
            For i As Integer = 0 To sw_p.Length - 1
                If sw_p(i) <> "" Then
                    Dim sw_p1 As String = ""
                    ' An entry is either a bare file path or a pipe-split entry read as title at
                    ' index 0, link at index 1 and path at index 2.
                    Dim sw_p_structure As String() = sw_p(i).Split("|")
                    If sw_p_structure.Length = 1 Then
                        sw_p1 = sw_p(i)
                    Else
                        sw_p1 = sw_p_structure(2)
                    End If
                    Dim im_a As String
                    im_a = sw_p1.Replace(power.site_path & "\", "")
                    im_a = im_a.Replace("\", "/")
                    ' A bare path still appends an empty link slot and an empty title slot, so
                    ' that position n means the same picture in all three lists.
                    If sw_p_structure.Length = 1 Then
                        sw = sw & im_a & "|"
                        sw_link = sw_link & "|"
                        swbtn = swbtn & "|"

                    Else
                        sw = sw & im_a & "|"
                        sw_link = sw_link & sw_p_structure(1) & "|"
                        swbtn = swbtn & sw_p_structure(0) & "|"
                    End If
                    
                End If
            Next
            ' Each entry left a trailing pipe, so one character is cut from each list. The
            ' emptiness checks keep Substring from getting a negative length. For example,
            ' "x.jpg,y.jpg" gives sw "x.jpg|y.jpg", while sw_link and swbtn are each "|", which is
            ' two empty slots.
            If sw <> "" Then
                sw = sw.Substring(0, sw.Length - 1)
            End If
            If sw_link <> "" Then
                sw_link = sw_link.Substring(0, sw_link.Length - 1)
            End If
            If swbtn <> "" Then
                swbtn = swbtn.Substring(0, swbtn.Length - 1)
            End If
            ' The lists go into single-quoted script strings below, so they are escaped for
            ' them here. The server script of the other branch is written as it stands.
            sw = js_str_escape(sw)
            sw_link = js_str_escape(sw_link)
            swbtn = js_str_escape(swbtn)
        Else
            ' With no uploads, the output extension in the first system-settings row picks the
            ' script to emit. Static .htm/.html pages, unmatched extensions and rows with an empty
            ' data_table emit nothing here and leave all three lists empty.
            Select Case dt_system_set.Rows(0)("file_ext")
                '---------------------------------------------
                Case ".htm", ".html", ".htm(Include)", ".html(Include)"
                    '--------------------------------------------------------
                Case ".asp", ".asp(Include)" 'asp语言
                    ' The emitted VBScript walks rs_<dt_sql> to EOF and appends only rows whose
                    ' image field is non-empty. Title and link are added under that same test, so
                    ' the lists stay aligned. The record set is left at EOF afterwards.
                    If a("data_table").ToString <> "" Then
                        create_code = create_code & _space_level & "     <%" & NL
                        create_code = create_code & _space_level & "     if not rs_" & dt_sql & ".eof then" & NL
                        create_code = create_code & _space_level & "         imgUrl=""""" & NL
                        create_code = create_code & _space_level & "         imgtext=""""" & NL
                        create_code = create_code & _space_level & "         imgLink=""""" & NL

                        create_code = create_code & _space_level & "         do while not rs_" & dt_sql & ".eof" & NL
                        create_code = create_code & _space_level & "        	  if rs_" & dt_sql & "(""" & a("img_field") & """) <> """" then" & NL
                        ' The image value is prefixed with upload_path in the emitted script, so
                        ' each list item becomes the upload folder followed by the stored file
                        ' name.
                        create_code = create_code & _space_level & "     	         imgUrl = imgUrl & """ & a("upload_path") & """ & rs_" & dt_sql & "(""" & a("img_field") & """) & ""|""" & NL
                        create_code = create_code & _space_level & "     	         imgtext = imgtext & rs_" & dt_sql & "(""" & a("template_item_field_title") & """) & ""|""" & NL
                        If a("data_link").ToString <> "" Then
                            ' If data_link already has a query string, the parameter named by
                            ' template_item_field_id is joined with %26 instead of &; otherwise it
                            ' is joined with ?. For example, list.asp?c=2 with field id "id" emits
                            ' "list.asp?c=2%26id=" & rs_x("linkfield").
                            If a("data_link").ToString.IndexOf("?") <> -1 Then '如果包含有参数
                                foot_link = """" & a("data_link") & "%26" & a("template_item_field_id") & "=" & """ & rs_" & dt_sql & "(""" & a("link_field") & """)"
                            Else
                                foot_link = """" & a("data_link") & "?" & a("template_item_field_id") & "=" & """ & rs_" & dt_sql & "(""" & a("link_field") & """)"
                            End If
                        Else
                            ' With no data_link, the link is the raw value of link_field. An & in
                            ' the field name is written as %26.
                            foot_link = "rs_" & dt_sql & "(""" & a("link_field").ToString.Replace("&", "%26") & """)"
                        End If
                        create_code = create_code & _space_level & "     	         imgLink = imgLink & " & foot_link & " & ""|""" & NL
                        create_code = create_code & _space_level & "     	      end if" & NL
                        create_code = create_code & _space_level & "            rs_" & dt_sql & ".movenext" & NL
                        create_code = create_code & _space_level & "         loop" & NL
                        ' The generated script trims the trailing pipe from each list, and each
                        ' trim is guarded against an empty string, which Left with a negative
                        ' length would reject.
                        create_code = create_code & _space_level & "         if imgUrl<>"""" then imgUrl = left(imgUrl,len(imgUrl) - 1)" & NL
                        create_code = create_code & _space_level & "         if imgtext<>"""" then imgtext =left(imgtext,len(imgtext) - 1)" & NL
                        create_code = create_code & _space_level & "         if imgLink<>"""" then  imgLink = left(imgLink,len(imgLink) - 1)" & NL
                        create_code = create_code & _space_level & "     " & NL


                        create_code = create_code & _space_level & "     end if" & NL

                        create_code = create_code & _space_level & "     %>" & NL

                        ' The lists now hold output tags instead of literal text, so the script
                        ' below prints whatever the server loop built on each request.
                        sw = "<%=imgUrl%>"
                        swbtn = "<%=imgtext%>"
                        sw_link = "<%=imgLink%>"
                    End If
                    '-------------------------------------------------------------
                Case ".aspx", ".ascx"
                    ' The emitted C# loops over dt_<dt_sql>.Rows by index. imgUrl, imgtext,
                    ' imgLink and i are assigned but not declared inside the emitted block.
                    If a("data_table").ToString <> "" Then
                        create_code = create_code & _space_level & "     <%" & NL
                        create_code = create_code & _space_level & "     if (dt_" & dt_sql & ".Rows.Count > 0)" & NL
                        create_code = create_code & _space_level & "     {" & NL

                        create_code = create_code & _space_level & "         imgUrl="""";" & NL
                        create_code = create_code & _space_level & "         imgtext="""";" & NL
                        create_code = create_code & _space_level & "         imgLink="""";" & NL

                        create_code = create_code & _space_level & "         for (i = 0; i < dt_" & dt_sql & ".Rows.Count; i++)" & NL
                        create_code = create_code & _space_level & "         {" & NL
                        create_code = create_code & _space_level & "         " & NL
                        create_code = create_code & _space_level & "        	  if (dt_" & dt_sql & ".Rows[i][""" & a("img_field") & """].ToString() != """")" & NL
                        create_code = create_code & _space_level & "     	      {" & NL
                        create_code = create_code & _space_level & "     	         imgUrl = imgUrl + """ & a("upload_path") & """ + dt_" & dt_sql & ".Rows[i][""" & a("img_field") & """] + ""|"";" & NL
                        ' Double quotes are removed from each title in the emitted code before it
                        ' joins the list.
                        create_code = create_code & _space_level & "     	         imgtext = imgtext + dt_" & dt_sql & ".Rows[i][""" & a("template_item_field_title") & """].ToString().Replace(""\"""","""") + ""|"";" & NL
                        If a("data_link").ToString <> "" Then
                            If a("data_link").ToString.IndexOf("?") <> -1 Then '如果包含有参数
                                ' Unlike the other branches, the whole data_link also has &
                                ' replaced by %26 here. For example, show.aspx?a=1&b=2 becomes
                                ' show.aspx?a=1%26b=2%26id= followed by the row value.
                                foot_link = """" & a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """+dt_" & dt_sql & ".Rows[i][""" & a("link_field") & """]"
                            Else
                                foot_link = """" & a("data_link") & "?" & a("template_item_field_id") & "=" & """+dt_" & dt_sql & ".Rows[i][""" & a("link_field") & """]"
                            End If
                        Else
                            ' With no data_link, the link is the row's link_field value, as in the
                            ' ASP branch.
                            foot_link = "dt_" & dt_sql & ".Rows[i][""" & a("link_field").ToString.Replace("&", "%26") & """]"
                        End If
                        create_code = create_code & _space_level & "     	         imgLink = imgLink + " & foot_link & " + ""|"";" & NL
                        create_code = create_code & _space_level & "     	      }" & NL
                        create_code = create_code & _space_level & "         }" & NL
                        create_code = create_code & _space_level & "     " & NL
                        ' The same guarded trim of the trailing pipe, written as C# Substring
                        ' calls.
                        create_code = create_code & _space_level & "         if (imgUrl != """") imgUrl = imgUrl.Substring(0, imgUrl.Length - 1);" & NL
                        create_code = create_code & _space_level & "         if (imgtext != """") imgtext =imgtext.Substring(0, imgtext.Length - 1);" & NL
                        create_code = create_code & _space_level & "         if (imgLink != """") imgLink = imgLink.Substring(0, imgLink.Length - 1);" & NL
                        create_code = create_code & _space_level & "     " & NL
                        create_code = create_code & _space_level & "     }" & NL
                        create_code = create_code & _space_level & "     %>" & NL

                        sw = "<%=imgUrl%>"
                        swbtn = "<%=imgtext%>"
                        sw_link = "<%=imgLink%>"
                    End If
                    '----------------------------------------------------
                Case ".php", ".php(Include)"
                    ' The emitted PHP fetches rows with $db->fetch_row from $result_<name>, a name
                    ' built from the block's own name. The row variable itself uses the dt_sql
                    ' suffix.
                    If a("data_table").ToString <> "" Then
                        create_code = create_code & _space_level & "     <?php " & NL
                        create_code = create_code & _space_level & "         $imgUrl="""";" & NL
                        create_code = create_code & _space_level & "         $imgtext="""";" & NL
                        create_code = create_code & _space_level & "         $imgLink="""";" & NL

                        create_code = create_code & _space_level & "         while($r_" & dt_sql & "=$db->fetch_row($result_" & a("name") & ")){" & NL
                        create_code = create_code & _space_level & "        	  if($r_" & dt_sql & "[""" & a("img_field") & """] != """"){" & NL
                        create_code = create_code & _space_level & "     	         $imgUrl = $imgUrl . """ & a("upload_path") & """ . $r_" & dt_sql & "[""" & a("img_field") & """] . ""|"";" & NL
                        ' When is_substring is set, the title is passed through
                        ' $utf->splite_mulit_utf8_word with start 0 and the configured field_len
                        ' before joining the list.
                        If a("is_substring") Then '对长度进行截取
                            create_code = create_code & _space_level & "     	         $imgtext = $imgtext . $utf->splite_mulit_utf8_word($r_" & dt_sql & "[""" & a("template_item_field_title") & """],0," & a("field_len") & ") . ""|"";" & NL
                        Else
                            create_code = create_code & _space_level & "     	         $imgtext = $imgtext . $r_" & dt_sql & "[""" & a("template_item_field_title") & """]. ""|"";" & NL
                        End If

                        If a("data_link").ToString <> "" Then
                            If a("data_link").ToString.IndexOf("?") <> -1 Then '如果包含有参数
                                foot_link = """" & a("data_link") & "%26" & a("template_item_field_id") & "=" & """ . $r_" & dt_sql & "[""" & a("link_field") & """]"
                            Else
                                foot_link = """" & a("data_link") & "?" & a("template_item_field_id") & "=" & """ . $r_" & dt_sql & "[""" & a("link_field") & """]"
                            End If
                        Else
                            foot_link = "$r_" & dt_sql & "[""" & a("link_field").ToString.Replace("&", "%26") & """]"
                        End If
                        create_code = create_code & _space_level & "     	         $imgLink = $imgLink . " & foot_link & " . ""|"";" & NL
                        create_code = create_code & _space_level & "     	      }" & NL
                        create_code = create_code & _space_level & "         }" & NL
                        ' The PHP trims drop the last character of each list with substr and
                        ' strlen.
                        create_code = create_code & _space_level & "         $imgUrl = substr($imgUrl,0,strlen($imgUrl) - 1);" & NL
                        create_code = create_code & _space_level & "         $imgtext =substr($imgtext,0,strlen($imgtext) - 1);" & NL
                        create_code = create_code & _space_level & "         $imgLink = substr($imgLink,0,strlen($imgLink) - 1);" & NL
                        create_code = create_code & _space_level & "     " & NL
                        create_code = create_code & _space_level & "     ?>" & NL

                        ' PHP echo tags stand in for the lists, the same way the ASP tags do.
                        sw = "<?php echo($imgUrl);?>"
                        swbtn = "<?php echo($imgtext);?>"
                        sw_link = "<?php echo($imgLink);?>"
                    End If
                    '----------------------------------------------------
                Case ".jsp", ".jsp(Include)"
                    ' The Java variable names carry the block's name as a suffix, so two slideshow
                    ' blocks in one JSP do not declare the same local twice. This branch ignores
                    ' data_link and uses only link_field for links.
                    If a("data_table").ToString <> "" Then
                        create_code = create_code & _space_level & "     <%" & NL
                        create_code = create_code & _space_level & "     String imgUrl_" & a("name") & " = """";" & NL
                        create_code = create_code & _space_level & "     String imgtext_" & a("name") & " = """";" & NL
                        create_code = create_code & _space_level & "     String imgLink_" & a("name") & " = """";" & NL
                        create_code = create_code & _space_level & "     while (rs_" & get_data_source_name(dt, a) & ".next()) {" & NL
                        ' Rows are skipped when the image column is null or empty. getString
                        ' returns null for SQL NULL, so both tests are needed before calling
                        ' equals.
                        create_code = create_code & _space_level & "        	  if (rs_" & get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """) != null && !rs_" & get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """).equals("""")) {" & NL
                        create_code = create_code & _space_level & "     	         imgUrl_" & a("name") & " += """ & a("upload_path") & """ + rs_" & get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """) + ""|"";" & NL
                        create_code = create_code & _space_level & "     	         imgtext_" & a("name") & " += rs_" & get_data_source_name(dt, a) & ".getString(""" & a("template_item_field_title") & """) + ""|"";" & NL
                        create_code = create_code & _space_level & "     	         imgLink_" & a("name") & " += rs_" & get_data_source_name(dt, a) & ".getString(""" & a("link_field").ToString.Replace("&", "%26") & """) + ""|"";" & NL
                        create_code = create_code & _space_level & "     	      }" & NL
                        create_code = create_code & _space_level & "         }" & NL
                        ' Only imgUrl's length is tested, because every kept row appends to all
                        ' three strings together, so a non-empty imgUrl means each list has a
                        ' trailing pipe to cut.
                        create_code = create_code & _space_level & "         if (imgUrl_" & a("name") & ".length() > 0) {" & NL
                        create_code = create_code & _space_level & "         imgUrl_" & a("name") & " = imgUrl_" & a("name") & ".substring(0, imgUrl_" & a("name") & ".length() - 1);" & NL
                        create_code = create_code & _space_level & "         imgtext_" & a("name") & " = imgtext_" & a("name") & ".substring(0, imgtext_" & a("name") & ".length() - 1);" & NL
                        create_code = create_code & _space_level & "         imgLink_" & a("name") & " = imgLink_" & a("name") & ".substring(0, imgLink_" & a("name") & ".length() - 1);" & NL
                        create_code = create_code & _space_level & "     " & NL
                        create_code = create_code & _space_level & "     }" & NL
                        create_code = create_code & _space_level & "     %>" & NL
                        sw = "<%=imgUrl_" & a("name") & "%>"
                        swbtn = "<%=imgtext_" & a("name") & "%>"
                        sw_link = "<%=imgLink_" & a("name") & "%>"
                    End If
            End Select
            '生成代码
        End If

        ' js_file is shared across calls. The include tag is added only when the file name is not
        ' already present, so several slideshow blocks on one page produce a single script tag.
        If js_file.IndexOf("swfobject_source.js") = -1 Then
            js_file = js_file & "<script type=""text/javascript"" src=""js/swfobject_source.js""></script>" & NL
        End If

        ' The DIV id focus_<id> is the same target that flash.write fills at the end, and its
        ' width and height come from the same w and h values passed to the movie as pw and ph.
        create_code = create_code & _space_level & "     <DIV id=focus_" & a("id") & " style=""PADDING:0px;BACKGROUND:#ffffff;MARGIN:0px auto; WIDTH:" & a("w") & "px; HEIGHT: " & a("h") & "px""></DIV>" & NL
        create_code = create_code & _space_level & "     <SCRIPT language=javascript type=text/javascript>" & NL

        ' The lists are placed inside single-quoted JavaScript strings.
        create_code = create_code & _space_level & "     var titles = '" & swbtn & "';" & NL
        ' In the server-script branches these quotes wrap output tags such as <%=imgUrl%>, so the
        ' quoting applies to the text the server prints at run time.
        create_code = create_code & _space_level & "     var imgs='" & sw & "';" & NL
        create_code = create_code & _space_level & "     var urls='" & sw_link & "';" & NL
        create_code = create_code & _space_level & "     var pw = " & a("w") & ";" & NL
        create_code = create_code & _space_level & "     var ph = " & a("h") & ";" & NL
        create_code = create_code & _space_level & "     var sizes = 14;" & NL
        create_code = create_code & _space_level & "     var Times = 4000;" & NL

        create_code = create_code & _space_level & "     var umcolor = 0xFFFFFF;" & NL
        ' Each colour is emitted as a bare hex literal by joining 0x with the stripped value from
        ' the row.
        create_code = create_code & _space_level & "     var btnbg =0x" & color_bottom & ";" & NL
        create_code = create_code & _space_level & "     var txtcolor =0x" & color_word & ";" & NL
        create_code = create_code & _space_level & "     var txtoutcolor = 0x" & color_Browse & ";" & NL
        create_code = create_code & _space_level & "     var rname='slicemaker';" & NL
        create_code = create_code & _space_level & "     var rlink='http://www.slicemaker.com';" & NL

        ' The movie is focus.swf, sized pw by ph. Every value defined above is handed to it
        ' through addVariable under the same name.
        create_code = create_code & _space_level & "     var flash = new SWFObject('focus.swf', 'mymovie', pw, ph, '7', '');" & NL
        create_code = create_code & _space_level & "     flash.addParam('allowFullScreen', 'true');" & NL
        create_code = create_code & _space_level & "     flash.addParam('allowScriptAccess', 'always');" & NL
        create_code = create_code & _space_level & "     flash.addParam('quality', 'high');" & NL
        create_code = create_code & _space_level & "     flash.addParam('wmode', 'Transparent');" & NL
        create_code = create_code & _space_level & "     flash.addVariable('pw', pw);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('ph', ph);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('sizes', sizes);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('umcolor', umcolor);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('btnbg', btnbg);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('txtcolor', txtcolor);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('txtoutcolor', txtoutcolor);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('rname', rname);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('rlink', rlink);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('urls', urls);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('Times', Times);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('titles', titles);" & NL
        create_code = create_code & _space_level & "     flash.addVariable('imgs', imgs);" & NL

        ' write renders the movie into the DIV emitted above. It finds the DIV only because both
        ' use the row id in focus_<id>.
        create_code = create_code & _space_level & "     flash.write('focus_" & a("id") & "');" & NL
        create_code = create_code & _space_level & "     </SCRIPT>" & NL
        ' The result is returned by assigning to the function name. It ends with the closing
        ' script tag and NL.
        create_flash_switch_code_focus = create_code
    End Function
   

End Module
