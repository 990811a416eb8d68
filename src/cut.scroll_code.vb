' Builds the script tag that starts a Marquee scroller for one page element, using the target file
' extension from dt_system_set to choose the element id and any server-side placeholder.
' create_is_scroll_code first works out the id. When the element sits under a data source whose
' get_up_data_top_num value exceeds 1, the id gets a per-item suffix: a {i_...} token plus a
' matching replace statement added to div_static_code for static output, or an inline server
' expression for dynamic output. It then picks fixed constructor arguments from the row's
' is_scroll_style and returns the script line, indented by _space_level.
Imports System.Data.OleDb
Imports ICSharpCode.TextEditor
Partial Public Module cut
#Region "系统配置"


#End Region


#Region "幻灯片"

    ''' <summary>
    ''' dt and a are passed through to the get_up_data_* helpers, and a also supplies name, w, h and
    ''' is_scroll_style. div_name prefixes numeric names. The result is either an empty string or
    ''' exactly one script line ending in NL.
    ''' </summary>
    Public Function create_is_scroll_code(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim _div_html As String = ""
        '------------------------------------------------------
        Dim div_data_ziduan_nuisance As String = ""
        ' The CInt conversion means the helper must return something convertible to an integer.
        ' Values of 0 or 1 take the plain-id branch below.
        If CInt(get_up_data_top_num(dt, a)) > 1 Then
            ' This name is embedded in the {i_...} token, the server variable i_... and the
            ' item_... variable, so all three refer to the same data source.
            Dim up_data_source_name As String = get_up_data_source_name(dt, a)
            Dim a1_code_static As String = ""
            '此部分是选择生成静态文件
            If is_create_static = True Then
                ' Static .html/.htm output gets no suffix at all, so a1_code_static stays empty
                ' and the id ends in a bare underscore. For example, a non-numeric name "ticker"
                ' gives "ticker_".
                Select Case dt_system_set.Rows(0).Item("file_ext")
                    Case ".html", ".htm"
                    Case ".asp", ".asp(Include)"
                        ' Example: div_name "box", name "3" and source "list" give the id
                        ' "box_3_{i_list}". The line added is
                        ' item_box_list=replace(item_box_list,"{i_list}",i_list).
                        a1_code_static = "{i_" & up_data_source_name & "}"
                        Dim _code_static As String = _
                          "         item_" & div_name & "_" & up_data_source_name & _
                          "=replace(item_" & div_name & "_" & up_data_source_name & ",""{i_" & up_data_source_name & "}"",i_" & up_data_source_name & ")" & NL
                        ' Several elements under the same data source produce the identical
                        ' statement. The IndexOf check keeps it from being appended twice.
                        If div_static_code.IndexOf(_code_static) = -1 Then
                            div_static_code &= _code_static
                        End If
                    Case ".aspx", ".ascx"
                        a1_code_static = "{i_" & up_data_source_name & "}"
                        ' This is the same replacement as the ASP branch, written with .Replace
                        ' and ToString() and ending in a semicolon.
                        Dim _code_static As String = _
                         "         item_" & div_name & "_" & up_data_source_name & "=item_" & div_name & "_" & up_data_source_name & ".Replace(""{i_" & up_data_source_name & "}"",i_" & up_data_source_name & ".ToString());" & NL
                        If div_static_code.IndexOf(_code_static) = -1 Then
                            div_static_code &= _code_static
                        End If
                    Case ".php", ".php(Include)"
                        a1_code_static = "{i_" & up_data_source_name & "}"
                        ' Unlike the ASP and ASPX branches, these append without an IndexOf check
                        ' and name the variable item_<source> without div_name. Repeated calls for
                        ' the same source therefore add the line again.
                        div_static_code &= "         item_" & up_data_source_name & "=replace(item_" & up_data_source_name & ",""{i_" & up_data_source_name & "}"",i_" & up_data_source_name & ");" & NL
                    Case ".jsp", ".jsp(Include)"
                        a1_code_static = "{i_" & up_data_source_name & "}"
                        div_static_code &= "         item_" & up_data_source_name & "=replace(item_" & up_data_source_name & ",""{i_" & up_data_source_name & "}"",i_" & up_data_source_name & ");" & NL
                End Select
            Else
                ' In dynamic mode the server writes the index straight into the id attribute. For
                ' example, PHP with source "list" gives "box_3_<?php echo($i_list);?>".
                Select Case dt_system_set.Rows(0).Item("file_ext")
                    Case ".html", ".htm"
                    Case ".asp", ".asp(Include)"
                        a1_code_static = "<%=i_" & up_data_source_name & "%>"
                    Case ".aspx", ".ascx"
                        a1_code_static = "<%=i_" & up_data_source_name & "%>"
                    Case ".php", ".php(Include)"
                        a1_code_static = "<?php echo($i_" & up_data_source_name & ");?>"
                    Case ".jsp", ".jsp(Include)"
                        a1_code_static = "<%=i_" & up_data_source_name & "%>"
                End Select
            End If
            ' Non-numeric names are used as the id as they stand. Numeric names get div_name in
            ' front, so "3" under "box" becomes "box_3".
            If Not IsNumeric(a("name")) Then
                div_data_ziduan_nuisance = a("name") & "_" & a1_code_static
            Else
                div_data_ziduan_nuisance = div_name & "_" & a("name") & "_" & a1_code_static
            End If
        Else
            ' Without a repeating parent source no suffix is added. The id is just the name, or
            ' div_name_name for numeric names.
            If Not IsNumeric(a("name")) Then
                div_data_ziduan_nuisance = a("name")
            Else
                div_data_ziduan_nuisance = div_name & "_" & a("name")
            End If
        End If
        '------------------------------------------------------
        Dim song_code As String = ""
        ' Only these extensions produce a script. For any extension not listed here, the
        ' function returns an empty string. An is_scroll_style value that no Case matches also
        ' yields an empty string.
        Select Case dt_system_set.Rows(0).Item("file_ext")

            ' The text produced for each style is the same in all three extension groups. The
            ' outer Select only decides whether any script is emitted.
            Case ".asp", ".asp(Include)", ".htm", ".htm(Include)", ".html", ".html(Include)"
                ' is_scroll_style is matched as exact text, including spacing and case.
                ' "Intermittent Scrolling- left Effect" must keep its space after the hyphen to
                ' match.
                Select Case a("is_scroll_style").ToString
                    Case "Mouseover Scrolling Effect"
                        ' The id is quoted as the first Marquee argument, followed by two fixed
                        ' style values, the row's w and h, and the remaining fixed timing values.
                        ' Intermittent styles pass one extra trailing number.
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,4," & a("w") & "," & a("h") & ",20,0,3000,0);</script>" & NL
                    Case "Text Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",20,4000,500);</script>" & NL
                    Case "Text Intermittent Scrolling Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",20,4000,5000,14);</script>" & NL
                    Case "Scrolling Up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",50,4000,500);</script>" & NL
                    Case "Scrolling Down Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,1,2," & a("w") & "," & a("h") & ",50,4000,500);</script>" & NL
                    Case "Scrolling Left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,20," & a("w") & "," & a("h") & ",20,4000,5000);</script>" & NL
                    Case "Scrolling Right Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,3,10," & a("w") & "," & a("h") & ",20,4000,500);</script>" & NL
                    Case "Continuous Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",30,0,0);</script>" & NL
                    Case "Continuous Scrolling-left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,1," & a("w") & "," & a("h") & ",20,0,0);</script>" & NL
                    Case "Intermittent Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",50,4000,500,52);</script>" & NL
                    Case "Intermittent Scrolling- left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,20," & a("w") & "," & a("h") & ",20,4000,5000,152);</script>" & NL
                End Select
            ' ASPX and ASCX get their own branch, but every style string here builds the same
            ' script as the ASP/HTML group.
            Case ".aspx", ".ascx"
                Select Case a("is_scroll_style").ToString
                    Case "Mouseover Scrolling Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,4," & a("w") & "," & a("h") & ",20,0,3000,0);</script>" & NL
                    Case "Text Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",20,4000,500);</script>" & NL
                    Case "Text Intermittent Scrolling Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",20,4000,5000,14);</script>" & NL
                    Case "Scrolling Up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",50,4000,500);</script>" & NL
                    Case "Scrolling Down Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,1,2," & a("w") & "," & a("h") & ",50,4000,500);</script>" & NL
                    Case "Scrolling Left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,20," & a("w") & "," & a("h") & ",20,4000,5000);</script>" & NL
                    Case "Scrolling Right Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,3,10," & a("w") & "," & a("h") & ",20,4000,500);</script>" & NL
                    Case "Continuous Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",30,0,0);</script>" & NL
                    Case "Continuous Scrolling-left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,1," & a("w") & "," & a("h") & ",20,0,0);</script>" & NL
                    Case "Intermittent Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",50,4000,500,52);</script>" & NL
                    Case "Intermittent Scrolling- left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,20," & a("w") & "," & a("h") & ",20,4000,5000,152);</script>" & NL
                End Select

            ' PHP and JSP share one branch. The server-side part of the id was already built
            ' above, so the script text itself is the same as in the other groups.
            Case ".php", ".php(Include)", ".jsp", ".jsp(Include)"
                Select Case a("is_scroll_style").ToString

                    Case "Mouseover Scrolling Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,4," & a("w") & "," & a("h") & ",20,0,3000,0);</script>" & NL
                    Case "Text Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",20,4000,500);</script>" & NL
                    Case "Text Intermittent Scrolling Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",20,4000,5000,14);</script>" & NL
                    Case "Scrolling Up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",50,4000,500);</script>" & NL
                    Case "Scrolling Down Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,1,2," & a("w") & "," & a("h") & ",50,4000,500);</script>" & NL
                    Case "Scrolling Left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,20," & a("w") & "," & a("h") & ",20,4000,5000);</script>" & NL
                    Case "Scrolling Right Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,3,10," & a("w") & "," & a("h") & ",20,4000,500);</script>" & NL
                    Case "Continuous Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",30,0,0);</script>" & NL
                    Case "Continuous Scrolling-left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,1," & a("w") & "," & a("h") & ",20,0,0);</script>" & NL
                    Case "Intermittent Scrolling-up Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,0,1," & a("w") & "," & a("h") & ",50,4000,500,52);</script>" & NL
                    Case "Intermittent Scrolling- left Effect"
                        song_code &= _space_level & "<script> new Marquee(""" & div_data_ziduan_nuisance & """,2,20," & a("w") & "," & a("h") & ",20,4000,5000,152);</script>" & NL
                End Select
        End Select
        ' Only one is_scroll_style case can match, so song_code holds at most one script line. The
        ' caller places it after the element whose id it names.
        Return song_code
    End Function
#End Region
End Module
