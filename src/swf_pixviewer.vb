''' <summary>
''' Builds the markup that embeds the pixviewer.swf slideshow in a generated page and returns it as
''' a string for the caller to insert. create_flash_switch_code_Pixviewer is the entry point. When
''' row a fills is_swf_files, it hands off to create_flash_switch_static_pixviewer_code, which joins
''' the image paths, links and titles when the page is generated. Otherwise it picks a server
''' language from file_ext in the first row of power.dt_system_set and emits a server loop that
''' builds the same three pipe-separated lists on each request. Both paths end in a client script
''' that sizes the movie and writes an object/embed pair carrying the lists as FlashVars, with every
''' emitted line prefixed by _space_level and ended by NL.
''' </summary>
Public Class swf_pixviewer

    ''' <summary>
    ''' Returns the embed code for the slideshow described by row a. The result is an empty string
    ''' when file_ext matches no branch, when it is one of the .htm/.html variants, or when
    ''' data_table is empty in a dynamic branch. dt is only forwarded to cut.get_data_source_name
    ''' and to the static helper.
    ''' </summary>
    Public Shared Function create_flash_switch_code_Pixviewer(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim mytext As String = ""
        Dim mytext_link As String = ""
        ' This name becomes the suffix of the generated variable names (rs_<name>, dt_<name>,
        ' $r_<name>), so the emitted code depends on the surrounding page declaring its record
        ' source under the same name.
        Dim data_source_name As String = cut.get_data_source_name(dt, a)

        ' The leading "#" is removed because the emitted bgcolor attributes add it back, so
        ' "#ffffff" and "ffffff" both end up as "#ffffff".
        Dim s_bgcolor As String = a("is_swf_switch_bg_color").replace("#", "")
        Dim s_color As String = a("is_swf_switch_color").replace("#", "")
        Dim s_button_color As String = a("is_swf_switch_button_color").replace("#", "")
        ' This is the height reserved for the caption strip: 20 when is_swf_show_title is "1",
        ' otherwise 0. It is subtracted from the picture height and emitted as text_height, so the
        ' total movie height is unchanged.
        Dim title_height As Integer = 0
        Dim t_height As String = ""

        t_height = "|0:控制栏显示参数"
        If a("is_swf_show_title") = "1" Then
            title_height = 20
            t_height = "|1:控制栏显示参数"
        End If

        '如果静态取值的话
        If a("is_swf_files").ToString <> "" Then

            ' A non-empty is_swf_files means a fixed list of files, so no server code is generated
            ' and none of the language branches below run.
            mytext = create_flash_switch_static_pixviewer_code(dt, _space_level, a("is_swf_files"), a("w"), a("h"), a)
        Else
            '动态SWF
            Dim file_ext = power.dt_system_set.Rows(0)("file_ext")
            ' file_ext must match one of these strings exactly, including the "(Include)" suffix
            ' variants. The HTML branch is empty, so for those page types the method returns an
            ' empty string.
            If file_ext = ".htm" _
                OrElse file_ext = ".html" _
                OrElse file_ext = ".htm(Include)" _
                OrElse file_ext = ".html(Include)" Then

            ElseIf file_ext = ".asp" _
                OrElse file_ext = ".asp(Include)" Then
                ' The ASP branch emits VBScript, and only when a data table is configured. Without
                ' one, nothing at all is produced for this slideshow.
                If (a("data_table").ToString <> "") Then
                    ' The emitted block walks rs_<source> from its current position to EOF.
                    ' imgUrl, imgtext and imgLink are only assigned inside the "if not eof" guard,
                    ' and they are not declared here.
                    mytext = mytext + _space_level + "     <%" + NL
                    mytext = mytext + _space_level + "     if not rs_" & data_source_name & ".eof then" + NL
                    mytext = mytext + _space_level + "         imgUrl=""""" + NL
                    mytext = mytext + _space_level + "         imgtext=""""" + NL
                    mytext = mytext + _space_level + "         imgLink=""""" + NL
                    mytext = mytext + _space_level + "         do while not rs_" & data_source_name & ".eof" + NL
                    ' Rows with an empty image field are skipped as a whole. Each kept row adds
                    ' exactly one entry to each of the three lists, so positions stay aligned
                    ' across pics, links and texts.
                    mytext = mytext + _space_level + "        	  if rs_" & data_source_name & "(""" & a("img_field") & """) <> """" then" + NL
                    ' upload_path is prefixed literally to the stored file name. For example,
                    ' upload_path "upload/" and a field value "a.jpg" append "upload/a.jpg|".
                    mytext = mytext + _space_level + "     	         imgUrl = imgUrl & """ & a("upload_path") & """ & rs_" & data_source_name & "(""" & a("img_field") & """) & ""|""" + NL
                    ' Appending "" turns a Null title into an empty string. Double quotes are
                    ' removed because the list is later placed inside the JavaScript literal
                    ' texts="...", where a quote would end the string.
                    mytext = mytext + _space_level + "     	         imgtext = imgtext & Replace(rs_" & data_source_name & "(""" & a("template_item_field_title") & """) & """", """""""", """") & ""|""" + NL
                    ' When data_link is set, it becomes the link prefix. If it already has a "?",
                    ' its "&" characters become "%26" and the id parameter is joined with "%26":
                    ' "show.asp?c=1" with id field "id" gives "show.asp?c=1%26id=" followed by the
                    ' link field. FlashVars uses raw "&" to separate its variables.
                    If a("data_link").ToString <> "" Then
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            mytext_link = """" & a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """ & rs_" & data_source_name & "(""" & a("link_field") & """)"
                        Else
                            ' Without a "?", the id parameter starts the query, for example
                            ' "show.asp?id=" followed by the row's link field.
                            mytext_link = """" & a("data_link") & "?" & a("template_item_field_id") & "=" & """ & rs_" & data_source_name & "(""" & a("link_field") & """)"
                        End If
                    Else
                        ' With no data_link, the row's link field value is used directly. The "&"
                        ' replacement here applies to the field name written into the code, not to
                        ' the value read at run time.
                        mytext_link = "rs_" & data_source_name & "(""" & a("link_field").ToString.Replace("&", "%26") & """)"
                    End If
                    mytext = mytext + _space_level + "     	         imgLink = imgLink & " & mytext_link & " & ""|""" + NL
                    mytext = mytext + _space_level + "     	      end if" + NL
                    ' Without movenext, the emitted loop would never reach EOF.
                    mytext = mytext + _space_level + "            rs_" & data_source_name & ".movenext" + NL
                    mytext = mytext + _space_level + "         loop" + NL
                    ' Each list is trimmed of the "|" added after its last entry, so
                    ' "a.jpg|b.jpg|" becomes "a.jpg|b.jpg". The emptiness test keeps Left from
                    ' receiving a negative length when no row was kept.
                    mytext = mytext + _space_level + "         if imgUrl<>"""" then imgUrl = left(imgUrl,len(imgUrl) - 1)" + NL
                    mytext = mytext + _space_level + "         if imgtext<>"""" then imgtext =left(imgtext,len(imgtext) - 1)" + NL
                    mytext = mytext + _space_level + "         if imgLink<>"""" then  imgLink = left(imgLink,len(imgLink) - 1)" + NL
                    mytext = mytext + _space_level + "     " + NL
                    mytext = mytext + _space_level + "     end if" + NL
                    mytext = mytext + _space_level + "     %>" + NL

                    ' From here on the output is client-side JavaScript that reads the
                    ' server-built lists through inline <%= %> output.
                    mytext = mytext + _space_level + "     <script type=""text/javascript"" charset=""gb2312"">" + NL


                    ' With a border, the picture area shrinks by twice border_width on each axis.
                    ' For w 300, h 200, border 5 and titles on: focus_width 290, focus_height 190
                    ' - 20 = 170, text_height 20, swf_height 190. w, h and border_width must be
                    ' numeric text, or the conversions throw.
                    If (a("border_width").ToString <> "") And (a("border_width").ToString <> "0") Then
                        mytext = mytext + (_space_level + "     var focus_width=") & a("w") - a("border_width") * 2 & ";" + NL
                        mytext = mytext + _space_level + "     var focus_height=" & (Integer.Parse(a("h") - a("border_width") * 2)) - title_height & ";" + NL
                    Else
                        mytext = mytext + (_space_level + "     var focus_width=") & a("w") & ";" + NL
                        mytext = mytext + _space_level + "     var focus_height=" & Integer.Parse(a("h")) - title_height & ";" + NL
                    End If
                    ' text_height equals title_height, so swf_height = focus_height + text_height
                    ' gives back h minus the borders (190 in the example above).
                    mytext = mytext & _space_level & "     var text_height=" & title_height & NL

                    mytext = mytext + _space_level + "     var swf_height = focus_height+text_height" + NL
                    mytext = mytext + _space_level + "     " + NL

                    ' The three lists are spliced into JavaScript string literals. Entries are
                    ' separated by "|" and matched by position.
                    mytext = mytext + _space_level + "     var pics=""<%=imgUrl%>""" + NL
                    mytext = mytext + _space_level + "     var links=""<%=imgLink%>""" + NL
                    mytext = mytext + _space_level + "     var texts=""<%=imgtext%>""" + NL

                    ' An object element with a classid and an embed element are both written with
                    ' the same size and FlashVars. Any change to one needs the same change in the
                    ' other.
                    mytext = mytext + _space_level + "     document.write('<object classid=""clsid:d27cdb6e-ae6d-11cf-96b8-444553540000"" codebase=""http://fpdownload.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=6,0,0,0"" width=""'+ focus_width +'"" height=""'+ swf_height +'"">'); " + NL
                    mytext = mytext & _space_level & "     document.write('<param name=""allowScriptAccess"" value=""sameDomain""><param name=""movie"" value=""pixviewer.swf""><param name=""quality"" value=""high""><param name=""bgcolor"" value=""#" & s_bgcolor & """>'); " & NL
                    mytext = mytext + _space_level + "     document.write('<param name=""menu"" value=""false""><param name=wmode value=""opaque"">'); " + NL
                    ' borderwidth and borderheight carry the picture area, and textheight carries
                    ' the caption strip, alongside the three lists.
                    mytext = mytext + _space_level + "     document.write('<param name=""FlashVars"" value=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<embed src=""pixviewer.swf"" wmode=""opaque"" FlashVars=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"" menu=""false"" bgcolor=""#" & s_bgcolor & """ quality=""high"" width=""'+ focus_width +'"" height=""'+ swf_height +'"" allowScriptAccess=""sameDomain"" type=""application/x-shockwave-flash"" pluginspage=""http://www.macromedia.com/go/getflashplayer"" />'); document.write('</object>');" + NL
                    mytext = mytext + _space_level + "     </script>" + NL
                End If
            ElseIf file_ext = ".aspx" _
                OrElse file_ext = ".ascx" Then
                ' The ASPX/ASCX branch emits C# inside <% %>. It assigns imgUrl, imgtext, imgLink
                ' and the loop counter i without declaring them, so the page must already declare
                ' them.
                If (a("data_table").ToString <> "") Then
                    mytext = mytext + _space_level + "     <%" + NL
                    mytext = mytext + _space_level + "     if (dt_" & data_source_name & ".Rows.Count > 0)" + NL
                    mytext = mytext + _space_level + "     {" + NL
                    mytext = mytext + _space_level + "         imgUrl="""";" + NL
                    mytext = mytext + _space_level + "         imgtext="""";" + NL
                    mytext = mytext + _space_level + "         imgLink="""";" + NL
                    ' Rows are read by index from dt_<source>, so the whole table is walked
                    ' regardless of any cursor position.
                    mytext = mytext + _space_level + "         for (i = 0; i < dt_" & data_source_name & ".Rows.Count; i++)" + NL
                    mytext = mytext + _space_level + "         {" + NL
                    mytext = mytext + _space_level + "         " + NL
                    ' Rows whose image cell is null are skipped, which keeps the three lists the
                    ' same length.
                    mytext = mytext + _space_level + "        	  if (dt_" & data_source_name & ".Rows[i][""" & a("img_field") & """] != null)" + NL
                    mytext = mytext + _space_level + "     	      {" + NL
                    mytext = mytext + _space_level + "     	         imgUrl = imgUrl + """ & a("upload_path") & """ + dt_" & data_source_name & ".Rows[i][""" & a("img_field") & """] + ""|"";" + NL
                    ' Double quotes are stripped from titles for the same reason as in the ASP
                    ' branch: the text ends up inside a JavaScript string literal.
                    mytext = mytext + _space_level + "     	         imgtext = imgtext + dt_" & data_source_name & ".Rows[i][""" & a("template_item_field_title") & """].ToString().Replace(""\"""","""") + ""|"";" + NL
                    If a("data_link").ToString <> "" Then
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            ' The link rules match the ASP branch, with "+" concatenation and
                            ' Rows[i] indexing in place of the recordset field.
                            mytext_link = """" & a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """+dt_" & data_source_name & ".Rows[i][""" & a("link_field") & """]"
                        Else
                            mytext_link = """" & a("data_link") & "?" & a("template_item_field_id") & "=" & """+dt_" & data_source_name & ".Rows[i][""" & a("link_field") & """]"
                        End If
                    Else
                        mytext_link = "dt_" & data_source_name & ".Rows[i][""" & a("link_field").ToString.Replace("&", "%26") & """]"
                    End If
                    mytext = mytext + _space_level + "     	         imgLink = imgLink + " & mytext_link & " + ""|"";" + NL
                    mytext = mytext + _space_level + "     	      }" + NL
                    mytext = mytext + _space_level + "         }" + NL
                    mytext = mytext + _space_level + "     " + NL
                    ' Each list is trimmed of its trailing "|". These lines run only inside the
                    ' Rows.Count > 0 block.
                    mytext = mytext + _space_level + "         imgUrl = imgUrl.Substring(0, imgUrl.Length - 1);" + NL
                    mytext = mytext + _space_level + "         imgtext =imgtext.Substring(0, imgtext.Length - 1);" + NL
                    mytext = mytext + _space_level + "         imgLink = imgLink.Substring(0, imgLink.Length - 1);" + NL
                    mytext = mytext + _space_level + "     " + NL
                    mytext = mytext + _space_level + "     }" + NL
                    mytext = mytext + _space_level + "     %>" + NL

                    mytext = mytext + _space_level + "     <script type=""text/javascript"" charset=""gb2312"">" + NL


                    ' In this branch the sizing reads only w and h, and the caption strip is fixed
                    ' at 20. For h 200: focus_height 180, text_height 20, swf_height 200.
                    mytext = mytext + (_space_level + "     var focus_width=") & a("w") & ";" + NL
                    mytext = mytext & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - 20 & ";" + NL
                    mytext = mytext + _space_level + "     var text_height=20" + NL

                    mytext = mytext + _space_level + "     var swf_height = focus_height+text_height" + NL
                    mytext = mytext + _space_level + "     " + NL

                    mytext = mytext + _space_level + "     var pics=""<%=imgUrl%>""" + NL
                    mytext = mytext + _space_level + "     var links=""<%=imgLink%>""" + NL
                    mytext = mytext + _space_level + "     var texts=""<%=imgtext%>""" + NL

                    mytext = mytext + _space_level + "     document.write('<object classid=""clsid:d27cdb6e-ae6d-11cf-96b8-444553540000"" codebase=""http://fpdownload.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=6,0,0,0"" width=""'+ focus_width +'"" height=""'+ swf_height +'"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""allowScriptAccess"" value=""sameDomain""><param name=""movie"" value=""pixviewer.swf""><param name=""quality"" value=""high""><param name=""bgcolor"" value=""#" & s_bgcolor & """>'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""menu"" value=""false""><param name=wmode value=""opaque"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""FlashVars"" value=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<embed src=""pixviewer.swf"" wmode=""opaque"" FlashVars=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"" menu=""false"" bgcolor=""#" & s_bgcolor & """ quality=""high"" width=""'+ focus_width +'"" height=""'+ swf_height +'"" allowScriptAccess=""sameDomain"" type=""application/x-shockwave-flash"" pluginspage=""http://www.macromedia.com/go/getflashplayer"" />'); document.write('</object>');" + NL


                    mytext = mytext + _space_level + "     </script>" + NL
                End If
            ElseIf file_ext = ".php" _
                OrElse file_ext = ".php(Include)" Then
                ' The PHP branch pulls rows with $db->fetch_row from $result_<name>, where <name>
                ' is a("name"), while the row variable uses the data source name. The page must
                ' provide both $db and that result set.
                If (a("data_table").ToString <> "") Then
                    mytext = mytext + _space_level + "     <?" + NL
                    mytext = mytext + _space_level + "         $imgUrl="""";" + NL
                    mytext = mytext + _space_level + "         $imgtext="""";" + NL
                    mytext = mytext + _space_level + "         $imgLink="""";" + NL
                    mytext = mytext + _space_level + "         while($r_" & data_source_name & "=$db->fetch_row($result_" & a("name") & ")){" + NL
                    ' Rows with an empty image field are skipped, keeping the three lists aligned.
                    mytext = mytext + _space_level + "        	  if($r_" & data_source_name & "[""" & a("img_field") & """] != """"){" + NL
                    mytext = mytext + _space_level + "     	         $imgUrl = $imgUrl . """ & a("upload_path") & """ . $r_" & data_source_name & "[""" & a("img_field") & """] . ""|"";" + NL
                    ' str_replace removes double quotes from the title before it is placed in the
                    ' JavaScript literal.
                    mytext = mytext + _space_level + "     	         $imgtext = $imgtext . str_replace('""', '', $r_" & data_source_name & "[""" & a("template_item_field_title") & """]) . ""|"";" + NL

                    If a("data_link").ToString <> "" Then
                        If a("data_link").ToString.IndexOf("?") <> -1 Then
                            ' The link rules match the other branches, using PHP's "."
                            ' concatenation.
                            mytext_link = """" & a("data_link").ToString.Replace("&", "%26") & "%26" & a("template_item_field_id") & "=" & """ . $r_" & data_source_name & "[""" & a("link_field") & """]"
                        Else
                            mytext_link = """" & a("data_link") & "?" & a("template_item_field_id") & "=" & """ . $r_" & data_source_name & "[""" & a("link_field") & """]"
                        End If
                    Else
                        mytext_link = "$r_" & data_source_name & "[""" & a("link_field").ToString.Replace("&", "%26") & """]"
                    End If
                    mytext = mytext + _space_level + "     	         $imgLink = $imgLink . " & mytext_link & " . ""|"";" + NL
                    mytext = mytext + _space_level + "     	      }" + NL
                    mytext = mytext + _space_level + "         }" + NL
                    ' The trailing "|" is cut from each list with substr, one character shorter
                    ' than its length.
                    mytext = mytext + _space_level + "         $imgUrl = substr($imgUrl,0,strlen($imgUrl) - 1);" + NL
                    mytext = mytext + _space_level + "         $imgtext =substr($imgtext,0,strlen($imgtext) - 1);" + NL
                    mytext = mytext + _space_level + "         $imgLink = substr($imgLink,0,strlen($imgLink) - 1);" + NL
                    mytext = mytext + _space_level + "     " + NL
                    mytext = mytext + _space_level + "     ?>" + NL


                    mytext = mytext + _space_level + "     <script type=""text/javascript"" charset=""gb2312"">" + NL


                    ' As in the ASPX branch, sizing uses w and h with a fixed 20-pixel caption
                    ' strip.
                    mytext = mytext + (_space_level + "     var focus_width=") & a("w") & ";" + NL
                    mytext = mytext & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - 20 & ";" + NL
                    mytext = mytext + _space_level + "     var text_height=20" + NL

                    mytext = mytext + _space_level + "     var swf_height = focus_height+text_height" + NL
                    mytext = mytext + _space_level + "     " + NL

                    ' <?= ?> prints the PHP lists into the JavaScript literals.
                    mytext = mytext + _space_level + "     var pics=""<?=$imgUrl?>""" + NL
                    mytext = mytext + _space_level + "     var links=""<?=$imgLink?>""" + NL
                    mytext = mytext + _space_level + "     var texts=""<?=$imgtext?>""" + NL

                    mytext = mytext + _space_level + "     document.write('<object classid=""clsid:d27cdb6e-ae6d-11cf-96b8-444553540000"" codebase=""http://fpdownload.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=6,0,0,0"" width=""'+ focus_width +'"" height=""'+ swf_height +'"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""allowScriptAccess"" value=""sameDomain""><param name=""movie"" value=""pixviewer.swf""><param name=""quality"" value=""high""><param name=""bgcolor"" value=""#" & s_bgcolor & """>'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""menu"" value=""false""><param name=wmode value=""opaque"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""FlashVars"" value=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<embed src=""pixviewer.swf"" wmode=""opaque"" FlashVars=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"" menu=""false"" bgcolor=""#" & s_bgcolor & """ quality=""high"" width=""'+ focus_width +'"" height=""'+ swf_height +'"" allowScriptAccess=""sameDomain"" type=""application/x-shockwave-flash"" pluginspage=""http://www.macromedia.com/go/getflashplayer"" />'); document.write('</object>');" + NL

                    mytext = mytext + _space_level + "     </script>" + NL
                End If
            ElseIf file_ext = ".jsp" _
                OrElse file_ext = ".jsp(Include)" Then
                ' The JSP branch declares its own list variables, suffixed with a("name"), so each
                ' slideshow on the page gets separate variables.
                If (a("data_table").ToString <> "") Then
                    mytext = mytext + _space_level + "     <%" + NL
                    mytext = mytext + _space_level + "     String imgUrl_" & a("name") & " = """";" + NL
                    mytext = mytext + _space_level + "     String imgtext_" & a("name") & " = """";" + NL
                    mytext = mytext + _space_level + "     String imgLink_" & a("name") & " = """";" + NL
                    mytext = mytext + _space_level + "     while (rs_" & cut.get_data_source_name(dt, a) & ".next()) {" + NL
                    ' A row counts only when its image field is neither null nor empty.
                    mytext = mytext + _space_level + "        	  if (rs_" & cut.get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """) != null && !rs_" & cut.get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """).equals("""")) {" + NL
                    mytext = mytext + _space_level + "     	         imgUrl_" & a("name") & " += """ & a("upload_path") & """ + rs_" & cut.get_data_source_name(dt, a) & ".getString(""" & a("img_field") & """) + ""|"";" + NL
                    ' In this branch the link is the raw link_field value. data_link and
                    ' template_item_field_id are not used.
                    mytext = mytext + _space_level + "     	         imgtext_" & a("name") & " += rs_" & cut.get_data_source_name(dt, a) & ".getString(""" & a("template_item_field_title") & """) + ""|"";" + NL
                    mytext = mytext + _space_level + "     	         imgLink_" & a("name") & " += rs_" & cut.get_data_source_name(dt, a) & ".getString(""" & a("link_field").ToString.Replace("&", "%26") & """) + ""|"";" + NL
                    mytext = mytext + _space_level + "     	      }" + NL
                    mytext = mytext + _space_level + "         }" + NL
                    ' All three lists grow together, so checking only imgUrl's length is enough to
                    ' guard all three trims.
                    mytext = mytext + _space_level + "         if (imgUrl_" & a("name") & ".length() > 0) {" + NL
                    mytext = mytext + _space_level + "         imgUrl_" & a("name") & " = imgUrl_" & a("name") & ".substring(0, imgUrl_" & a("name") & ".length() - 1);" + NL
                    mytext = mytext + _space_level + "         imgtext_" & a("name") & " = imgtext_" & a("name") & ".substring(0, imgtext_" & a("name") & ".length() - 1);" + NL
                    mytext = mytext + _space_level + "         imgLink_" & a("name") & " = imgLink_" & a("name") & ".substring(0, imgLink_" & a("name") & ".length() - 1);" + NL
                    mytext = mytext + _space_level + "     " + NL
                    mytext = mytext + _space_level + "     }" + NL
                    mytext = mytext + _space_level + "     %>" + NL

                    mytext = mytext + _space_level + "     <script type=""text/javascript"" charset=""gb2312"">" + NL

                    ' Sizing uses w and h with a fixed 20-pixel caption strip, as in the ASPX and
                    ' PHP branches.
                    mytext = mytext + (_space_level + "     var focus_width=") & a("w") & ";" + NL
                    mytext = mytext & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - 20 & ";" + NL
                    mytext = mytext + _space_level + "     var text_height=20" + NL

                    mytext = mytext + _space_level + "     var swf_height = focus_height+text_height" + NL
                    mytext = mytext + _space_level + "     " + NL

                    ' The JSP expressions print the name-suffixed variables into the JavaScript
                    ' literals.
                    mytext = mytext + _space_level + "     var pics=""<%=imgUrl_" & a("name") & "%>""" + NL
                    mytext = mytext + _space_level + "     var links=""<%=imgLink_" & a("name") & "%>""" + NL
                    mytext = mytext + _space_level + "     var texts=""<%=imgtext_" & a("name") & "%>""" + NL

                    mytext = mytext + _space_level + "     document.write('<object classid=""clsid:d27cdb6e-ae6d-11cf-96b8-444553540000"" codebase=""http://fpdownload.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=6,0,0,0"" width=""'+ focus_width +'"" height=""'+ swf_height +'"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""allowScriptAccess"" value=""sameDomain""><param name=""movie"" value=""pixviewer.swf""><param name=""quality"" value=""high""><param name=""bgcolor"" value=""#" & s_bgcolor & """>'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""menu"" value=""false""><param name=wmode value=""opaque"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<param name=""FlashVars"" value=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"">'); " + NL
                    mytext = mytext + _space_level + "     document.write('<embed src=""pixviewer.swf"" wmode=""opaque"" FlashVars=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"" menu=""false"" bgcolor=""#" & s_bgcolor & """ quality=""high"" width=""'+ focus_width +'"" height=""'+ swf_height +'"" allowScriptAccess=""sameDomain"" type=""application/x-shockwave-flash"" pluginspage=""http://www.macromedia.com/go/getflashplayer"" />'); document.write('</object>');" + NL

                    mytext = mytext + _space_level + "     </script>" + NL
                End If
            End If
        End If

        ' The result is empty when no branch produced output.
        Return mytext

    End Function

    ''' <summary>
    ''' Builds the same client script from a fixed list instead of a data source. is_swf_files is
    ''' comma-separated, and each entry is either a bare path or "title|link|path". Sizing reads
    ''' a("w") and a("h") directly.
    ''' </summary>
    Public Shared Function create_flash_switch_static_pixviewer_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal is_swf_files As String, ByVal w As String, ByVal h As String, ByVal a As DataRow) As String
        Dim s_bgcolor As String = a("is_swf_switch_bg_color").replace("#", "")
        Dim s_color As String = a("is_swf_switch_color").replace("#", "")
        Dim mytext As String = ""

        Dim i As Integer
        Dim img_url_files As String
        Dim file_string_array() As String
        Dim the_pic_array() As String
        Dim the_path As String
        Dim the_pic_url As String
        Dim the_pic_href As String
        Dim img_url As String = ""
        Dim img_href As String = ""
        Dim img_title As String = ""

        ' Empty items, such as one after a trailing comma, are skipped by the test below.
        file_string_array = is_swf_files.Split(",")
        For i = 0 To file_string_array.Length - 1
            If file_string_array(i) <> "" Then
                the_pic_array = file_string_array(i).Split("|")
                ' A one-part entry is the path itself; otherwise the path is the third part. An
                ' entry with exactly two parts has no index 2, so it raises an index error.
                If the_pic_array.Length = 1 Then
                    the_path = file_string_array(i)
                Else
                    the_path = the_pic_array(2)
                End If
                the_pic_url = the_path.Replace(site_path + "\", "")
                the_pic_url = the_pic_url.Replace("\", "/")
                ' A bare path still appends an empty link and an empty title, keeping positions
                ' aligned. Two bare entries give pics "a.jpg|b.jpg", links "|" and texts "|".
                If the_pic_array.Length = 1 Then
                    img_url = img_url + the_pic_url + "|"
                    img_href = img_href + "|"
                    img_title = img_title + "|"
                Else
                    img_url = img_url + (the_pic_url & "|")
                    img_href = img_href & the_pic_array(1) & "|"
                    img_title = img_title & the_pic_array(0) & "|"
                End If

            End If
        Next

        ' The trailing "|" is removed from each list only when the list is non-empty, so input
        ' with no usable entries leaves all three empty. A single bare entry's link list "|" trims
        ' to "".
        If img_url <> "" Then
            img_url = img_url.Substring(0, img_url.Length - 1)
        End If
        If img_href <> "" Then
            img_href = img_href.Substring(0, img_href.Length - 1)
        End If
        If img_title <> "" Then
            img_title = img_title.Substring(0, img_title.Length - 1)
        End If

        mytext = mytext + _space_level + "     <script type=""text/javascript"" charset=""gb2312"">" + NL

        Dim title_height As Integer = 0
        ' The caption strip is 20 when is_swf_show_title is "1", otherwise 0, the same rule as in
        ' the entry method.
        If a("is_swf_show_title") = "1" Then
            title_height = 20
        End If

        ' Same border arithmetic as the ASP branch. For w 300, h 200, border 5 and titles off:
        ' focus_width 290, focus_height 190, swf_height 190.
        If (a("border_width").ToString <> "") And (a("border_width").ToString <> "0") Then
            mytext = mytext + (_space_level + "     var focus_width=") & a("w") - a("border_width") * 2 & ";" + NL
            mytext = mytext + _space_level + "     var focus_height=" & (Integer.Parse(a("h") - a("border_width") * 2)) - title_height & ";" + NL
        Else
            mytext = mytext + (_space_level + "     var focus_width=") & a("w") & ";" + NL
            mytext = mytext + _space_level + "     var focus_height=" & Integer.Parse(a("h")) - title_height & ";" + NL
        End If
        mytext = mytext + _space_level + "      var text_height=" & title_height & NL

        mytext = mytext + _space_level + "      var swf_height = focus_height+text_height" + NL
        mytext = mytext + _space_level + "     " + NL

        ' The lists are written into the script as literal strings when the page is generated, so
        ' later changes to the files need the page to be generated again.
        mytext = mytext + _space_level + "     var pics=""" & img_url & """;" + NL
        mytext = mytext + _space_level + "     var links=""" & img_href & """;" + NL
        mytext = mytext + _space_level + "     var texts=""" & img_title & """;" + NL
        mytext = mytext + _space_level + "     " + NL

        ' The object/embed pair is identical to the dynamic branches apart from where the lists
        ' come from.
        mytext = mytext + _space_level + "     document.write('<object classid=""clsid:d27cdb6e-ae6d-11cf-96b8-444553540000"" codebase=""http://fpdownload.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=6,0,0,0"" width=""'+ focus_width +'"" height=""'+ swf_height +'"">'); " + NL
        mytext = mytext + _space_level + "     document.write('<param name=""allowScriptAccess"" value=""sameDomain""><param name=""movie"" value=""pixviewer.swf""><param name=""quality"" value=""high""><param name=""bgcolor"" value=""#" & s_bgcolor & """>'); " + NL
        mytext = mytext + _space_level + "     document.write('<param name=""menu"" value=""false""><param name=wmode value=""opaque"">'); " + NL
        mytext = mytext + _space_level + "     document.write('<param name=""FlashVars"" value=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"">'); " + NL
        mytext = mytext + _space_level + "     document.write('<embed src=""pixviewer.swf"" wmode=""opaque"" FlashVars=""pics='+pics+'&links='+links+'&texts='+texts+'&borderwidth='+focus_width+'&borderheight='+focus_height+'&textheight='+text_height+'"" menu=""false"" bgcolor=""#" & s_bgcolor & """ quality=""high"" width=""'+ focus_width +'"" height=""'+ swf_height +'"" allowScriptAccess=""sameDomain"" type=""application/x-shockwave-flash"" pluginspage=""http://www.macromedia.com/go/getflashplayer"" />'); document.write('</object>');" + NL
        mytext = mytext + _space_level + "     </script>" + NL

        Return mytext
    End Function
End Class
