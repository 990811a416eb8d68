' Builds one generated web page: it loads a template picked by the configured output file
' extension, then fills the placeholders {div}, {out_file_encode}, {css}, {form_check}, {js} and
' {code} with markup, styles and scripts made by other routines from the slice table. refresh_div
' works through module-level strings. It clears div_static_code, div_static_content and css at the
' start, but it only appends to or rewrites js and js_file. check_up_div_filter climbs a slice's
' parent chain through upid to decide whether an ancestor's transparency setting applies to it.
Partial Public Module power 


    ''' <summary>
    ''' Returns the filled template. Any exception is logged through WriteErr and then "" is
    ''' returned. When flag is False, the raw template comes back with its placeholders untouched,
    ''' but the shared strings are still reset.
    ''' </summary>
    Public Function refresh_div(ByVal pic As Image, ByVal dt As DataTable, ByVal flag As Boolean, ByVal div_name As String, ByVal lbl As System.Windows.Forms.Label, ByVal pb As System.Windows.Forms.ProgressBar) As String
        Try
            Dim fs As System.IO.StreamReader
            Dim content As String
            Dim tmpLine As String
            content = ""
            tmpLine = ""
            ' These shared buffers are cleared before each generation, so that output from an
            ' earlier page does not leak into this one.
            div_static_code = ""
            div_static_content = ""
            ' The template comes from file_ext in the first row of dt_system_set, and each line is
            ' rejoined with NL. If the extension matches none of the cases, content stays "", the
            ' replacements below change nothing, and the function returns "".
            Select Case dt_system_set.Rows(0).Item("file_ext")
                Case ".html", ".htm"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.html.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".htm(Include)", ".html(Include)"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.html.include.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".asp"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.asp.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".asp(Include)"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.asp.include.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".php"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.php.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".php(Include)"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.php.include.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".aspx"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.aspx.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".ascx"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.ascx.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()
                Case ".jsp"

                    ' For .jsp, is_create_edit_code selects the list/add template under
                    ' div_code\jsp instead of the plain JSP template. The same flag later hands
                    ' the page to clsJsp.
                    If is_create_edit_code = True Then
                        fs = New System.IO.StreamReader(Application.StartupPath & "\div_code\jsp\gl_listAdd.jsp.bin", System.Text.Encoding.Default)
                        tmpLine = fs.ReadLine()
                        Do While Not tmpLine Is Nothing
                            content = content & tmpLine & NL
                            tmpLine = fs.ReadLine()
                        Loop
                        fs.Close()
                    Else

                        fs = New System.IO.StreamReader(Application.StartupPath & "\web.jsp.bin", System.Text.Encoding.Default)
                        tmpLine = fs.ReadLine()
                        Do While Not tmpLine Is Nothing
                            content = content & tmpLine & NL
                            tmpLine = fs.ReadLine()
                        Loop
                        fs.Close()
                    End If

                Case ".jsp(Include)"
                    fs = New System.IO.StreamReader(Application.StartupPath & "\web.jsp.include.bin", System.Text.Encoding.Default)
                    tmpLine = fs.ReadLine()
                    Do While Not tmpLine Is Nothing
                        content = content & tmpLine & NL
                        tmpLine = fs.ReadLine()
                    Loop
                    fs.Close()

            End Select
            Dim red_javascript As String
            Dim red_umeditor As String

            red_javascript = "" '重载js代码
            red_umeditor = ""

            ' css starts each call as a single NL. For .ascx output, the body CSS and css_links
            ' are left out.
            css = "" & NL

            If dt_system_set.Rows(0).Item("file_ext") <> ".ascx" Then

                If css_body_create = "1" Then
                    css = css & css_body
                End If

                css = css & css_links
            End If

            If flag = True Then

                ' The order here sets the slice markup: control initial values, then the fill_div
                ' output (starting at level 1 under parent "0"), then the move script. Together
                ' these become the {div} text.
                red_javascript = red_javascript & create_control_init_value(dt, div_name)

                red_javascript = red_javascript & fill_div(dt, "", 1, "0", "", div_name, lbl, pb) '第一步
                red_javascript = red_javascript & create_js_move(dt, div_name)
                ' An empty result means no slice produced any output. The message is stored in
                ' _err, but generation carries on.
                If red_javascript = "" Then _err = "Sorry, you may not slice the image. Please check it." & NL

                out_bgs.run_tj()


                css = css & create_css(pic, dt, lbl, pb)

                content = content.Replace("{div}", red_javascript)

                ' Any encoding value other than "utf8" writes GB2312 into the template.
                If out_file_encode = "utf8" Then
                    content = content.Replace("{out_file_encode}", "UTF-8")
                Else
                    content = content.Replace("{out_file_encode}", "GB2312")
                End If
                Dim out_css As String = "" 'css


                ' Mode "1" embeds the generated css inline inside a <style> block, after the
                ' optional css_file link and css_files.
                If out_css_in = "1" Then
                    If css_file <> "" Then
                        out_css = out_css & "<link rel=""stylesheet"" type=""text/css"" href=""" & css_file & """ />" & NL
                    End If

                    If css_files <> "" Then
                        out_css = out_css & css_files
                    End If

                    out_css = out_css & "<style>" & NL
                    out_css = out_css & css
                    out_css = out_css & "</style>" & NL
                    content = content.Replace("{css}", out_css)
                End If


                ' Modes "2" and "3" only emit links, so the css built above is not placed in the
                ' page here. For example, mode "3" with div_name "home" and all_path_is_absolute
                ' "../" gives href "../css/home.css". Any other out_css_in value leaves {css}
                ' unreplaced.
                If out_css_in = "2" Then
                    If css_file <> "" Then
                        out_css = out_css & "<link rel=""stylesheet"" type=""text/css"" href=""" & css_file & """ />" & NL
                    End If
                    out_css = out_css & "<link rel=""stylesheet"" type=""text/css"" href=""" & all_path_is_absolute & "images/" & div_name & "/style.css"" />" & NL

                    If css_files <> "" Then
                        out_css = out_css & css_files
                    End If
                    content = content.Replace("{css}", out_css)
                End If

                If out_css_in = "3" Then
                    If css_file <> "" Then
                        out_css = out_css & "<link rel=""stylesheet"" type=""text/css"" href=""" & css_file & """ />" & NL
                    End If
                    out_css = out_css & "<link rel=""stylesheet"" type=""text/css"" href=""" & all_path_is_absolute & "css/" & div_name & ".css"" />" & NL

                    If css_files <> "" Then
                        out_css = out_css & css_files
                    End If
                    content = content.Replace("{css}", out_css)
                End If

                Dim works As String
                ' The preload script is computed now but appended last, after js_file and the
                ' form-check script.
                works = create_js_pre_load_pic(dt, div_name)
                ' Non-empty validation code is wrapped in a saveIt function that ends by returning
                ' true, and the form's onsubmit calls it. With no code, onsubmit is set to an
                ' empty string.
                If js <> "" Then
                    js = "<script>" & NL & "function saveIt(){" & NL & js & NL & "     return true;" & NL & "}" & NL & "</script>" & NL
                    content = content.Replace("{form_check}", "onsubmit='return saveIt();'")
                Else
                    content = content.Replace("{form_check}", "onsubmit=''")

                End If

                ' The gl_function.js include is added only when div_content uses autoSize(this,
                ' resizeimg or $$( and js_file does not already mention that file.
                If (js_file.IndexOf("gl_function.js") = -1) And ((div_content.IndexOf("autoSize(this") <> -1) Or (div_content.IndexOf("resizeimg") <> -1) Or (div_content.IndexOf("$$(") <> -1)) Then
                    js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
                End If

                If js_file <> "" Then
                    js = js_file & NL & js
                End If

                js = js & works

                content = content.Replace("{js}", js)
                ' red_umeditor is never assigned after it is initialised, so {code} is always
                ' replaced with "".
                content = content.Replace("{code}", red_umeditor)


                ' Edit-code generation needs the database design loaded in ds_data and a table
                ' chosen in nowTable. If either is missing, a message box is shown and the page is
                ' returned without clsJsp processing.
                If is_create_edit_code Then
                    If ds_data.Tables.Count = 0 Then
                        MessageBox.Show("Please open the database design files!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf nowTable = "" Then
                        MessageBox.Show("Please select a table!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        Dim clsjs As New clsJsp
                        clsjs.dt = ds_data.Tables(nowTable)
                        clsjs.databaseType = getDatabaseType()

                        content = clsjs.create_gl_list_add(content)
                    End If
                End If


            End If
            Return content
        Catch ex As Exception
            WriteErr(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns True when some ancestor has alpha other than "100" and FILTER_alpha_sub_div_no "1".
    ''' An ancestor with alpha other than "100" but a different flag passes the check up to its own
    ''' parent. A missing parent gives False. A parent with alpha "100" reaches the end without a
    ''' Return, which in VB yields False. For example, row upid 5; row 5 has alpha "60", flag "0"
    ''' and upid 2; row 2 has alpha "80" and flag "1". The result is True.
    ''' </summary>
    Public Function check_up_div_filter(ByVal dt As DataTable, ByVal row As DataRow) As Boolean
        ' The filter is built by concatenation, so upid 5 becomes "id=5" against the same table.
        ' Only the first matching row is examined.
        Dim dt_tmp As DataTable = GetDataTableFromDataTable(dt, "id=" & row.Item("upid"), "")
        If dt_tmp.Rows.Count > 0 Then
            If dt_tmp.Rows(0).Item("FILTER_alpha") <> "100" Then
                If dt_tmp.Rows(0).Item("FILTER_alpha_sub_div_no") = "1" Then
                    Return True
                Else
                    Return check_up_div_filter(dt, dt_tmp.Rows(0))
                End If
            End If
        Else
            Return False
        End If

    End Function


End Module
