' Turns layout rows of a DataTable into inline JavaScript for carousel-style containers that show
' a fixed number of child elements and step through them. For each row flagged is_control_move,
' create_js_move works out how many children fit from the container width and the measurements of
' a row linked to it by upid. It then emits variables and functions suffixed with the row id, so
' several carousels can share one page. The generated code captures the container's child markup
' once at load, two control elements switch the visible window, and an optional timer repeats the
' last direction. It may also append a gl_function.js script tag to the shared js_file string.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Web
Imports SimplePsd
Imports System.Windows.Forms
Imports System
Imports machine_code_Class
Imports ocr.ocr
Imports System.Data.SqlClient 'NameSpace For SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OracleClient

Partial Public Module cut


    ''' <summary>
    ''' Returns an empty string when no row has is_control_move equal to "1". Rows sharing an id
    ''' would emit functions with the same names, and the later definition would replace the earlier
    ''' one in the browser.
    ''' </summary>
    Public Function create_js_move(ByVal dt As DataTable, ByVal div_name As String)
        Dim j As Integer
        Dim dr As DataRow
        Dim x, w, pl, pr As Integer

        Dim move_div_name, control_left_name, control_right_name As String
        Dim s = ""


        j = 0
        For j = 0 To dt.Rows.Count - 1
            ' ToString turns a DBNull flag into "", so such rows are skipped like any value other
            ' than "1".
            If dt.Rows(j).Item("is_control_move").ToString = "1" Then
                dr = dt.Rows(j)
                move_div_name = dr.Item("name")
                ' A purely numeric name is prefixed with the container name, e.g. div_name "main"
                ' and name "3" give "main_3"; both control names follow the same rule.
                If IsNumeric(move_div_name) Then move_div_name = div_name & "_" & move_div_name

                control_left_name = getSubject(dt, "name", "id=" & dr.Item("is_control_left_id"))
                If IsNumeric(control_left_name) Then control_left_name = div_name & "_" & control_left_name

                control_right_name = getSubject(dt, "name", "id=" & dr.Item("is_control_right_id"))
                If IsNumeric(control_right_name) Then control_right_name = div_name & "_" & control_right_name

                ' x is the horizontal offset of the row whose upid is this row's id, measured from
                ' this row's x, and serves as spacing in the slot width below.
                x = getSubject(dt, "x", "upid=" & dr.Item("id")) - dr.Item("x")
                ' Slot width is child width plus both paddings plus the offset, e.g. w 100,
                ' paddings 5 and 5, offset 10 give 120; Convert.ToInt16 throws OverflowException
                ' outside -32768 to 32767.
                w = Convert.ToInt16(getSubject(dt, "w", "upid=" & dr.Item("id"))) + Convert.ToInt16(getSubject(dt, "padding_left", "upid=" & dr.Item("id"))) + Convert.ToInt16(getSubject(dt, "padding_right", "upid=" & dr.Item("id"))) + x

                s = s & "//move_" & dr.Item("id") & "_code_start" & NL
                s = s & "var arrayObj_" & dr.Item("id") & "= new Array();　//创建一个数组" & NL
                s = s & "var index_" & dr.Item("id") & " = 0;　//当前索引" & NL
                ' Items per screen is the container width divided by the slot width, truncated by
                ' Int, so both 600 / 120 and 650 / 120 give 5.
                s = s & "var one_count_" & dr.Item("id") & "=" & Int(dr.Item("w") / w) & ";//每屏个数" & NL
                s = s & "var move_flag_" & dr.Item("id") & "=""left"";//移动方向" & NL
                s = s & "" & NL

                s = s & "function init_" & dr.Item("id") & "(divname)" & NL
                s = s & "{" & NL
                s = s & "   " & NL
                s = s & "   var aNodeList = $$(divname).childNodes;" & NL
                s = s & "" & NL
                s = s & "   var i=0;" & NL
                s = s & "   for(i=0;i<aNodeList.length;i++){" & NL
                ' Text nodes have no outerHTML, so only element markup is stored. The array is
                ' filled once, and later moves rebuild innerHTML from it rather than from the live
                ' DOM.
                s = s & "       if(aNodeList[i].outerHTML!=undefined){" & NL
                s = s & "		  arrayObj_" & dr.Item("id") & ".push(aNodeList[i].outerHTML);" & NL
                s = s & "	   }" & NL
                s = s & "   }" & NL
                s = s & "" & NL
                s = s & "   var tmp_html="""";" & NL
                s = s & "   " & NL
                s = s & "   for(i=0;i<one_count_" & dr.Item("id") & ";i++){	   " & NL
                s = s & "	      if(i>=arrayObj_" & dr.Item("id") & ".length) break;" & NL
                s = s & "       tmp_html=tmp_html+arrayObj_" & dr.Item("id") & "[i];" & NL
                s = s & "   }" & NL
                s = s & "   " & NL
                s = s & "   $$(divname).innerHTML=tmp_html;" & NL
                s = s & "}" & NL
                s = s & "" & NL
                s = s & "function move_to_" & dr.Item("id") & "(flag,divname)" & NL
                s = s & "{" & NL
                s = s & "   var tmp_html="""";" & NL
                s = s & "   var i=0;" & NL
                s = s & "  " & NL
                s = s & "    move_flag_" & dr.Item("id") & "=flag;" & NL
                ' When every item already fits on one screen, a move only records the direction.
                s = s & "    if(one_count_" & dr.Item("id") & ">=arrayObj_" & dr.Item("id") & ".length) return;" & NL
                s = s & "	   if(flag=='right'){		  " & NL
                ' Stepping right advances the start index and wraps past the end to 0. The loop
                ' then takes one_count items, wrapping indexes that overrun; e.g. with 7 items, 3
                ' per screen and index 5, it shows items 5, 6, 0.
                s = s & "           index_" & dr.Item("id") & "=index_" & dr.Item("id") & "+1;" & NL
                s = s & "           if(index_" & dr.Item("id") & ">=arrayObj_" & dr.Item("id") & ".length) index_" & dr.Item("id") & "=0;" & NL
                s = s & "           " & NL
                s = s & "           for(i=0;i<one_count_" & dr.Item("id") & ";i++){" & NL
                s = s & "		       " & NL
                s = s & "		       if(index_" & dr.Item("id") & "+i>=arrayObj_" & dr.Item("id") & ".length){" & NL
                s = s & "			       tmp_html=tmp_html+arrayObj_" & dr.Item("id") & "[index_" & dr.Item("id") & "+i-arrayObj_" & dr.Item("id") & ".length];   " & NL
                s = s & "			   }else{" & NL
                s = s & "			       tmp_html=tmp_html+arrayObj_" & dr.Item("id") & "[index_" & dr.Item("id") & "+i];" & NL
                s = s & "			   }			  " & NL
                s = s & "		   }" & NL
                s = s & "	   }" & NL
                s = s & "	   if(flag=='left'){" & NL
                ' Stepping left moves the start back one and wraps below 0 to the last item, e.g.
                ' index 0 with 7 items becomes 6, showing 6, 0, 1.
                s = s & "	       index_" & dr.Item("id") & "=index_" & dr.Item("id") & "-1;" & NL
                s = s & "           if(index_" & dr.Item("id") & "<0) index_" & dr.Item("id") & "=arrayObj_" & dr.Item("id") & ".length-1;" & NL
                s = s & "           " & NL
                s = s & "           for(i=0;i<one_count_" & dr.Item("id") & ";i++){" & NL
                s = s & "		       " & NL
                s = s & "		      if(index_" & dr.Item("id") & "+i>=arrayObj_" & dr.Item("id") & ".length){" & NL
                s = s & "			       tmp_html=tmp_html+arrayObj_" & dr.Item("id") & "[index_" & dr.Item("id") & "+i-arrayObj_" & dr.Item("id") & ".length];   " & NL
                s = s & "			   }else{" & NL
                s = s & "			       tmp_html=tmp_html+arrayObj_" & dr.Item("id") & "[index_" & dr.Item("id") & "+i];" & NL
                s = s & "			   }			  " & NL
                s = s & "		   }" & NL
                s = s & "	   }" & NL
                s = s & " " & NL
                s = s & "" & NL
                s = s & "   $$(divname).innerHTML=tmp_html;" & NL
                s = s & "}" & NL
                s = s & "" & NL
                s = s & "" & NL


                ' The element named by is_control_left_id triggers the "right" step, and the one
                ' named by is_control_right_id triggers "left".
                s = s & "$$(""" & control_left_name & """).onclick =function(){ move_to_" & dr.Item("id") & "(""right"",""" & move_div_name & """); };  " & NL


                s = s & "$$(""" & control_right_name & """).onclick =function(){ move_to_" & dr.Item("id") & "(""left"",""" & move_div_name & """); }; " & NL

                s = s & "" & NL

                If dr.Item("is_control_move_auto").ToString = "1" Then
                    ' The timer reuses move_flag, so automatic movement follows whichever
                    ' direction was clicked last, starting with "left".
                    s = s & "var move_handler_" & dr.Item("id") & " = function(){" & NL
                    s = s & "   move_to_" & dr.Item("id") & "(move_flag_" & dr.Item("id") & ",""" & move_div_name & """);" & NL
                    s = s & "}" & NL
                    s = s & "" & NL
                    ' Appending "000" to the configured value turns seconds into milliseconds,
                    ' e.g. 3 becomes 3000.
                    s = s & "var move_timer_" & dr.Item("id") & " = setInterval( move_handler_" & dr.Item("id") & " , " & dr.Item("is_control_move_auto_time") & "000);" & NL
                End If

                s = s & "" & NL
                ' init runs after the handlers are attached, capturing the children and trimming
                ' the container to its first screen.
                s = s & "init_" & dr.Item("id") & "(""" & move_div_name & """);" & NL
                s = s & "//move_" & dr.Item("id") & "_code_end" & NL & NL
                ' The gl_function.js tag is added only when js_file lacks it and div_content
                ' contains autoSize(this, resizeimg or $$( calls.
                If js_file.IndexOf("gl_function.js") = -1 And (div_content.IndexOf("autoSize(this") <> -1 Or div_content.IndexOf("resizeimg") <> -1 Or div_content.IndexOf("$$(") <> -1) Then
                    js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
                End If
            End If
        Next
        If s <> "" Then
            ' All blocks share one script element, and the result is passed to add_word_begin_word
            ' with a five-space string.
            s = NL & "<script>" & NL & s & "</script>" & NL
            s = add_word_begin_word(s, "     ")
        End If

        Return s
    End Function


End Module
