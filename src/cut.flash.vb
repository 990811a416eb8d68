' Builds HTML and JavaScript text for putting Flash content on a page, with the settings read from
' a DataRow. create_flash writes an object element with a nested embed element, both sized from
' the row's w and h. create_flash_switch_static_code turns a comma-separated list of image entries
' into three pipe-joined strings, writes size variables, then appends the output of
' create_flash_switch_js_Bcastr3 inside one script block. Every emitted line starts with
' _space_level for indentation and ends with NL.
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.text
Imports System.io
Partial Public Module cut
    Public Function create_flash(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        Dim v_content As String = ""
        Dim wmode As String = ""
        ' Only the exact value "1" gives transparent mode; every other value falls back to opaque.
        If a("is_flash_transparent") = "1" Then
            wmode = "transparent"
        Else
            wmode = "opaque"
        End If
        v_content = v_content & _space_level & NL
        ' The object params and the embed attributes repeat the same file, size and wmode, so
        ' whichever element the browser uses renders the same way.
        v_content = v_content & _space_level & "     <object classid=""clsid:D27CDB6E-AE6D-11cf-96B8-444553540000"" codebase=""http://download.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=9,0,28,0"" width=""" & a("w") & """ height=""" & a("h") & """>" & NL
        v_content = v_content & _space_level & "     <param name=""movie"" value=""" & a("is_flash_file") & """ />" & NL
        v_content = v_content & _space_level & "     <param name=""quality"" value=""high"" />" & NL
        v_content = v_content & _space_level & "     <param name=""wmode"" value=""" & wmode & """ />" & NL
        v_content = v_content & _space_level & "     <embed src=""" & a("is_flash_file") & """ quality=""high"" wmode=""" & wmode & """ pluginspage=""http://www.adobe.com/shockwave/download/download.cgi?P1_Prod_Version=ShockwaveFlash"" type=""application/x-shockwave-flash"" width=""" & a("w") & """ height=""" & a("h") & """></embed>" & NL
        v_content = v_content & _space_level & "     </object>" & NL

        Return v_content
    End Function
    Public Function create_flash_switch_static_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal is_swf_files As String, _
                                                    ByVal w As String, ByVal h As String, _
                                                    ByVal a As DataRow) As String
        ' The '#' is stripped so the colours reach the generated script without it.
        Dim is_swf_switch_bg_color As String = a("is_swf_switch_bg_color").replace("#", "")
        Dim is_swf_switch_color As String = a("is_swf_switch_color").replace("#", "")
        Dim is_swf_switch_button_color As String = a("is_swf_switch_button_color").replace("#", "")

        Dim i As Integer
        Dim str_content As String = ""
        Dim is_swf_files_array() As String

        Dim src_file_temp As String = ""
        Dim text_file_temp As String = ""
        Dim link_file_temp As String = ""
        ' Empty entries are skipped. A one-part entry is a bare path; otherwise the parts are
        ' text|link|path. For example, "A|/x|C:\site\img\1.jpg" with site_path "C:\site" gives
        ' pics "img/1.jpg", links "/x" and texts "A".
        is_swf_files_array = is_swf_files.Split(",")
        For i = 0 To is_swf_files_array.Length - 1
            If is_swf_files_array(i) <> "" Then
                Dim arr() As String = is_swf_files_array(i).Split("|")
                Dim temp_str As String
                If arr.Length = 1 Then
                    temp_str = is_swf_files_array(i)
                Else
                    temp_str = arr(2)
                End If
                ' Removing the site_path prefix and turning backslashes into slashes makes the
                ' path relative to the site root.
                Dim before_file_temp As String = temp_str.Replace(site_path & "\", "")
                before_file_temp = before_file_temp.Replace("\", "/")
                ' Bare paths still add an empty slot to links and texts, so all three lists stay
                ' index-aligned.
                If arr.Length = 1 Then
                    src_file_temp = src_file_temp & before_file_temp & "|"
                    link_file_temp = link_file_temp & "|"
                    text_file_temp = text_file_temp & "|"
                Else
                    src_file_temp = src_file_temp & before_file_temp & "|"
                    link_file_temp = link_file_temp & arr(1) & "|"
                    text_file_temp = text_file_temp & arr(0) & "|"
                End If
            End If
        Next
        ' This drops the trailing separator, so "a.jpg|b.jpg|" becomes "a.jpg|b.jpg".
        If (src_file_temp <> "") Then
            src_file_temp = src_file_temp.Substring(0, src_file_temp.Length - 1)
        End If
        If (link_file_temp <> "") Then
            link_file_temp = link_file_temp.Substring(0, link_file_temp.Length - 1)
        End If
        If (text_file_temp <> "") Then
            text_file_temp = text_file_temp.Substring(0, text_file_temp.Length - 1)
        End If
        str_content = str_content & _space_level & "     <script type=""text/javascript"" charset=""gb2312"">" & NL
        Dim text_height As Integer = 0
        Dim show_title_list As String = "|0:控制栏显示参数"
        ' Showing the title reserves a 20-pixel text band and changes the flag prefix from 0 to 1.
        If a("is_swf_show_title") = "1" Then
            text_height = 20
            show_title_list = "|1:控制栏显示参数"
        End If
        ' The border is subtracted on both sides. For example, w=300, h=200, border 2 and a title
        ' give focus_width 296 and focus_height 196-20=176.
        If Not (a("border_width").toString() = "") And Not (a("border_width").toString() = "0") Then
            str_content = str_content & _space_level & "     var focus_width=" & a("w") - a("border_width") * 2 & ";" & NL
            str_content = str_content & _space_level & "     var focus_height=" & Integer.Parse(a("h") - a("border_width") * 2) - text_height & ";" & NL
        Else
            str_content = str_content & _space_level & "     var focus_width=" & a("w") & ";" & NL
            str_content = str_content & _space_level & "     var focus_height=" & Integer.Parse(a("h")) - text_height & ";" & NL
        End If
        str_content = str_content & _space_level & "     var text_height=" & text_height & NL
        ' The script adds the text band back, so swf_height equals the inner height before the
        ' title was subtracted.
        str_content = str_content & _space_level & "     var swf_height = focus_height+text_height" & NL
        str_content = str_content & _space_level & "     " & NL
        str_content = str_content & _space_level & "     var pics=""" & src_file_temp & """;" & NL
        ' Links and texts go through js_str_escape so that quotes, backslashes and line breaks in
        ' the data cannot end the string literal.
        str_content = str_content & _space_level & "     var links=""" & js_str_escape(link_file_temp) & """;" & NL
        str_content = str_content & _space_level & "     var texts=""" & js_str_escape(text_file_temp) & """;" & NL
        str_content = str_content & _space_level & "     " & NL

        ' The appended code sits inside the same script block, so it can read the pics, links,
        ' texts and size variables declared above.
        str_content = str_content & create_flash_switch_js_Bcastr3(_space_level, is_swf_switch_color, is_swf_switch_bg_color, show_title_list, is_swf_switch_button_color)
        str_content = str_content & _space_level & "     </script>" & NL
        Return str_content
    End Function
    Private Function js_str_escape(ByVal s As String) As String
        ' Backslashes are escaped first, so the backslashes added by the later replacements are
        ' not doubled. Writing '<' as \x3C keeps data containing "</script>" from closing the
        ' script element.
        Return s.Replace("\", "\\").Replace("""", "\""").Replace("'", "\'").Replace("<", "\x3C").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function

End Module
