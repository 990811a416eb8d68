' Generates the markup and style rules for a tabbed block from one configuration row: a bar of
' captions where hovering or clicking one reveals its matching content panel. The single function
' appends CSS rules to the shared css string as it goes and makes sure the gl_function.js script
' tag is present in js_file. It returns only the HTML. Each caption's panel is filled by querying
' power.dt for child rows tagged with that caption's text, then passing them through
' power.refresh_tree and power.fill_div. Layout depends on where the caption bar sits, and on
' whether is_html_tab_content_have is "1", which forces a horizontal, caption-only layout.
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports guanlian_help.class_help
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ICSharpCode.TextEditor
Partial Public Module cut

    ''' <summary>
    ''' Returns HTML for the tab block described by row a, and indents every emitted line with
    ''' _space_level. CSS goes into css and the script include goes into js_file, not into the
    ''' return value. Every class name and element id starts with div_name, an underscore and
    ''' a("id"), so blocks with different ids or prefixes do not share rules. When no captions are
    ''' configured, it shows a message box naming the row id and returns a placeholder string
    ''' instead of markup.
    ''' </summary>
    Function create_is_html_tab(ByVal dt As DataTable, ByVal div_name As String, ByVal _space_level As String, ByVal a As DataRow) As String
        '滑动门
        Dim w_temp As String
        ' Accumulates the caption bar markup: the pre div, then one div per caption with spacers,
        ' then the trailing last div.
        Dim captions_sqls As String = ""
        ' Accumulates the content panels: one div per non-empty caption, holding the markup that
        ' fill_div produces for that caption's child rows.
        Dim captions_sqls_js As String = ""
        Dim captions_sqls_height As String = ""

        '获取行标题
        Dim captions As String
        Dim captions_sp() As String
        Dim captions_links As String
        Dim captions_links_sp() As String
        Dim captions_link_targets As String
        Dim captions_link_targets_sp() As String
        Dim captions_widths As String
        Dim captions_widths_sp() As String
        Dim caption_select_bgs As String
        Dim caption_select_bgs_sp() As String
        Dim caption_not_select_bgs As String
        Dim caption_not_select_bgs_sp() As String
        Dim captions_menu As String
        Dim captions_menu_sp() As String



        ' The list columns are parallel. Position i in each comma-separated list refers to caption
        ' i, and an empty entry means the default for that caption applies.
        captions = a("is_html_tab_captions").ToString()
        captions_links = a("is_html_tab_captions_link").ToString()
        captions_link_targets = a("is_html_tab_captions_link_target").ToString()
        captions_widths = a("is_html_tab_captions_width").ToString()
        caption_select_bgs = a("is_html_tab_captions_select_bgs").ToString()
        caption_not_select_bgs = a("is_html_tab_captions_not_select_bgs").ToString()
        captions_menu = a("is_html_tab_captions_menu").ToString()

        ' Only an empty captions column stops generation. The warning goes to the user, and the
        ' returned text takes the place of the block's markup.
        If captions = "" Then

            MessageBox.Show("You've set sliding door effect, but not add any tab content, which will affect the generated result. Please check No." & a("id") & " slice.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return "Not set sliding door content"

        Else
            ' Each split is on a single character, so spaces around an entry stay part of its
            ' value.
            captions_sp = captions.Split(",")
            captions_links_sp = captions_links.Split(",")
            captions_link_targets_sp = captions_link_targets.Split(",")
            captions_widths_sp = captions_widths.Split(",")
            caption_select_bgs_sp = caption_select_bgs.Split(",")
            caption_not_select_bgs_sp = caption_not_select_bgs.Split(",")
            ' Menus are split on ^ rather than a comma, so one caption's menu definition may
            ' itself contain commas.
            captions_menu_sp = captions_menu.Split("^")

        End If
        ' These are the default caption sizes. caption_h is also the whole bar height in top and
        ' bottom layouts, and caption_w is the column width in left and right layouts.
        Dim caption_w As Integer
        caption_w = a("is_html_tab_caption_width")
        Dim caption_h As Integer
        caption_h = a("is_html_tab_caption_height")

        '先是行标题去掉为空的有几个
        Dim k As Integer
        ' k counts the non-empty captions; for example "News,,Sports" gives three entries but k =
        ' 2. k sizes the filler at the end of the bar and is passed to the tab scripts.
        k = 0
        For i As Integer = 0 To captions_sp.Length - 1
            If captions_sp(i) <> "" Then
                k = k + 1
            End If

        Next

        ' Rule for the caption bar container. A top or bottom bar needs only a height. A left or
        ' right bar becomes a floated column with the configured total width and the block's full
        ' height, so the content column can float beside it.
        css += "." & div_name & "_" & a("id") & "_captions{" & NL

        ' When is_html_tab_content_have is "1", the position setting is ignored here and in the
        ' rules below, and the bar is always laid out as a horizontal strip of height caption_h.
        If a("is_html_tab_content_have").ToString() <> "1" Then
            Select Case a("is_html_tab_captions_position").ToString()
                Case "Title Bar on the Top"
                    css += "      height:" & (caption_h) & "px;" & NL
                Case "Title Bar on the Bottom"
                    css += "      height:" & (caption_h) & "px;" & NL
                Case "Title Bar on the Left"
                    css += "      width:" & a("is_html_tab_captions_total_width") & "px;" & NL

                    css += "      height:" & a("h") & "px;" & NL

                    css += "      float:left;" & NL
                Case "Title Bar on the Right"
                    css += "      width:" & a("is_html_tab_captions_total_width") & "px;" & NL

                    css += "      height:" & a("h") & "px;" & NL

                    css += "      float:left;" & NL
            End Select
        Else
            css += "      height:" & (caption_h) & "px;" & NL

        End If

        If a("is_html_tab_caption_bg_color") <> "" Then
            css += "      background-color:" & a("is_html_tab_caption_bg_color") & ";" & NL
        End If

        If a("is_html_tab_caption_bg") <> "" Then
            css += "      background-image: url(" & a("is_html_tab_caption_bg") & ");" & NL
        End If
        css += "}" & NL & NL

        '内容部分的滑动门，2015-10-7，主要为了解决标题不能用高度表示的问题，特别是标题位于左右两边的情况
        If a("is_html_tab_content_have").ToString() <> "1" Then
            ' Content container rule, emitted only when content panels are shown. Beside a left or
            ' right bar, its width is the block width minus the bar width, so both floated columns
            ' fit on one line; for example w = 600 and a bar of 120 give 480px. Above or below a
            ' bar, it clears the floats of the caption strip.
            css += "." & div_name & "_" & a("id") & "_contents{" & NL
            If a("is_html_tab_content_have").ToString() <> "1" Then
                Select Case a("is_html_tab_captions_position").ToString()
                    Case "Title Bar on the Top"
                        css += "      clear:both;" & NL
                    Case "Title Bar on the Bottom"
                        css += "      clear:both;" & NL
                    Case "Title Bar on the Left"
                        css += "      width:" & (a("w") - a("is_html_tab_captions_total_width")) & "px;" & NL

                        css += "      height:" & a("h") & "px;" & NL

                        css += "      float:left;" & NL
                    Case "Title Bar on the Right"
                        css += "      width:" & (a("w") - a("is_html_tab_captions_total_width")) & "px;" & NL

                        css += "      height:" & a("h") & "px;" & NL

                        css += "      float:left;" & NL
                End Select
            End If


            If a("is_html_tab_content_bg_color") <> "" Then
                css += "      background-color:" & a("is_html_tab_content_bg_color") & ";" & NL
            End If

            If a("is_html_tab_content_bg") <> "" Then
                css += "      background-image: url(" & a("is_html_tab_content_bg") & ");" & NL
            End If
            ' Margins are written unconditionally, so an empty margin column yields an empty value
            ' in the rule.
            css += "      margin-left:" & a("is_html_tab_content_margin_left") & "px;" & NL
            css += "      margin-top:" & a("is_html_tab_content_margin_top") & "px;" & NL
            css += "}" & NL & NL

        End If

        ' w_all sums the widths of the non-empty captions. It later sizes the filler after the
        ' last caption in top and bottom layouts.
        Dim w_all As Integer
        w_all = 0
        For i As Integer = 0 To captions_sp.Length - 1
            If captions_sp(i) <> "" Then
                ' Each caption starts from the default width and may take its own entry from the
                ' widths list instead. For example, caption_w = 80 with widths "100,,90" gives
                ' 100, 80 and 90, so w_all = 270.
                w_temp = caption_w

                Dim caption_select_bgs_img As String
                Dim caption_not_select_bgs_img As String
                caption_select_bgs_img = a("is_html_tab_caption_selected_bg_img")
                caption_not_select_bgs_img = a("is_html_tab_caption_not_selected_bg_img")
                '先处理各个宽度拉伸部分
                '******************************************************************
                If captions_widths <> "" Then
                    If captions_widths_sp(i) <> "" And captions_widths_sp(i) <> caption_w.ToString Then
                        w_temp = captions_widths_sp(i)
                    End If
                End If
                w_all = w_all + w_temp
                '******************************************************************

                ''检测每一个没有选中的 背景图片
                '******************************************************************
                If caption_not_select_bgs <> "" Then

                    ' A per-caption background image from the lists replaces the row's shared
                    ' selected or unselected image only when the entry is non-empty and differs
                    ' from it. Otherwise the shared image is kept.
                    If caption_not_select_bgs_sp(i) <> "" And caption_not_select_bgs_sp(i) <> a("is_html_tab_caption_not_selected_bg_img") Then
                        caption_not_select_bgs_img = caption_not_select_bgs_sp(i)
                    End If
                End If

                If caption_select_bgs <> "" Then
                    If caption_select_bgs_sp(i) <> "" And caption_select_bgs_sp(i) <> a("is_html_tab_caption_selected_bg_img") Then
                        caption_select_bgs_img = caption_select_bgs_sp(i)
                    End If
                End If
                '******************************************************************

                '不选中
                '******************************************************************
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_normal{" & NL
                ' Each caption gets two classes: _caption_normal for unselected and _caption_now
                ' for selected. They differ only in colour, font size, weight and background. In
                ' left and right layouts neither is floated, so the captions stack vertically.
                If a("is_html_tab_content_have").ToString() <> "1" Then
                    Select Case a("is_html_tab_captions_position").ToString()
                        Case "Title Bar on the Top"
                            css += "      float:left;" & NL
                        Case "Title Bar on the Bottom"
                            css += "      float:left;" & NL
                        Case "Title Bar on the Left"
                        Case "Title Bar on the Right"
                    End Select
                Else
                    css += "      float:left;" & NL
                End If


                css += "      text-align:center;" & NL
                css += "      position:relative;" & NL
                css += "      z-index:100;" & NL
                css += "      width:" & w_temp & "px;" & NL
                ' The declared height subtracts the top padding so the rendered box stays
                ' caption_h tall. For example, caption_h = 30 with padding 8 gives height 22 plus
                ' 8px of padding.
                css += "      height:" & (caption_h - a("is_html_tab_caption_padding_up")) & "px;" & NL
                css += "      color:" & a("is_html_tab_caption_not_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_not_selected_font_size") & "px;" & NL
                If a("is_html_tab_caption_not_selected_font_bold") = "1" Then css += "      font-weight: bold;" & NL
                css += "      padding-top:" & a("is_html_tab_caption_padding_up") & "px;" & NL
                If a("is_html_tab_caption_not_selected_bg_color") <> "" Then css += "      background-color:" & a("is_html_tab_caption_not_selected_bg_color") & ";" & NL
                If caption_not_select_bgs_img <> "" Then css += "      background-image: url(" & caption_not_select_bgs_img & ");" & NL
                css += "}" & NL & NL
                ' The link states repeat the caption's colour and size, so linked caption text
                ' looks the same as plain caption text instead of taking the page's link styling.
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_normal a:link {" & NL
                css += "      color:" & a("is_html_tab_caption_not_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_not_selected_font_size") & "px;" & NL
                css += "}" & NL & NL
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_normal a:visited {" & NL
                css += "      color:" & a("is_html_tab_caption_not_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_not_selected_font_size") & "px;" & NL
                css += "}" & NL & NL
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_normal a:hover {" & NL
                css += "      color:" & a("is_html_tab_caption_not_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_not_selected_font_size") & "px;" & NL
                css += "}" & NL & NL
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_normal a:active {" & NL
                css += "      color:" & a("is_html_tab_caption_not_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_not_selected_font_size") & "px;" & NL
                css += "}" & NL & NL

                '选中
                '******************************************************************
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_now{" & NL
                ' The selected-state rule mirrors the unselected one above, taking its colour,
                ' size, weight, background colour and image from the selected columns.
                If a("is_html_tab_content_have").ToString() <> "1" Then
                    Select Case a("is_html_tab_captions_position").ToString()
                        Case "Title Bar on the Top"
                            css += "      float:left;" & NL
                        Case "Title Bar on the Bottom"
                            css += "      float:left;" & NL
                        Case "Title Bar on the Left"
                        Case "Title Bar on the Right"
                    End Select
                Else
                    css += "      float:left;" & NL

                End If

                css += "      position:relative;" & NL
                css += "      z-index:100;" & NL
                css += "      text-align:center;" & NL
                css += "      width:" & w_temp & "px;" & NL
                css += "      height:" & (caption_h - a("is_html_tab_caption_padding_up")) & "px;" & NL
                css += "      color:" & a("is_html_tab_caption_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_selected_font_size") & "px;" & NL
                If a("is_html_tab_caption_selected_font_bold") = "1" Then css += "      font-weight: bold;" & NL
                css += "      padding-top:" & a("is_html_tab_caption_padding_up") & "px;" & NL
                If a("is_html_tab_caption_selected_bg_color") <> "" Then css += "      background-color:" & a("is_html_tab_caption_selected_bg_color") & ";" & NL
                If caption_select_bgs_img <> "" Then css += "      background-image: url(" & caption_select_bgs_img & ");" & NL
                css += "}" & NL & NL
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_now a:link{" & NL
                css += "      color:" & a("is_html_tab_caption_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_selected_font_size") & "px;" & NL
                css += "}" & NL & NL
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_now a:visited{" & NL
                css += "      color:" & a("is_html_tab_caption_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_selected_font_size") & "px;" & NL
                css += "}" & NL & NL
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_now a:hover{" & NL
                css += "      color:" & a("is_html_tab_caption_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_selected_font_size") & "px;" & NL
                css += "}" & NL & NL
                css += "." & div_name & "_" & a("id") & "_" & i & "_caption_now a:active{" & NL
                css += "      color:" & a("is_html_tab_caption_selected_font_color") & ";" & NL
                css += "      font-size:" & a("is_html_tab_caption_selected_font_size") & "px;" & NL
                css += "}" & NL & NL
            End If
        Next

        '填中间部分
        '******************************************************************
        css += "." & div_name & "_" & a("id") & "_caption_space{" & NL
        ' Spacer between captions. In a horizontal bar it is a fixed-width gap; in a vertical bar
        ' it is a fixed-height gap as wide as a caption.
        If a("is_html_tab_content_have").ToString() <> "1" Then
            Select Case a("is_html_tab_captions_position").ToString()
                Case "Title Bar on the Top"
                    css += "      width:" & a("is_html_tab_caption_space_width") & "px;" & NL
                    css += "      height:" & (caption_h) & "px;" & NL
                    css += "      float:left;" & NL
                Case "Title Bar on the Bottom"
                    css += "      width:" & a("is_html_tab_caption_space_width") & "px;" & NL
                    css += "      height:" & (caption_h) & "px;" & NL
                    css += "      float:left;" & NL
                Case "Title Bar on the Left"
                    css += "      width:" & (caption_w) & "px;" & NL
                    css += "      height:" & a("is_html_tab_caption_space_height") & "px;" & NL
                    css += "      overflow:hidden;" & NL
                Case "Title Bar on the Right"
                    css += "      width:" & (caption_w) & "px;" & NL
                    css += "      height:" & a("is_html_tab_caption_space_height") & "px;" & NL
                    css += "      overflow:hidden;" & NL
            End Select
        Else
            css += "      width:" & a("is_html_tab_caption_space_width") & "px;" & NL
            css += "      height:" & (caption_h) & "px;" & NL
            css += "      float:left;" & NL
        End If
        If a("is_html_tab_caption_space_bg_color") <> "" Then css += "      background-color:" & a("is_html_tab_caption_space_bg_color") & ";" & NL
        css += "      background-image: url(" & a("is_html_tab_caption_space_bg") & ");" & NL
        css += "}" & NL & NL

        ' Leading element before the first caption. It is sized by the pre width or pre height
        ' columns, so the captions can be offset from the start of the bar.
        css += "." & div_name & "_" & a("id") & "_caption_pre{" & NL
        If a("is_html_tab_content_have").ToString() <> "1" Then
            Select Case a("is_html_tab_captions_position").ToString()
                Case "Title Bar on the Top"
                    css += "      width:" & a("is_html_tab_caption_pre_width") & "px;" & NL
                    css += "      height:" & (caption_h) & "px;" & NL
                    css += "      float:left;" & NL
                Case "Title Bar on the Bottom"
                    css += "      width:" & a("is_html_tab_caption_pre_width") & "px;" & NL
                    css += "      height:" & (caption_h) & "px;" & NL
                    css += "      float:left;" & NL
                Case "Title Bar on the Left"
                    css += "      width:" & (caption_w) & "px;" & NL
                    css += "      height:" & a("is_html_tab_caption_pre_height") & "px;" & NL
                Case "Title Bar on the Right"
                    css += "      width:" & (caption_w) & "px;" & NL
                    css += "      height:" & a("is_html_tab_caption_pre_height") & "px;" & NL
            End Select
        Else
            css += "      width:" & a("is_html_tab_caption_pre_width") & "px;" & NL
            css += "      height:" & (caption_h) & "px;" & NL
            css += "      float:left;" & NL
        End If

        css += "      overflow:hidden;" & NL
        css += "}" & NL & NL

        '如果最后一个是空的话，就要以前面的空白来固定
        css += "." & div_name & "_" & a("id") & "_caption_last{" & NL
        ' The filler after the last caption takes whatever length of the bar remains, so the bar
        ' spans the whole block.
        If a("is_html_tab_content_have").ToString() <> "1" Then
            Select Case a("is_html_tab_captions_position").ToString()
                Case "Title Bar on the Top"
                    ' Top and bottom: block width minus the caption widths, the k - 1 gaps and the
                    ' pre element. For example, w = 600, w_all = 270, k = 3, gap 10 and pre 20
                    ' give 600 - 270 - 20 - 20 = 290px.
                    css += "      width:" & (a("w") - w_all - (k - 1) * a("is_html_tab_caption_space_width") - a("is_html_tab_caption_pre_width")) & "px;" & NL
                    css += "      height:" & (caption_h) & "px;" & NL
                    css += "      float:left;" & NL
                Case "Title Bar on the Bottom"
                    css += "      width:" & (a("w") - w_all - (k - 1) * a("is_html_tab_caption_space_width") - a("is_html_tab_caption_pre_width")) & "px;" & NL
                    css += "      height:" & (caption_h) & "px;" & NL
                    css += "      float:left;" & NL
                Case "Title Bar on the Left"
                    css += "      width:" & (caption_w) & "px;" & NL
                    ' Left and right: block height minus k caption heights, k - 1 gaps and the pre
                    ' height. For example, h = 400, k = 3, caption_h = 40, gap 5 and pre 10 give
                    ' 400 - 120 - 10 - 10 = 260px.
                    css += "      height:" & (a("h") - k * caption_h - (k - 1) * a("is_html_tab_caption_space_height") - a("is_html_tab_caption_pre_height")) & "px;" & NL
                Case "Title Bar on the Right"
                    css += "      width:" & (caption_w) & "px;" & NL
                    css += "      height:" & (a("h") - k * caption_h - (k - 1) * a("is_html_tab_caption_space_height") - a("is_html_tab_caption_pre_height")) & "px;" & NL
            End Select
        Else
            ' The caption-only layout subtracts k default widths, k gaps, the pre width and one
            ' more pixel. For example, w = 600, k = 3, caption_w = 80, gap 10 and pre 20 give 600
            ' - 240 - 30 - 20 - 1 = 309px.
            css += "      width:" & (a("w") - k * caption_w - k * a("is_html_tab_caption_space_width") - a("is_html_tab_caption_pre_width") - 1) & "px;" & NL
            css += "      height:" & (caption_h) & "px;" & NL
            css += "      float:left;" & NL
        End If

        If a("is_html_tab_caption_last_bg_color") <> "" Then css += "      background-color:" & a("is_html_tab_caption_last_bg_color") & ";" & NL
        If a("is_html_tab_caption_last_bg") <> "" Then css += "      background-image: url(" & a("is_html_tab_caption_last_bg") & ");" & NL
        css += "      overflow:hidden;" & NL

        ' Alignment values are matched literally. The left and right options are stored as Chinese
        ' labels and Center in English; any other value adds no text-align.
        If a("is_html_tab_caption_last_align").ToString() <> "" Then
            Select Case a("is_html_tab_caption_last_align") '水平对齐
                Case "左对齐"
                    css += "      text-align:left;" & NL
                Case "Center"
                    css += "      text-align:center;" & NL
                Case "右对齐"
                    css += "      text-align:right;" & NL
                Case Else
            End Select
        End If
        css += "}" & NL & NL

        '行标题中文件_pre
        captions_sqls += _space_level & "       <div class='" & div_name & "_" & a("id") & "_caption_pre'></div>" & NL

        '加载js
        If js_file.IndexOf("gl_function.js") = -1 Then
            ' The index check keeps the script include from being appended twice when several tab
            ' blocks are generated into the same js_file.
            js_file += "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
        End If

        '行标题中文件_N
        For i As Integer = 0 To captions_sp.Length - 1
            ' Captions with empty text are skipped, but i still counts them. Ids, classes and the
            ' index passed to the scripts therefore use the position in the whole list.
            If captions_sp(i) <> "" Then
                '用menu
                Dim class_menu As New menu
                Dim menu_content As String = ""
                ' Id of this caption's drop-down menu element, which is shown on mouseover and
                ' hidden on mouseout when a menu is configured.
                Dim rowId As String = "" & div_name & "_" & a("id") & "_caption_" & i & "_menu"
                ' A caption gets a menu only if its ^-separated entry is non-empty. The menu
                ' object is given that text, initialised, and then asked for markup indented one
                ' level deeper.
                If captions_menu.Trim <> "" Then
                    If captions_menu_sp(i) <> "" Then

                        class_menu.values = captions_menu_sp(i)
                        class_menu.init()
                        menu_content = class_menu.get_menu_content(_space_level & "    ", a, rowId)

                    End If
                End If
                Dim caption_start As String = ""
                Dim caption_end As String = ""
                Dim caption_menu_start As String = ""
                Dim caption_menu_end As String = ""
                ' When the menu reports is_menu = "1", its markup is appended after the caption
                ' text, and the hover handlers gain display calls for the element whose id is
                ' rowId.
                If class_menu.is_menu = "1" Then
                    caption_end = "" & menu_content & ""
                    caption_menu_start = "$$('" & rowId & "').style.display='block';"
                    caption_menu_end = " onmouseout=""$$('" & rowId & "').style.display='none';"""

                End If
                Dim caption_content As String
                caption_content = captions_sp(i)

                ' A link is added only when the link list has exactly as many entries as the
                ' caption list. The target comes from the targets list when it is the same length
                ' as the link list; otherwise it is _blank.
                If captions_sp.Length = captions_links_sp.Length Then
                    If captions_links_sp(i) <> "" Then
                        If captions_link_targets_sp.Length = captions_links_sp.Length Then
                            caption_content = "<a href='" & captions_links_sp(i) & "' target='" & captions_link_targets_sp(i) & "'>" & caption_content & "</a>"

                        Else
                            caption_content = "<a href='" & captions_links_sp(i) & "' target='_blank'>" & caption_content & "</a>"
                        End If
                    End If

                End If

                Select Case a("is_html_tab_captions_position").ToString()
                    Case "Title Bar on the Top"
                    Case "Title Bar on the Bottom"
                    ' In a vertical bar, the caption is wrapped in a one-cell table of the inner
                    ' caption height so the text is centred vertically.
                    Case "Title Bar on the Left"
                        caption_start = "<table border=0 cellpadding=0 cellspacing=0 width=20 height=" & (caption_h - a("is_html_tab_caption_padding_up")) & "><tr><td align='center' valign='middle'>" & caption_start
                        caption_end = "</td></tr></table>" & caption_end
                    Case "Title Bar on the Right"
                        caption_start = "<table border=0 cellpadding=0 cellspacing=0 width=20 height=" & (caption_h - a("is_html_tab_caption_padding_up")) & "><tr><td align='center' valign='middle'>" & caption_start
                        caption_end = "</td></tr></table>" & caption_end
                End Select
                caption_content = caption_start & caption_content & caption_end
                ' The first caption starts selected with its panel visible; every other caption
                ' starts unselected with its panel hidden by display:none. Caption ids follow
                ' prefix_caption_i and panel ids follow prefix_content_i. The same prefix is
                ' passed to gl_setTab along with k and i, and to gl_setTabSelect along with i.
                If i = 0 Then
                    captions_sqls += _space_level & "       <div id='" & div_name & "_" & a("id") & "_caption_" & i & "' class='" & div_name & "_" & a("id") & "_" & i & "_caption_now'  onmouseover=""gl_setTab('" & div_name & "_" & a("id") & "'," & k & "," & i & ");" & caption_menu_start & """ " & caption_menu_end & " onclick=""gl_setTabSelect('" & div_name & "_" & a("id") & "'," & i & ")"" >" & caption_content & "" & NL
                    captions_sqls += _space_level & "       </div>" & NL
                    captions_sqls_js += _space_level & "       <div id='" & div_name & "_" & a("id") & "_content_" & i & "' style=''>" & NL
                Else
                    captions_sqls += _space_level & "       <div id='" & div_name & "_" & a("id") & "_caption_" & i & "' class='" & div_name & "_" & a("id") & "_" & i & "_caption_normal'  onmouseover=""gl_setTab('" & div_name & "_" & a("id") & "'," & k & "," & i & ");" & caption_menu_start & """ " & caption_menu_end & " onclick=""gl_setTabSelect('" & div_name & "_" & a("id") & "'," & i & ")"">" & caption_content & "" & NL
                    captions_sqls += _space_level & "       </div>" & NL
                    captions_sqls_js += _space_level & "       <div id='" & div_name & "_" & a("id") & "_content_" & i & "' style='display:none;' >" & NL
                End If

                If i < captions_sp.Length - 2 Then
                    captions_sqls += _space_level & "       <div class='" & div_name & "_" & a("id") & "_caption_space'></div>" & NL
                End If

                '行标题中文件_N的内容
                Dim dt_son As DataTable
                ' Panel content is every row of power.dt marked as a tab item whose father is this
                ' row's id and whose caption equals this caption's text. Single quotes are doubled
                ' so the text can sit inside the filter literal. Two captions with the same text
                ' therefore get the same rows.
                dt_son = power.GetDataTableFromDataTable(power.dt, "is_html_tab_item='1' and is_html_tab_item_father='" & a("id") & "' and is_html_tab_item_caption='" & captions_sp(i).Replace("'", "''") & "'", "")

                Dim lblTree As New Label

                ' The tree is rebuilt from the filtered rows into a throwaway label before
                ' fill_div renders them, indented one level deeper than the caption markup.
                power.refresh_tree(dt_son, lblTree, Nothing, Nothing)

                Dim res As String


                res = power.fill_div(dt_son, _space_level & "       ", 1, "0", "", div_name, lblTree, Nothing)
                captions_sqls_js += res
                captions_sqls_js += _space_level & "       </div>" & NL
            End If
        Next

        '行标题中文件_last 及最后J的指定内容
        captions_sqls += _space_level & "       <div class='" & div_name & "_" & a("id") & "_caption_last'>" & a("is_html_tab_caption_last_content") & "</div>" & NL

        ' Assembles the final markup. The bar comes before the content wrapper for top and left
        ' layouts and after it for bottom and right; the floats set earlier then place left and
        ' right bars beside the content.
        Dim html_all As String
        html_all = ""


        html_all += _space_level & NL
        If a("is_html_tab_content_have").ToString() <> "1" Then
            Select Case a("is_html_tab_captions_position").ToString()
                Case "Title Bar on the Top"
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_captions"">" & NL & captions_sqls & _space_level & "     </div>" & NL
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_contents"">" & NL & captions_sqls_js & _space_level & "     </div>"
                Case "Title Bar on the Bottom"
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_contents"">" & NL & captions_sqls_js & _space_level & "     </div>" & NL
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_captions"">" & NL & captions_sqls & _space_level & "     </div>"
                Case "Title Bar on the Left"
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_captions"">" & NL & captions_sqls & _space_level & "     </div>" & NL
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_contents"">" & NL & captions_sqls_js & _space_level & "     </div>"
                Case "Title Bar on the Right"
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_contents"">" & NL & captions_sqls_js & _space_level & "     </div>" & NL
                    html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_captions"">" & NL & captions_sqls & _space_level & "     </div>"
            End Select
        Else
            ' In caption-only mode, only the bar is returned, and the panel markup built in
            ' captions_sqls_js is left out.
            html_all += _space_level & "     <div class=""" & div_name & "_" & a("id") & "_captions"">" & NL & captions_sqls & _space_level & "     </div>" & NL
        End If

        ' A trailing inline script calls gl_setTabNowUrl with the prefix and k, after the block's
        ' markup has been output.
        html_all += NL & _space_level & "     <script>gl_setTabNowUrl('" & div_name & "_" & a("id") & "'," & k & ")</script>" & NL

        Return html_all



    End Function

End Module
