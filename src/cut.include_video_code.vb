' Generates page markup fragments for a site generator: an include snippet, a video player block,
' and a check for paginated content among an object's descendants. The markup depends on the
' target extension in dt_system_set.Rows(0)("file_ext"), so the same row can yield HTML, ASP,
' ASP.NET, PHP or JSP code. Both generators take the page table, an indentation prefix and one
' object row, and return the code text. They also write to module-level state: css_files and
' js_file gather stylesheet and script tags, and _err records a missing video file.
' check_down_have_is_pages_content walks the upid parent links recursively over the same table.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Web
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

Imports System.Text.Encoding
Imports System.Reflection

Imports System.Web.Mail
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Management
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32

Partial Public Module cut

    'css文件

    ''' <summary>
    ''' 生成Include标签代码
    ''' </summary>
    ''' <param name="dt">管理所有页面的数据表，看 form_edit.vb 中定义的数据表结构</param>
    ''' <param name="_space_level">生成代码前面要加的空格，空格数用于对齐用途</param>
    ''' <param name="a">一个页面的资料，看 form_edit.vb 中定义的数据表结构</param>
    ''' <returns>生成的代码</returns>
    ''' <remarks>
    ''' 修改记录
    ''' 2015-11-26 增加include标签代码生成
    ''' </remarks>
    Public Function create_include_file_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String
        ' The stylesheet link uses only the base name of include_file. For example,
        ' 3D/11.feb_03_css_style/6.jqueryui-themeroller-jquery.tooltip/index.css becomes index,
        ' which gives css/index.css.
        Dim After_include_file As String = a("include_file").ToString
        '比如 include_file 为 3D/11.feb_03_css_style/6.jqueryui-themeroller-jquery.tooltip/index.css
        'After_include_file只取 index 即可
        If After_include_file.IndexOf("/") <> -1 Then
            ' LastIndexOf keeps only the last path segment, so any folder depth reduces to the
            ' file name.
            After_include_file = After_include_file.Substring(After_include_file.LastIndexOf("/") + 1)
        End If
        ' The extension is removed only when the file name has a dot. An empty value, or a file
        ' name without a dot, is kept as it is.
        If After_include_file.LastIndexOf(".") <> -1 Then
            After_include_file = After_include_file.Substring(0, After_include_file.LastIndexOf("."))
        End If

        ' This runs on every call, before the extension switch and whatever the target type is.
        ' css_files is shared module state, and no check is made for a link that is already there.
        css_files &= "<link rel=""stylesheet"" type=""text/css"" href=""" & all_path_is_absolute & "css/" & After_include_file & ".css"" />" & NL

        ' code1 starts as a newline, so the result is never empty. An extension that matches no
        ' case returns just NL.
        Dim code1 As String = NL
        ' The "(Include)" variants behave like their plain forms here, except that ".aspx" and
        ' ".ascx" have no such variant.
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".html", ".html(Include)", ".htm", ".htm(Include)"
                Dim INCLUDE_FILE As String = a("include_file").ToString ' HTML include文件的路径
                If INCLUDE_FILE <> "" Then
                    ' When html_include is "1", the output is an iframe. Any other value inlines
                    ' the include file's current content into the page at generation time.
                    If dt_system_set.Rows(0)("html_include").ToString = "1" Then '使用iframe的方式
                        '若include_file为/Include/3D/products_left.html
                        '该文件应同时用于PC和手机并放在include目录中，故iframeSrc应为/Include/3D/products_left.html
                        If INCLUDE_FILE.Substring(0, 1) = "/" Then
                            ' Substring(0, 1) runs only on a non-empty path because of the check
                            ' above. The leading slash is dropped so that all_path_is_absolute
                            ' supplies the root.
                            INCLUDE_FILE = INCLUDE_FILE.Substring(1)
                        End If

                        INCLUDE_FILE = all_path_is_absolute & INCLUDE_FILE

                        Dim include_file_name As String = INCLUDE_FILE.Substring(INCLUDE_FILE.LastIndexOf("/") + 1)
                        ' Example: Include/3D/products_left.html gives iframe_products_left. Only
                        ' the last path segment is used, so two includes with the same file name
                        ' in different folders get the same name and id.
                        If include_file_name.LastIndexOf(".") <> -1 Then include_file_name = include_file_name.Substring(0, include_file_name.LastIndexOf("."))
                        include_file_name = "iframe_" & include_file_name
                        ' The width is fixed at 100% and the height comes from the row's h value,
                        ' so the iframe does not size itself to its content.
                        code1 &= _space_level & "     <iframe name=""" & include_file_name & """" _
                            & " id=""" & include_file_name & """" _
                            & " width=""100%"" height=""" & a("h") & """" _
                            & " marginwidth=0 marginheight=0 src=""" & INCLUDE_FILE & """" _
                            & " scrolling=""no"" frameborder=""0""></iframe>" & NL

                        ' The script tag is added once: a substring search of js_file for
                        ' gl_function.js stops a second copy when several iframe includes are
                        ' generated.
                        If js_file.IndexOf("gl_function.js") = -1 Then
                            js_file &= "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
                        End If

                    Else '直接使用include file方式

                        ' Here the unstripped include path is joined to site_path, so a leading
                        ' slash stays in the file path that is checked.
                        Dim old_page_path As String = site_path & INCLUDE_FILE
                        Dim file_cmp As Boolean = System.IO.File.Exists(old_page_path)
                        ' A missing source file adds nothing and sets no error, and the fragment
                        ' stays as the single newline.
                        If file_cmp Then
                            '若包含所在的源码目录存在原网页，则读取原网页的Include文件内容并生成代码
                            code1 &= add_word_begin_word(ReadTextFile(old_page_path), _space_level & "     ")
                        End If
                    End If
                End If
            Case ".asp", ".asp(Include)"
                Dim INCLUDE_FILE As String = a("include_file").ToString
                If INCLUDE_FILE <> "" Then
                    ' The leading slash is removed because an SSI "#include file" path is taken
                    ' relative to the including page.
                    If INCLUDE_FILE.Substring(0, 1) = "/" Then
                        INCLUDE_FILE = INCLUDE_FILE.Substring(1)
                    End If
                    code1 &= _space_level & "     <!--#include file=""" & INCLUDE_FILE & """ -->" & NL
                End If
            ' Slashes become underscores, and the text before the first dot serves as tag prefix,
            ' tag name and ID base. For example, 3D/left.ascx gives 3D_left, and with id 12 that
            ' is <uc_3D_left:3D_left ID="3D_left_12" runat="server" />.
            Case ".aspx" ' Asp.net 的UserControl
                Dim INCLUDE_FILE As String = a("include_file").ToString
                INCLUDE_FILE = INCLUDE_FILE.Replace("/", "_")
                Dim aspx_include_file_name_0 As String = INCLUDE_FILE.Split("."c)(0)
                Dim aspx_include_file_name_1 As String = INCLUDE_FILE.Substring(INCLUDE_FILE.IndexOf(".") + 1)

                code1 &= _space_level & "     " & "<uc_" & aspx_include_file_name_0 & ":" & aspx_include_file_name_0 & " ID=""" & aspx_include_file_name_0 & "_" & a("id") & """ runat=""server"" />"
            ' This is the same user-control tag as the .aspx case, built from the same
            ' include_file value.
            Case ".ascx" ' Asp.net 的UserControl
                Dim INCLUDE_FILE As String = a("include_file").ToString
                INCLUDE_FILE = INCLUDE_FILE.Replace("/", "_")
                Dim aspx_include_file_name_0 As String = INCLUDE_FILE.Split("."c)(0)
                Dim aspx_include_file_name_1 As String = INCLUDE_FILE.Substring(INCLUDE_FILE.IndexOf(".") + 1)

                code1 &= _space_level & "     " & "<uc_" & aspx_include_file_name_0 & ":" & aspx_include_file_name_0 & " ID=""" & aspx_include_file_name_0 & "_" & a("id") & """ runat=""server"" />"
            Case ".php", ".php(Include)"
                ' The PHP and JSP branches use include_file verbatim, leading slash included, and
                ' emit the tag even when it is empty.
                code1 &= _space_level & "     <?php include('" & a("include_file").ToString & "'); ?>" & NL
            Case ".jsp", ".jsp(Include)"
                code1 &= _space_level & "     <jsp:include page=""" & a("include_file").ToString & """ flush=""true""/>" & NL
        End Select

        create_include_file_code = code1
    End Function

    ''' <summary>
    ''' Resolves the video source first, either as a static file path or as a server-side expression
    ''' reading the current record's field. It then emits player markup chosen by isVedioType. For
    ''' ASP.NET, the player is wrapped in a row-count guard.
    ''' </summary>
    Public Function create_video_code(ByVal dt As DataTable, ByVal _space_level As String, ByVal a As DataRow) As String

        create_video_code = ""
        Dim code1 As String = ""
        Dim InnerCode As String = ""
        Dim InnerCodeCloser As String = ""
        Dim video_file_path As String = "" ' 要播放的视频文件的实际路径，无论是 视频列表的值 还是 直接设置视频文件路径，都传到此变量

        ' The data source name ties the emitted expressions to per-list variables generated
        ' elsewhere: rs_ for ASP, dt_ and i_ for ASP.NET, and $r_ for PHP.
        Dim data_source_name As String = get_data_source_name(dt, a)

        ' Type 4 skips path resolution entirely, because its markup comes verbatim from
        ' vedio_source1.
        If a("isVedioType").ToString <> "4" Then '此对象设置了视频文件路径
            Select Case dt_system_set.Rows(0)("file_ext")
                ' Only the plain .html and .htm forms are listed. For .html(Include) or
                ' .htm(Include), the path stays empty and no error is set.
                Case ".html", ".htm"
                    If a("isVedioFile").ToString <> "" Then
                        video_file_path = a("isVedioFile")
                    Else
                        video_file_path = ""
                        ' _err is assigned rather than appended, so only the latest missing-file
                        ' message is kept.
                        _err = "Video file is empty, please check it!" & NL
                    End If
                Case ".asp", ".asp(Include)" '这个if暂时是用不到了，因为 2009-12-26 修改后 dpml 文件会新增字段直接记录表单元素 里的值
                    If a("isVedioField").ToString <> "" Then '此对象设置了视频列表字段
                        ' Example: vedio_field_path "upload/", field "file" and source "news" give
                        ' upload/<%=rs_news("file")%>, so each record plays its own file.
                        video_file_path = a("vedio_field_path") & "<%=rs_" & data_source_name & "(""" & a("isVedioField") & """)%>"
                    ElseIf a("isVedioFile").ToString <> "" Then
                        video_file_path = a("isVedioFile")
                    Else
                        video_file_path = ""
                        _err = "Video file is empty, please check it!" & NL
                    End If
                Case ".aspx", ".ascx"
                    If a("isVedioField").ToString <> "" Then '此对象设置了视频列表字段
                        ' The C# expression reads the field from the current row of dt_news using
                        ' the loop index i_news, if the source is named news.
                        video_file_path = a("vedio_field_path") & "<%=dt_" & data_source_name & ".Rows[i_" & data_source_name & "][""" & a("isVedioField") & """]%>"
                    ElseIf a("isVedioFile").ToString <> "" Then
                        video_file_path = a("isVedioFile")
                    Else
                        video_file_path = ""
                        _err = "Video file is empty, please check it!" & NL
                    End If

                    ' Every listed type opens the same guard, so when the loop index passes the
                    ' table's row count, nothing from the player is rendered. InnerCodeCloser
                    ' holds the matching closing brace.
                    Select Case a("isVedioType").ToString
                        Case "1"
                            InnerCode &= _space_level & "      <%if(dt_" & get_data_source_name(dt, a) & ".Rows.Count>i_" & data_source_name & "){%>" & NL
                            InnerCodeCloser &= _space_level & "      <%}%>" & NL
                        Case "2"
                            InnerCode &= _space_level & "      <%if(dt_" & get_data_source_name(dt, a) & ".Rows.Count>i_" & data_source_name & "){%>" & NL
                            InnerCodeCloser &= _space_level & "      <%}%>" & NL
                        Case "3"
                            InnerCode &= _space_level & "      <%if(dt_" & get_data_source_name(dt, a) & ".Rows.Count>i_" & data_source_name & "){%>" & NL
                            InnerCodeCloser &= _space_level & "      <%}%>" & NL
                        Case "4"
                            InnerCode &= _space_level & "      <%if(dt_" & get_data_source_name(dt, a) & ".Rows.Count>i_" & data_source_name & "){%>" & NL
                            InnerCodeCloser &= _space_level & "      <%}%>" & NL
                    End Select
                Case ".php", ".php(Include)"
                    If a("isVedioField").ToString <> "" Then '此对象设置了视频列表字段
                        video_file_path = a("vedio_field_path") & "<?php echo($r_" & data_source_name & "[""" & a("isVedioField") & """]);?>"
                    ElseIf a("isVedioFile").ToString <> "" Then
                        video_file_path = a("isVedioFile")
                    Else
                        video_file_path = ""
                        _err = "Video file is empty, please check it!" & NL
                    End If
                Case ".jsp", ".jsp(Include)"
                    If a("isVedioFile").ToString <> "" Then
                        video_file_path = a("isVedioFile")
                    Else
                        video_file_path = ""
                        _err = "Video file is empty, please check it!" & NL
                    End If
            End Select
        End If
        '-----------------生成不同格式的视频代码----------------------------格式说明------------------------------------------
        '        1--Flash		object -> param -> embed			depend							'该播放器只有国内可正常使用
        '        2--MediaPlayer embed static
        '        3--RealPlayer	object -> param -> embed			standard
        '        4--自定义         
        Select Case a("isVedioType").ToString
            Case "1" '该播放器只有国内可正常使用
                ' Flash player: the object tag carries the settings as params, and the embed tag
                ' repeats them for browsers that use embed. The video URL and autoPlay go in
                ' FlashVars in both.
                code1 &= _space_level & "     " & "<object classid=""clsid:d27cdb6e-ae6d-11cf-96b8-444553540000"" codebase=""http://download.macromedia.com/pub/shockwave/cabs/flash/swflash.cab#version=9,0,0,0"" width=""" & a("w") & """ height=""" & a("h") & """ id=""jcplayer"" align=""TL"">" & NL
                code1 &= _space_level & "     " & "<param name=""allowScriptAccess"" value=""sameDomain"" />" & NL
                code1 &= _space_level & "     " & "<param name=""FlashVars"" value=""videoURL=" & video_file_path & "&autoPlay=true"">" & NL
                code1 &= _space_level & "     " & "<param name=""allowFullScreen"" value=""true"" />" & NL
                code1 &= _space_level & "     " & "<param name=""salign"" value=""TL"" />" & NL
                code1 &= _space_level & "     " & "<param name=""scale"" value=""noScale"" />" & NL
                code1 &= _space_level & "     " & "<param name=""movie"" value=""jcplayer.swf"" />" & NL
                code1 &= _space_level & "     " & "<param name=""quality"" value=""high"" />" & NL
                code1 &= _space_level & "     " & "<param name=""bgcolor"" value=""#ffffff"" />" & vbTab & NL
                code1 &= _space_level & "     " & "<embed src=""jcplayer.swf"" FlashVars=""" & "videoURL=" & video_file_path & "&autoPlay=true" & """ quality=""high"" bgcolor=""#ffffff"" width=""" & a("w") & """ height=""" & a("h") & """ name=""jcplayer"" align=""middle"" salign=""TL"" scale=""noScale"" allowScriptAccess=""sameDomain"" allowFullScreen=""true"" type=""application/x-shockwave-flash"" pluginspage=""http://www.macromedia.com/go/getflashplayer"" />" & NL
                code1 &= _space_level & "     " & "</object>" & NL
            Case "2"
                ' Type 2 is a bare embed tag sized by the row's w and h, with autostart on and
                ' loop off.
                code1 &= NL & _space_level & "     " & "<EMBED src='" & video_file_path & "' style='HEIGHT: " & a("h") & "px; WIDTH: " & a("w") & "px' type=audio/mpeg AUTOSTART='1' loop='0'></EMBED>" & NL
            Case "3"
                ' The object ID is video_ plus the row's name, so two players on a page with the
                ' same name share an ID.
                code1 &= NL & _space_level & "      " & "<OBJECT ID=video_" & a("name") & " CLASSID=""clsid:CFCDAA03-8BE4-11cf-B84B-0020AFBBCCFA"" HEIGHT=" & a("h") & " WIDTH=" & a("w") & ">" & NL
                code1 &= _space_level & "      " & "<param name=""_ExtentX"" value=""9313"">" & NL
                code1 &= _space_level & "      " & "<param name=""_ExtentY"" value=""7620"">" & NL
                code1 &= _space_level & "      " & "<param name=""AUTOSTART"" value=""1"">" & NL
                code1 &= _space_level & "      " & "<param name=""SHUFFLE"" value=""0"">" & NL
                code1 &= _space_level & "      " & "<param name=""PREFETCH"" value=""0"">" & NL
                code1 &= _space_level & "      " & "<param name=""NOLABELS"" value=""0"">" & NL
                code1 &= _space_level & "      " & "<param name=""SRC"" value=""" & video_file_path & """;>" & NL
                code1 &= _space_level & "      " & "<param name=""CONTROLS"" value=""ImageWindow"">" & NL
                code1 &= _space_level & "      " & "<param name=""CONSOLE"" value=""Clip1"">" & NL
                code1 &= _space_level & "      " & "<param name=""LOOP"" value=""0"">" & NL
                code1 &= _space_level & "      " & "<param name=""NUMLOOP"" value=""0"">" & NL
                code1 &= _space_level & "      " & "<param name=""CENTER"" value=""0"">" & NL
                code1 &= _space_level & "      " & "<param name=""MAINTAINASPECT"" value=""0"">" & NL
                code1 &= _space_level & "      " & "<param name=""BACKGROUNDCOLOR"" value=""#000000""><embed SRC type=""audio/x-pn-realaudio-plugin"" CONSOLE=""Clip1"" CONTROLS=""ImageWindow"" HEIGHT=""" & a("h") & """ WIDTH=""" & a("w") & """ AUTOSTART=""true"">" & NL
                code1 &= _space_level & "      " & "</OBJECT>" & NL
            Case "4"
                ' The custom markup is inserted as is, with only the indentation prefix placed
                ' before it.
                code1 &= NL & _space_level & "     " & a("vedio_source1") & NL
            ' Any other type leaves code1 empty, so the function returns "" and no guard is added.
            Case Else
        End Select
        '创建循环内容
        If code1 <> "" Then
            ' The guard wraps the player only when one was generated, so an empty result never
            ' leaves an unmatched if block.
            code1 = InnerCode & code1 & InnerCodeCloser
        End If

        create_video_code = code1

    End Function

    ''' <summary>
    ''' 检查下级对象中是否有分页内容
    ''' </summary>
    Public Function check_down_have_is_pages_content(ByVal dt As DataTable, ByVal a As DataRow) As Boolean
        Dim i As Integer
        ' The filter "upid=" & a("id") selects the direct children of the current row from the
        ' shared table.
        Dim dt_down As DataTable = GetDataTableFromDataTable(dt, "upid=" & a("id"), "")
        For i = 0 To dt_down.Rows.Count - 1
            If dt_down.Rows(i)("is_pages_content") = "1" Then
                Return True
            End If
            ' A child that is not itself paginated is still searched, so a match at any depth
            ' counts.
            If check_down_have_is_pages_content(dt, dt_down.Rows(i)) Then
                Return True
            End If
        Next
        ' False means there are no children, or that no descendant has is_pages_content set to
        ' "1".
        Return False
    End Function

End Module
