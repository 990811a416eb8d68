' Turns a DataRow's switch-type setting into slideshow markup by routing it to a matching
' generator, and builds the JavaScript that writes a bcastr3.swf Flash player into the page. The
' dispatcher passes the same table, indentation prefix and settings row to each generator. The
' Bcastr3 builder only emits document.write calls, so the page's script must already define the
' variables those calls read.
Imports VB = Microsoft.VisualBasic
Imports System.Web
Imports System.Data.SqlClient
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraVerticalGrid.Rows
Imports ICSharpCode.TextEditor
Imports ICSharpCode.TextEditor.Document

Partial Module cut


    Public Function create_flash_switch_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        ' The row's is_swf_switch_type text picks the generator, and each case passes dt,
        ' _space_level and the row through unchanged.
        Select Case a("is_swf_switch_type")
            Case "Bcastr3" '普通模式
                Return create_flash_switch_code3(dt, _space_level, a)
            Case "Bcastr4" '底部缩略图模式
                Return swf_bcastr4.create_flash_switch_code4(dt, _space_level, a)
            Case "Pixviewer" '右侧图片列表
                Return swf_pixviewer.create_flash_switch_code_Pixviewer(dt, _space_level, a)
            Case "Focus" '一体模式
                Return create_flash_switch_code_focus(dt, _space_level, a)
            Case "Jquery switching mode with tiny dot in lower right corner" '右下方有小圆点切换模式
                Return swf_jquery_right_round_dot.create_div_code(dt, _space_level, a)
            ' Any unmatched type text, including a misspelled mode name, falls back to the Bcastr3
            ' generator.
            Case Else '普通模式
                Return create_flash_switch_code3(dt, _space_level, a)
        End Select
    End Function

    Public Function create_flash_switch_js_Bcastr3(ByVal _space_level As String, ByVal font_color As String, ByVal bgcolor As String, _
                                           ByVal title_show As String, ByVal bt_color As String) As String

        ' Each emitted line is prefixed with _space_level and ends with power.NL, so the output
        ' lines up with the caller's indentation.
        Dim code_here As String = ""
        ' Width and height come from the page's focus_width and swf_height variables at run time,
        ' not from this function.
        code_here &= _space_level & "     document.write('<object classid=""clsid:d27cdb6e-ae6d-11cf-96b8-444553540000"" codebase=""http://fpdownload.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=6,0,0,0"" width=""'+ focus_width +'"" height=""'+ swf_height +'"">'); " & power.NL
        code_here &= _space_level & "     document.write('<param name=""allowScriptAccess"" value=""sameDomain""><param name=""movie"" value=""bcastr3.swf""><param name=""quality"" value=""high""><param name=""bgcolor"" value=""#E2E3E7"">'); " & power.NL
        code_here &= _space_level & "     document.write('<param name=""menu"" value=""false""><param name=wmode value=""transparent"">'); " & power.NL
        ' bcastr_config is a |-separated list of value:label pairs, and colour values are prefixed
        ' with 0x. With font_color "FFFFFF", for example, the list starts "0xFFFFFF:文字颜色".
        ' title_show is appended right after the last pair with no separator.
        code_here &= _space_level & "     document.write('<param name=""FlashVars"" value=""bcastr_file='+pics+'&bcastr_link='+links+'&bcastr_title='+texts+'&bcastr_config=0x" & font_color & _
                                     ":文字颜色|1:文字位置|0x" & bgcolor & ":文字背景颜色|60:文字背景透明度|0x" & font_color & _
                                     ":按键文字颜色|0x" & bt_color & _
                                     ":按键默认颜色|0x" & bgcolor & _
                                     ":按键当前颜色|8:自动播放时间(秒)|2:图片过渡效果|1:是否显示按钮|_blank:打开窗口" & title_show & """>'); " & power.NL
        ' The embed tag repeats the same FlashVars and config string as the object params, so a
        ' change to one must be copied to the other.
        code_here &= _space_level & "     document.write('<embed src=""bcastr3.swf"" wmode=""transparent"" FlashVars=""bcastr_file='+pics+'&bcastr_link='+links+'&bcastr_title='+texts+'&bcastr_config=0x" & font_color & _
                                      ":文字颜色|1:文字位置|0x" & bgcolor & ":文字背景颜色|60:文字背景透明度|0x" & font_color & _
                                      ":按键文字颜色|0x" & bt_color & _
                                      ":按键默认颜色|0x" & bgcolor & _
                                      ":按键当前颜色|8:自动播放时间(秒)|2:图片过渡效果|1:是否显示按钮|_blank:打开窗口" & title_show & _
                                      """ menu=""false"" bgcolor=""#E2E3E7"" quality=""high"" width=""'+ focus_width +'"" height=""'+ swf_height +'"" allowScriptAccess=""sameDomain"" type=""application/x-shockwave-flash"" pluginspage=""http://www.macromedia.com/go/getflashplayer"" />'); document.write('</object>'); " & power.NL

        Return code_here
    End Function
End Module
