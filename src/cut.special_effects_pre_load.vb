' Generates HTML and JavaScript text for page output: a hover dropdown widget built from one row's
' encoded settings, script tags for configured JavaScript files, and an image preload script. The
' last two read site settings from the first row of dt_system_set and share the module-level
' js_file string, appending script includes to it. js_file therefore holds every include only
' after both have run. All generated paths except raw setting lines are prefixed with
' all_path_is_absolute.
Imports System.Data
Imports System.Data.SqlClient
Imports ImageQuantization
Imports System.Security.Cryptography
Imports System.Web
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Imaging
Imports SimplePsd

Partial Public Module cut






    ''' <summary>
    ''' Returns the markup for one dropdown. It has a title div "&lt;id&gt;_content" that shows the
    ''' chosen item and a hidden, absolutely positioned "&lt;id&gt;_menu" div holding a table of
    ''' items. A script shows the menu while the pointer is over the element whose id is
    ''' Special_effects_id and hides it when the pointer leaves. Clicking an item copies its text
    ''' into the title div and hides the menu.
    ''' </summary>
    Public Function create_Special_effects_组合框(ByVal dt As DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As DataRow) As String

        ' Three extra spaces nest every emitted line one level deeper than the caller's
        ' indentation.
        _space_level = _space_level & "   "

        Dim row_title_split, border_top_color, top_hight, line_top As String, row_index As Integer
        Dim bg_color, bg_image, str_width, border_color, border_size, button_font_size, border_style As String
        Dim hr_display As Boolean
        Dim font_color, hr_bg_color, hr_bg_image, text_align, c_bg_color, c_bg_image, c_font_color, hr_height As String
        Dim h_bg_color, h_bg_image, c_h_bg_color, c_h_bg_image, display, b_display, divhr, divtr, divtd, divhr_head, divjs As String
        Dim Special_effects_id As String = ""
        ' Numeric names are qualified by the container, e.g. div_name "nav" and name "3" give
        ' "nav_3"; any other name is used unchanged as the id.
        If IsNumeric(a("name")) Then
            Special_effects_id = div_name & "_" & a("name")
        Else
            Special_effects_id = a("name")
        End If

        Dim row_title() As String, row_case() As String, divbr As String
        '------------------------------------------------------------
        divjs = ""
        ' Handler function names are built from a("id"), not from the element id, so two widgets
        ' sharing an id would declare the same function names. This script is built before the
        ' empty-content check below and is discarded when the content is empty.
        divjs = divjs & _space_level & "<script>" & NL
        divjs = divjs & _space_level & "function onmouseover_" & a("id") & "(){ $$('" & Special_effects_id & "_menu').style.display='block'; }" & NL
        divjs = divjs & _space_level & "function onmouseout_" & a("id") & "(){ $$('" & Special_effects_id & "_menu').style.display='none'; }" & NL
        divjs = divjs & _space_level & "$$(""" & Special_effects_id & """).onmouseover =onmouseover_" & a("id") & ";" & NL
        divjs = divjs & _space_level & "$$(""" & Special_effects_id & """).onmouseout =onmouseout_" & a("id") & ";" & NL
        divjs = divjs & _space_level & "</script>" & NL
        'Special_effects_content  描述格式 背景色♂背景图♂宽♂高♂边框颜色♂边框宽度♂菜单切换背景图宽♂前面小图标宽♂按钮字体大小♂按钮字体颜色♂默认是否显示1是0否♂默认文字♂默认文字颜色♂默认背景图♂默认背景颜色♂默认边框颜色♂默认边框宽度♂菜单代码～换行代码
        If a("Special_effects_content") = "" Then Return ""
        ' Fields 0 to 18 are read by position, so the content must split on ♂ into at least
        ' nineteen parts or the indexing throws.
        row_case = a("Special_effects_content").Split("♂")

        bg_color = row_case(0)   '背景颜色
        bg_image = row_case(1)   '背景图
        str_width = row_case(2)  '宽 

        hr_height = row_case(3) '高度
        border_color = row_case(4)    '边框颜色
        border_size = row_case(5)     '边框大小
        hr_bg_image = row_case(6)     '分隔线背景图
        line_top = row_case(7)        '分隔线高度
        font_color = row_case(8)   '字体颜色
        button_font_size = row_case(9)     '按钮字体大小
        If row_case(10) = "1" Then       '默认是否显示
            hr_display = True
        Else
            hr_display = False
        End If

        text_align = row_case(11) '对齐方式
        row_title_split = row_case(12)
        c_bg_color = row_case(13)  '默认背景颜色
        c_bg_image = row_case(14)      '默认背景图

        c_h_bg_color = row_case(15)  '鼠标滑动背景颜色
        c_h_bg_image = row_case(16)      '鼠标滑动背景图

        top_hight = row_case(17)    '行高
        border_top_color = row_case(18)      ' 分隔线颜色

        display = ""
        divbr = ""
        ' A height such as "120" gives the menu "height:120px;overflow:auto;", so a long list
        ' scrolls inside it; with no height the menu grows to fit.
        If hr_height <> "" Then
            divbr = "height:" & hr_height & "px;overflow:auto;"
        Else
            divbr = ""
        End If

        '判断是否需要显示菜单
        If hr_display = "1" Then
            ' Both branches start the menu hidden and place it a("h") pixels down, just below the
            ' title area of that same height. The branches differ only in bold versus normal item
            ' text.
            display = " style=""padding:1px;position:absolute;top:" & a("h") & "px;width:" & str_width & "px;" & divbr & "display:none;font-size:" & button_font_size & "px;color:" & font_color & ";font-weight:bold;background-image:url(" & bg_image & ");background-color:" & bg_color & ";border: solid " & border_color & " " & border_size & "px;"""
        Else

            display = " style=""padding:1px;position:absolute;top:" & a("h") & "px;width:" & str_width & "px;" & divbr & "display:none;font-size:" & button_font_size & "px;color:" & font_color & ";font-weight:normal;background-image:url(" & bg_image & ");background-color:" & bg_color & ";border: solid " & border_color & " " & border_size & "px;"""

        End If

        divtr = ""
        divtd = ""
        '创建行标题
        Select Case text_align
            ' Only the exact values Left, Center and Right add an align attribute; any other value
            ' leaves cell alignment at the browser default.
            Case "Left"
                divtd = " align=""left"""
            Case "Center"
                divtd = " align=""center"""
            Case "Right"
                divtd = " align=""right"""
        End Select

        ' Base item style is a pointer cursor plus the optional default background colour and
        ' image.
        b_display = "cursor:hand;cursor:pointer;"
        If c_bg_color <> "" Then
            b_display = b_display & "background-color:" & c_bg_color & ";"
        End If
        If c_bg_image <> "" Then
            b_display = b_display & "background-image:url(" & c_bg_image & ");"
        End If
        ' The hover script sets only the hover values that are filled in. The restoring script
        ' (hr_bg_color) resets only the defaults that are filled in, so a hover property with no
        ' default stays after the pointer leaves.
        h_bg_color = ""
        If c_h_bg_color <> "" Then
            h_bg_color = h_bg_color & "this.style.backgroundColor='" & c_h_bg_color & "';"

        End If
        If c_h_bg_image <> "" Then
            h_bg_color = h_bg_color & "this.style.backgroundImage ='" & c_h_bg_image & "';"

        End If
        hr_bg_color = ""
        If c_bg_color <> "" Then
            hr_bg_color = hr_bg_color & "this.style.backgroundColor='" & c_bg_color & "';;"

        End If
        If c_bg_image <> "" Then
            hr_bg_color = hr_bg_color & "this.style.backgroundImage ='" & c_bg_image & "';"

        End If

        ' Items are separated by "~". Within an item, fields split on "|" and only the first is
        ' used, both as the shown text and as the text copied on click. Empty items are skipped.
        row_title = row_title_split.Split("~")
        For row_index = 0 To row_title.Length - 1
            If row_title(row_index) <> "" Then
                row_case = row_title(row_index).Split("|")

                divtr = divtr & _space_level & "     <tr >" & NL

                divtr = divtr & _space_level & "      <td onclick=""$$('" & Special_effects_id & "_content').innerHTML='" & row_case(0) & "';$$('" & Special_effects_id & "_menu').style.display='none';"" onmouseout=""" & hr_bg_color & """ onmouseover=""" & h_bg_color & """ height=""" & top_hight & " """ & divtd & " style=""" & b_display & """>&nbsp;&nbsp;<font color=""" & font_color & """>" & row_case(0) & "</font>&nbsp;&nbsp;</td>" & NL

                divtr = divtr & _space_level & "     </tr>" & NL

                ' A separator row follows every non-empty item that is not at the last index, so a
                ' trailing "~" leaves a separator after the final visible item.
                If row_index + 1 < row_title.Length Then
                    divtr = divtr & _space_level & "      <tr >" & NL
                    ' The 1px font size and line height let the separator be thinner than a text
                    ' line; its height comes from line_top.
                    divtr = divtr & _space_level & "      <td height='" & line_top & "' style='line-height:1px;font-size:1px;background-color:" & border_top_color & ";background-image:url(" & hr_bg_image & ");'></td>" & NL
                    divtr = divtr & _space_level & "      </tr>" & NL
                End If
            End If
        Next
        '-----------------------菜单层------------------------------------
        divhr_head = "text-align:center;height:" & a("h") & "px;line-height:" & a("h") & "px;"
        ' The font size is written only when it differs from the site default in dt_system_set;
        ' otherwise the inherited size applies.
        If a("font_size").ToString <> dt_system_set.Rows(0)("font_size") Then
            divhr_head = divhr_head & "font-size:" & a("font_size") & "px;"
        End If

        If a("font_color").ToString <> "" Then
            divhr_head = divhr_head & "    color:" & a("font_color") & ";" & NL
        End If
        '------------------------标题区-------------------------------
        divhr = "" & NL
        ' Equal height and line-height of a("h") keep the single-line title vertically centred.
        divhr = divhr & _space_level & "<div id=""" & Special_effects_id & "_content"" style=""" & divhr_head & """></div>" & NL
        '------------------------内容区-------------------------------
        divhr = divhr & _space_level & "<div id=""" & Special_effects_id & "_menu"" " & display & ">" & NL
        divhr = divhr & _space_level & "  <table width=""100%"" height=""" & hr_height & """ border=""0"" cellspacing=""0"" cellpadding=""0"" align=""center"">" & NL
        divhr = divhr & divtr
        divhr = divhr & _space_level & "  </table>" & NL
        divhr = divhr & _space_level & "</div>" & NL
        ' The script follows the markup so the menu div exists when the handlers run. The element
        ' that receives the handlers is not in this markup and has to appear earlier in the page,
        ' because the lookup runs as soon as the script is parsed.
        divhr = divhr & divjs
        Return divhr

    End Function

    ''' <summary>
    ''' Appends a script tag to js_file for each non-empty line of the js_file setting. When ie6_png
    ''' is "1", it also appends an IE 6-only conditional block that loads DD_belatedPNG and applies
    ''' its fix to every element. Nothing is cleared first, so each call adds the tags again.
    ''' </summary>
    Sub create_js_pre_load_js()


        Dim pre_load_js As String = ""
        If dt_system_set.Rows(0)("js_file").ToString <> "" Then
            Dim row_case() As String, row_index As Integer
            ' Splitting on CR and then removing LF and CR from each piece handles both CRLF and
            ' bare CR endings; a piece left empty is skipped.
            row_case = dt_system_set.Rows(0)("js_file").ToString.Split(Chr(13))
            For row_index = 0 To row_case.Length - 1
                row_case(row_index) = row_case(row_index).Replace(Chr(10), "")
                row_case(row_index) = row_case(row_index).Replace(Chr(13), "")
                If row_case(row_index) <> "" Then

                    js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & row_case(row_index) & """></script>" & NL
                End If
            Next
        End If

        If dt_system_set.Rows(0)("ie6_png").ToString = "1" Then
            js_file = js_file & "<!--[if lte IE 6]>" & NL
            js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/DD_belatedPNG_0.0.8a.js""></script>" & NL
            js_file = js_file & "<script type=""text/javascript"">" & NL
            js_file = js_file & "  DD_belatedPNG.fix('*');" & NL
            js_file = js_file & "</script>" & NL
            js_file = js_file & "<![endif]-->" & NL & NL
        End If

    End Sub
    ''' <summary>
    ''' Returns a script that calls MM_preloadImages with a comma-separated list of quoted URLs. The
    ''' list holds each line of the pre_load_pics setting as written, then the image of every dt row
    ''' whose pre_load_pic is "1". It returns an empty string when nothing is listed.
    ''' </summary>
    Function create_js_pre_load_pic(ByVal dt As DataTable, ByVal div_name As String) As String


        Dim pre_load_pic As String = ""
        If dt_system_set.Rows(0)("pre_load_pics").ToString <> "" Then
            Dim row_case() As String, row_index As Integer
            row_case = dt_system_set.Rows(0)("pre_load_pics").ToString.Split(Chr(13))
            For row_index = 0 To row_case.Length - 1
                row_case(row_index) = row_case(row_index).Replace(Chr(10), "")
                row_case(row_index) = row_case(row_index).Replace(Chr(13), "")
                If row_case(row_index) <> "" Then

                    pre_load_pic = pre_load_pic & "'" & row_case(row_index) & "',"
                End If
            Next
        End If

        Dim dt_row_index As Integer
        For dt_row_index = 0 To dt.Rows.Count - 1
            If dt.Rows(dt_row_index)("pre_load_pic").ToString = "1" Then
                ' For example, div_name "head", name "5" and out_format "jpg" give
                ' all_path_is_absolute followed by "images/head/head_5.jpg".
                pre_load_pic = pre_load_pic & "'" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & dt.Rows(dt_row_index)("name").ToString & "." & out_format & "',"
            End If
        Next
        If pre_load_pic <> "" Then
            ' The gl_function.js include is added to js_file only when that name does not already
            ' appear in it, avoiding a duplicate tag.
            If js_file.IndexOf("gl_function.js") = -1 Then
                js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
            End If
            ' Every URL was written with a trailing comma, so the last character is dropped, e.g.
            ' 'a.gif','b.gif', becomes 'a.gif','b.gif'.
            pre_load_pic = "<script type=""text/javascript"">" & NL & _
                                      "<!--" & NL & _
                                      "document.onload=MM_preloadImages(" & pre_load_pic.Substring(0, pre_load_pic.Length - 1) & ");" & NL & _
                                      "//-->" & NL & _
                              "</script>" & NL
        End If
        Return pre_load_pic
    End Function

End Module
