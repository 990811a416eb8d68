' Builds nested page markup from layout regions stored as rows of a DataTable, descending the
' region tree by recursion. It returns one string of HTML mixed with server-side loop code for the
' target language named in dt_system_set. Each row is written as an ordered series of wrappers:
' the parent's scroll cell, the menu top, the region tag, its own scroll table and an optional
' data loop. Next come the content produced by the row's flags and the children, then the matching
' closers in reverse. Besides the returned string, the function appends to values declared outside
' it: div_static_code collects loop code in static mode, and js_file collects script includes,
' each added once. The create_ and check_ helpers are called per row and their results are joined
' in a fixed order, so moving a call changes where its markup lands relative to the open tags.
Imports System.Data.OleDb
Imports System.Web.HttpServerUtility
Imports System.Web
Imports System.Management
Imports System.Security.Cryptography
Imports ICSharpCode.TextEditor
Imports ScintillaNet

Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Partial Public Module power


#Region "即时预览所需"


    ''' <summary>
    ''' Returns the markup for every row at the given level under upid, each row followed by its
    ''' descendants. At level 1, upid and sub_direct are not used. Only rows whose is_out_div is '1'
    ''' are emitted. lbl is written for every row at every depth and is not checked, so it must not
    ''' be Nothing. pb is touched only when supplied, and recursive calls pass Nothing, so the bar
    ''' tracks top-level rows only. old_space_level is passed unchanged to children, so indentation
    ''' comes from each row's own level rather than accumulating.
    ''' </summary>
    Function fill_div(ByVal dt As DataTable, ByVal old_space_level As String, ByVal level As Integer, ByVal upid As String, ByVal sub_direct As String, ByVal div_name As String, ByVal lbl As Windows.Forms.Label, ByVal pb As Windows.Forms.ProgressBar) As String
        Dim output As String = ""
        ' Pumps the message queue so the form stays responsive; this happens once per call and
        ' again for each row.
        Application.DoEvents()
        Dim sDT As DataTable
        Dim space_level As String
        ' Top-level rows are ordered by y alone, while deeper rows are also limited to the
        ' parent's id. upid is concatenated without quotes, so it must be a literal the DataTable
        ' filter parser accepts as is, such as a numeric id.
        If level = 1 Then
            sDT = GetDataTableFromDataTable(dt, "level=" & level & " and is_out_div='1'", "y asc")
        Else
            ' The parent's sub_direct picks the child order: "1" or "0" sorts by x and then y, and
            ' any other value sorts by y and then x. The filter is otherwise identical in both
            ' branches.
            If sub_direct = "1" Or sub_direct = "0" Then
                sDT = GetDataTableFromDataTable(dt, "level=" & level & " and is_out_div='1' and upid=" & upid & "", "x asc,y asc")
            Else
                sDT = GetDataTableFromDataTable(dt, "level=" & level & " and is_out_div='1' and upid=" & upid & "", "y asc,x asc")
            End If
        End If

        ' The progress range is the number of rows selected at this level. Because only the
        ' top-level call receives pb, Maximum equals the top-level row count.
        If Not pb Is Nothing Then
            pb.Minimum = 0
        End If
        If Not pb Is Nothing Then
            pb.Maximum = sDT.Rows.Count
        End If
        Dim i As Integer = 0

        For Each drr As DataRow In sDT.Rows


            lbl.Text = "Now generating " & drr("name")
            ' The value is assigned before the increment, so it runs from 0 to Count-1 and does
            ' not reach Maximum inside the loop. Any exception from the assignment is swallowed,
            ' so a progress problem does not stop generation.
            Try
                If Not pb Is Nothing Then
                    pb.Value = i
                End If
                i = i + 1
            Catch ex1 As Exception

            End Try
            Application.DoEvents()
            space_level = ""
            ' Indentation is the caller's prefix plus level*5 spaces. For example, with an empty
            ' prefix, level 2 gives 10 spaces and level 3 gives 15. It is recomputed for each row
            ' and reused for every piece of that row.
            space_level = old_space_level & Space(drr("level") * 5)

            Dim onMouseOver_bg_img As String = ""
            ' Builds a background swap on hover. When jsChangeRecovery is "1", an onMouseOut
            ' handler restores the region's exported image at
            ' /images/div_name/div_name_name.out_format; otherwise the hover background stays. The
            ' attribute text is handed to create_divname below.
            If drr("jsChangeBgFile").ToString <> "" Then
                If drr("jsChangeRecovery").ToString = "1" Then
                    onMouseOver_bg_img = " onMouseOver=""this.style.backgroundImage ='url(" & drr("jsChangeBgFile").ToString & ")';"" onMouseOut=""this.style.backgroundImage ='url(/images/" & div_name & "/" & div_name & "_" & drr("name") & "." & out_format & ")';"""
                Else
                    onMouseOver_bg_img = " onMouseOver=""this.style.backgroundImage ='url(" & drr("jsChangeBgFile").ToString & ")';"""
                End If

            End If

            ' When check_up_is_scroll reports true, this row sits inside the enclosing scroll
            ' table and is wrapped in a cell of it. Vertical styles (up, down, continuous up,
            ' intermittent up) start a new row with <tr><td>, while horizontal and text styles add
            ' only a <td> to the current row. A style not in the list emits nothing. The closing
            ' block further down uses the same list, so both blocks must be edited together.
            If check_up_is_scroll(dt, drr) = True Then
                Select Case get_up_scroll_style(dt, drr)
                    Case "Mouseover Scrolling Effect"
                        output = output & space_level & "<td>" & NL
                    Case "Text Scrolling-up Effect"
                        output = output & space_level & "<td>" & NL
                    Case "Text Intermittent Scrolling Effect"
                        output = output & space_level & "<td>" & NL
                    Case "Scrolling Up Effect"
                        output = output & space_level & "<tr><td>" & NL
                    Case "Scrolling Down Effect"
                        output = output & space_level & "<tr><td>" & NL
                    Case "Scrolling Left Effect"
                        output = output & space_level & "<td>" & NL
                    Case "Scrolling Right Effect"
                        output = output & space_level & "<td>" & NL
                    Case "Continuous Scrolling-up Effect"
                        output = output & space_level & "<tr><td>" & NL
                    Case "Continuous Scrolling-left Effect"
                        output = output & space_level & "<td>" & NL
                    Case "Intermittent Scrolling-up Effect"
                        output = output & space_level & "<tr><td>" & NL
                    Case "Intermittent Scrolling- left Effect"
                        output = output & space_level & "<td>" & NL
                End Select
            End If


            ' The menu top code is written before the region's opening tag. Its bottom counterpart
            ' is written before the scroll wrapper is closed, so the menu encloses the whole
            ' region.
            If drr("is_menu").ToString = "1" Then
                output = output & create_is_menu_content_code_top(dt, space_level, div_name, drr)
            End If

            ' The hover attribute from create_js_action is computed once and reused both on the
            ' region tag and on the plain img tag further down.
            Dim onMouseOver_js_bg As String = create_js_action(dt, div_name, drr)
            ' create_divname writes the opening region tag. Everything up to the closing tag built
            ' from get_label_type near the end of the row ends up inside it.
            output = output & create_divname(dt, drr, space_level, onMouseOver_js_bg, onMouseOver_bg_img)

            ' Raw HTML from html_pre is placed right after the opening tag, ahead of any scroll
            ' container, include or data code.
            If drr("html_pre") <> "" Then
                output = output & space_level & drr("html_pre") & NL
            End If

            '如果本模块是滚动的，那么加入滚动代码
            If drr("is_scroll").ToString = "1" Then
                ' Opens this row's own scroll container. Vertical styles open a bare table so each
                ' child supplies its own <tr> through the parent-cell block above. Horizontal and
                ' text styles open a single <tr> to which children add cells. The closers further
                ' down are chosen from the same style names.
                Select Case drr("is_scroll_style").ToString
                    Case "Mouseover Scrolling Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'><tr>" & NL
                    Case "Text Scrolling-up Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'><tr>" & NL
                    Case "Text Intermittent Scrolling Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'><tr>" & NL
                    Case "Scrolling Up Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'>" & NL
                    Case "Scrolling Down Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'>" & NL
                    Case "Scrolling Left Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'><tr>" & NL
                    Case "Scrolling Right Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'><tr>" & NL
                    Case "Continuous Scrolling-up Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'>" & NL
                    Case "Continuous Scrolling-left Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'><tr>" & NL
                    Case "Intermittent Scrolling-up Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'>" & NL
                    Case "Intermittent Scrolling- left Effect"
                        output = output & NL & space_level & "     <table cellpadding='0' cellspacing='0' border='0'><tr>" & NL
                End Select

                ' A cell for the row's own scroll content or word is opened only when one of them
                ' is non-empty. The closing </td> further down uses the identical test, which
                ' keeps the table balanced.
                If drr("is_scroll_content").ToString <> "" Or drr("word").ToString <> "" Then
                    output = output & space_level & "     <td>"
                End If

            End If


            '包含文件


            If drr("include_file").ToString <> "" Then
                ' Include-file code is placed inside the scroll cell and before any data source
                ' code, so an included file can precede the data access that follows.
                output = output & create_include_file_code(dt, space_level, drr)
            End If

            '{程序
            If drr("data_table").ToString <> "" And drr("is_data_list").ToString <> "1" And drr("is_data_repeater").ToString <> "1" Then
                ' In static mode the data source code goes to the shared div_static_code instead
                ' of the returned markup. Rows flagged as data list or data repeater skip this
                ' step.
                If is_create_static = True Then
                    div_static_code = div_static_code & create_data_table_code(dt, space_level, drr)
                Else
                    output = output & create_data_table_code(dt, space_level, drr)
                End If
            End If
            '上面是通用不变的
            '--------------------------------------

            '在这之下，实现类型转移
            If drr("is_flash").ToString = "1" Then
                '插入flash走以下流程，已经存在算偌大匹配
                output = output & create_flash(dt, space_level, drr)
            End If

            '如果本模块是html tab，那向找到所属tab标签
            If drr("is_html_tab").ToString = "1" Then
                output = output & create_is_html_tab(dt, div_name, space_level, drr)
            End If

            ' A static picture insert is skipped when the row is also a data banner; banner rows
            ' go through the banner generators below instead.
            If drr("is_insert_pic").ToString = "1" And drr("is_data_banner").ToString = "0" Then
                '如果本模块是插入图片的，则执行
                output = output & create_img(dt, space_level, drr)
            End If

            If drr("Special_effects").ToString <> "" Then
                '如果本模块是特效功能，那么执行特效代码
                Select Case drr("Special_effects").ToString
                    ' Only one Special_effects value is handled here; any other non-empty value
                    ' adds nothing.
                    Case "组合框"
                        output = output & create_Special_effects_组合框(dt, space_level, div_name, drr)
                End Select
            End If


            If drr("is_data_banner").ToString = "1" Then
                '如果本模块是扩展出来的导航大图，那么执行以下

                If is_create_data_banner_admin = True Then
                    ' Banner code comes in two forms, chosen by the shared
                    ' is_create_data_banner_admin flag.
                    output = output & create_is_data_banner_admin(dt, div_name, space_level, drr)
                Else
                    output = output & create_is_data_banner(dt, div_name, space_level, drr)
                End If

            End If

            If drr("is_pages_num").ToString = "1" Then
                '如果本模块是分页控件，那么执行以下
                output = output & create_is_pages_num_code(dt, div_name, space_level, drr)
            End If

            '针对程序部分构建循环

            '取数据源表名
            Dim ds As String = get_data_source_name(dt, drr)

            ' data_top_num is the number of records one pass of the generated loop emits, and "0"
            ' means no loop. The header is written here, before the row's content and children,
            ' and the footer after the children, so everything in between repeats per record.
            ' Nothing is written when check_buttom_is_have_swf_switch reports true, and the footer
            ' applies the same test. Example in live .asp mode with name "news", data source
            ' "news" and 5: "<% j_news=i_news+5" then "do while (i_news<j_news and rs_news.eof
            ' =false) %>" shows at most 5 records from the current position.
            If drr("data_top_num").ToString <> "0" Then
                '判断是否生成为静态页面，如果是生产为静态页面，那么程序循环
                If is_create_static = True Then
                    ' In static mode the markup gets only a start marker comment built from
                    ' div_name and the data source name, and the loop header goes to
                    ' div_static_code. The footer later writes the matching end marker and the
                    ' loop body that accumulates each item.
                    Select Case dt_system_set.Rows(0).Item("file_ext")
                        Case ".asp", ".asp(Include)"
                            Dim space_hide As String = ""
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & NL & space_level & "     <!--{program_" & div_name & "_" & ds & "}start-->" & NL
                                div_static_code = div_static_code & NL & space_hide & "     j_" & drr("name") & "=i_" & drr("name") & "+" & drr("data_top_num").ToString & "" & NL
                                div_static_code = div_static_code & space_hide & "     do while (i_" & drr("name") & "<j_" & drr("name") & " and rs_" & ds & ".eof =false) " & NL
                                div_static_code = div_static_code & space_hide & "         item_" & div_name & "_" & drr("name") & "=tmplate_item_" & div_name & "_" & drr("name") & "" & NL

                            End If

                        Case ".aspx", ".ascx"
                            Dim space_hide As String = ""
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & NL & space_level & "     <!--{program_" & div_name & "_" & ds & "}start-->" & NL
                                div_static_code = div_static_code & NL & space_hide & "       int j_" & drr("name") & "=i_" & ds & "+" & drr("data_top_num").ToString & ";" & NL
                                div_static_code = div_static_code & space_hide & "     while (i_" & ds & "<j_" & drr("name") & " && dt_" & ds & ".Rows.Count>i_" & ds & "){ " & NL
                                div_static_code = div_static_code & space_hide & "         string item_" & div_name & "_" & drr("name") & "=tmplate_item_" & div_name & "_" & drr("name") & ";" & NL
                            End If
                        Case ".php", ".php(Include)"
                            Dim space_hide As String = ""
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & NL & space_level & "     <!--{program_" & div_name & "_" & ds & "}start-->" & NL
                                div_static_code = div_static_code & NL & space_hide & "      $j_" & drr("name") & "=$i_" & drr("name") & "+" & drr("data_top_num").ToString & ";" & NL
                                div_static_code = div_static_code & space_hide & "      while($i_" & drr("name") & "<$j_" & drr("name") & " && $r_" & ds & "=$db->fetch_row($result_" & ds & ")){ " & NL
                            End If
                        Case ".jsp", ".jsp(Include)"
                    End Select
                Else

                    ' In live mode the loop header is written straight into the markup. The .aspx
                    ' and .php loops count with i_ plus the data source name, and the .asp and
                    ' .jsp loops with i_ plus the row name. The footer increments the same
                    ' variable per language, so renaming one side requires renaming the other.
                    Select Case dt_system_set.Rows(0).Item("file_ext")
                        Case ".asp", ".asp(Include)"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & NL & space_level & "     <% j_" & drr("name") & "=i_" & drr("name") & "+" & drr("data_top_num").ToString & "" & NL
                                output = output & space_level & "        do while (i_" & drr("name") & "<j_" & drr("name") & " and rs_" & ds & ".eof =false) %>" & NL

                            End If
                        Case ".aspx", ".ascx"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & NL & space_level & "     <%  int j_" & drr("name") & "=i_" & ds & "+" & drr("data_top_num").ToString & ";" & NL
                                output = output & space_level & "        while (i_" & ds & "<j_" & drr("name") & " && dt_" & ds & ".Rows.Count>i_" & ds & "){ %>" & NL
                            End If
                        Case ".php", ".php(Include)"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                ' $j_ is reset and then set to the counter plus data_top_num. The
                                ' while condition also calls $db->fetch_row, so each pass consumes
                                ' one record and the loop ends early when rows run out.
                                output = output & NL & space_level & "     <?php   $j_" & drr("name") & "=0;" & NL
                                output = output & space_level & "      $j_" & drr("name") & "=$i_" & ds & "+" & drr("data_top_num").ToString & ";" & NL
                                output = output & space_level & "           while($i_" & ds & "<$j_" & drr("name") & " && $r_" & ds & "=$db->fetch_row($result_" & ds & ")){ ?>" & NL
                            End If
                        Case ".jsp", ".jsp(Include)"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & NL & space_level & "     <%   int j_" & drr("name") & "=i_" & drr("name") & "+" & drr("data_top_num").ToString & ";" & NL
                                ' The JSP loop advances the result set in its condition with
                                ' rs_.next(), so the footer only has to bump the counter.
                                output = output & space_level & "        while (i_" & drr("name") & "<j_" & drr("name") & " && rs_" & ds & ".next()){ %>" & NL
                            End If


                    End Select
                End If

            End If
            '将文本转化为表单框
            If drr("is_textbox").ToString = "1" Then

                ' Each control flag below adds its own generator output in this fixed order.
                ' Several flags may be set on one row, and their outputs are then concatenated one
                ' after another inside the region.
                output = output & create_is_textbox_code(dt, div_name, space_level, drr)
            End If


            '将文本转化为隐藏默认值
            If drr("is_hidden").ToString = "1" Then

                output = output & create_is_hidden_code(dt, div_name, space_level, drr)
            End If
            '将文本转化为密码框
            If drr("is_password").ToString = "1" Then

                output = output & create_is_password_code(dt, div_name, space_level, drr)
            End If
            '将文本转化为textarea的
            If drr("is_textarea").ToString = "1" Then

                output = output & create_is_textarea_code(dt, div_name, space_level, drr)
            End If


            '将文本转化为下拉框的
            If drr("is_combox").ToString = "1" Then

                output = output & create_is_combox_code(dt, div_name, space_level, drr)
            End If

            '将文本转化为数据列表框
            If drr("is_data_list").ToString = "1" Then

                output = output & create_is_data_list_code(dt, div_name, space_level, drr)
            End If

            If drr("isVedio").ToString = "1" Then

                output = output & create_video_code(dt, space_level, drr)
            End If

            If drr("is_data_repeater").ToString = "1" Then
                output = output & ""
            End If

            '将文本转化为图片加字的
            If drr("is_button_img").ToString = "1" Then

                output = output & create_is_button_img_code(dt, div_name, space_level, drr)
            End If

            '将文本转化为按钮控件的
            If drr("is_button").ToString = "1" Then

                output = output & create_is_button_code(dt, div_name, space_level, drr)
            End If

            '将文本转化为标签的
            If drr("is_label").ToString = "1" Then

                output = output & create_is_label_code(dt, div_name, space_level, drr)
            End If

            '将文本转化为单选的
            If drr("is_radio").ToString = "1" Then

                output = output & create_is_radio_code(dt, div_name, space_level, drr)
            End If
            '将文本转化为复选的
            If drr("is_checkbox").ToString = "1" Then

                output = output & create_is_checkbox_code(dt, div_name, space_level, drr)
            End If


            '如果页面中有模块是滚动的，那么加入滚动js文件
            If drr("is_scroll").ToString = "1" Then
                ' The scroll script include is added to js_file at most once per generation,
                ' detected by searching for its file name. is_scroll_content is then pasted raw
                ' into the cell opened earlier.
                If js_file.IndexOf("gl_MSClass.js") = -1 Then
                    js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_MSClass.js""></script>" & NL
                End If
                '处理反复读取的问题,读取分页的页面。即将不滚动的，读取到滚动的页面
                If drr("is_scroll_content").ToString <> "" Then

                    output = output & drr("is_scroll_content").ToString

                End If

            End If

            '创建js代码puto网站用
            create_js(dt, space_level, div_name, drr)

            ' A region with no image, no word and no data source gets a line break, so its
            ' indented closing tag starts on a fresh line.
            If drr("is_img") = False And drr("word") = "" And drr("data_table").ToString = "" Then
                output = output & NL
            End If

            '是图片，显示仅图片,有字的情况
            If drr("is_img") = True And drr("data_table").ToString = "" And drr("img_field").ToString = "" And drr("data_link").ToString = "" And drr("link_field").ToString = "" Then
                Dim onMouseOver_img As String = ""
                ' Builds a hover swap of the image source. When jsChangeRecovery is "1",
                ' onMouseOut restores the exported file under all_path_is_absolute.
                If drr("jsChangeImgFile").ToString <> "" Then
                    If drr("jsChangeRecovery").ToString = "1" Then
                        onMouseOver_img = " onMouseOver=""this.src ='" & drr("jsChangeImgFile").ToString & "';"" onMouseOut=""this.src ='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & drr("name") & "." & out_format & "';"""
                    Else
                        onMouseOver_img = " onMouseOver=""this.src ='" & drr("jsChangeImgFile").ToString & "';"""
                    End If

                End If
                Dim bg_color_str As String = ""
                ' The image is wrapped in a link when url is set and type is not 12. The file path
                ' depends on div_name: for div_name "top", name "logo" and out_format "jpg" it is
                ' images/top/top_logo.jpg, and with an empty div_name it is images/logo.jpg.
                If drr("url") <> "" And drr("type") <> 12 Then
                    If div_name <> "" Then
                        output = output & "<a href='" & drr("url") & "' target='" & drr("url_target") & "' title='" & drr("title") & "'><img id='img_" & drr("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & drr("name") & "." & out_format & "' width='" & drr("w") & "' height='" & drr("h") & "' border='0' " & onMouseOver_img & onMouseOver_js_bg & bg_color_str & "/></a>"
                    Else
                        output = output & "<a href='" & drr("url") & "' target='" & drr("url_target") & "' title='" & drr("title") & "'><img id='img_" & drr("name") & "' src='" & all_path_is_absolute & "images/" & drr("name") & "." & out_format & "' width='" & drr("w") & "' height='" & drr("h") & "'  border='0' " & onMouseOver_img & onMouseOver_js_bg & bg_color_str & "/></a>"
                    End If


                Else
                    If div_name <> "" Then
                        output = output & "<img id='img_" & drr("name") & "' src='" & all_path_is_absolute & "images/" & div_name & "/" & div_name & "_" & drr("name") & "." & out_format & "' width='" & drr("w") & "' height='" & drr("h") & "' border='0'  " & onMouseOver_img & onMouseOver_js_bg & bg_color_str & "/>"
                    Else
                        output = output & "<img id='img_" & drr("name") & "' src='" & all_path_is_absolute & "images/" & drr("name") & "." & out_format & "' width='" & drr("w") & "' height='" & drr("h") & "' border='0'  " & onMouseOver_img & onMouseOver_js_bg & bg_color_str & "/>"
                    End If

                End If
            End If

            ' The word is written after any image, so a row with both shows the picture and then
            ' the text inside the same region.
            If drr("word").ToString <> "" Then
                If drr("url") <> "" And drr("type") <> "12" Then
                    ''加字的时候要注意，优先级大大！！
                    If drr("is_now_link_style").ToString <> "" Then
                        output = output & "<a id=""link_" & drr("name") & """ href='" & drr("url") & "' target='" & drr("url_target") & "' title='" & drr("title") & "'>" & drr("word") & "</a>"
                    Else
                        output = output & "<a href='" & drr("url") & "' target='" & drr("url_target") & "' title='" & drr("title") & "'>" & drr("word") & "</a>"
                    End If

                    ' With is_now_link_style set, the anchor carries the id link_name, and a call
                    ' to set_style_now_link with "link_name" and "link_name_now_url_css" follows
                    ' it. gl_function.js is added to js_file first, checked by name so it appears
                    ' once.
                    If drr("is_now_link_style").ToString <> "" Then
                        '找到函数
                        If js_file.IndexOf("gl_function.js") = -1 Then
                            js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
                        End If
                        output = output & NL & space_level & "     <script>set_style_now_link(""link_" & drr("name") & """,""link_" & drr("name") & "_now_url_css"");</script>"
                    End If
                Else
                    ' Without a static link, a data link or link field sends the word through
                    ' create_word_data_link_code; otherwise the word is written raw.
                    If drr("data_link").ToString <> "" Or drr("link_field").ToString <> "" Then
                        output = output & create_word_data_link_code(dt, space_level, drr)
                    Else

                        output = output & drr("word")
                    End If

                End If

            End If


            '是图片，显示数据库里面的图片,执行下面的
            If drr("is_img") = True And (drr("img_field").ToString <> "" Or drr("data_link").ToString <> "") Then
                ' An image field or a data link selects create_data_img_code. A link field alone,
                ' with neither of those, selects create_data_img_link_code below. The two
                ' conditions exclude each other, so at most one of them fires per row.
                output = output & create_data_img_code(dt, space_level, div_name, drr)
            End If

            '背景图片有效
            If drr("is_bg_out") = True And drr("img_field").ToString <> "" Then
                output = output & create_data_bg_code(dt, space_level, div_name, drr)

            End If



            '是图片，显示数据库里面的图片加链接需要判断DB的link是否为空,执行下面的

            If drr("is_img") = True And drr("link_field").ToString <> "" And drr("img_field").ToString = "" And drr("data_link").ToString = "" Then
                output = output & create_data_img_link_code(dt, space_level, div_name, drr)
            End If


            '转化为文本块则是执行下面的
            If drr("template_item_field_title").ToString <> "" And drr("is_swf_switch").ToString <> "1" And drr("is_img") = False Then
                ' The text block is written only for non-image rows that are not animation
                ' switches. Rows with is_swf_switch "1" go to create_flash_switch_code instead.
                output = output & create_text_code(dt, space_level, drr)
            End If

            '转化为文字(值)自定义动画开关
            If drr("is_swf_switch").ToString = "1" Then

                output = output & create_flash_switch_code(dt, space_level, drr)
            End If

            '如果是计时器复选框打开则执行以下
            If drr("ajax_auto_refresh").ToString = "1" Then
                output = output & create_ajax_auto_refresh(dt, space_level, div_name, drr)
            End If

            '--------------------------------------
            '查找子模块,依次调用自身，将子模块信息合并到DIV字符串
            output = output & fill_div(dt, old_space_level, drr("level") + 1, drr("id").ToString, drr("sub_direct").ToString, div_name, lbl, Nothing)


            '针对程序代码生成循环
            If drr("data_top_num") <> "0" Then
                '判断是否生成为静态页面，如果是生产为静态页面，那么程序循环
                If is_create_static = True Then
                    ' The static footer writes the end marker. In div_static_code, it appends the
                    ' item built from the template to program_ plus div_name and the row name,
                    ' advances the counter and closes the loop. The .asp form also steps the
                    ' recordset, and the .aspx form stops once the counter passes 100.
                    Select Case dt_system_set.Rows(0).Item("file_ext")
                        Case ".asp", ".asp(Include)"
                            Dim space_hide As String = ""
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <!--{program_" & div_name & "_" & ds & "}end-->" & NL
                                div_static_code = div_static_code & space_hide & "         program_" & div_name & "_" & drr("name") & "=program_" & div_name & "_" & drr("name") & "&item_" & div_name & "_" & drr("name") & "" & NL
                                div_static_code = div_static_code & space_hide & "         i_" & drr("name") & "=i_" & drr("name") & "+1" & NL
                                div_static_code = div_static_code & space_hide & "         if not rs_" & ds & ".eof then rs_" & ds & ".movenext" & NL
                                div_static_code = div_static_code & space_hide & "     loop" & NL

                            End If

                        Case ".aspx", ".ascx"
                            Dim space_hide As String = ""
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <!--{program_" & div_name & "_" & ds & "}end-->" & NL
                                div_static_code = div_static_code & space_hide & "         program_" & div_name & "_" & drr("name") & "=program_" & div_name & "_" & drr("name") & "+item_" & div_name & "_" & drr("name") & ";" & NL
                                div_static_code = div_static_code & NL & space_hide & "         i_" & ds & "=i_" & ds & "+1;" & NL
                                div_static_code = div_static_code & space_hide & "          if(i_" & ds & ">100) break;" & NL

                                div_static_code = div_static_code & space_hide & "        }" & NL

                            End If

                        Case ".php", ".php(Include)"
                            Dim space_hide As String = ""
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <!--{program_" & div_name & "_" & ds & "}end-->" & NL

                                div_static_code = div_static_code & NL & space_hide & "      $i_" & drr("name") & "=$i_" & drr("name") & "+1;" & NL
                                div_static_code = div_static_code & space_hide & "      } " & NL

                            End If
                        Case ".jsp", ".jsp(Include)"
                            Dim space_hide As String = ""
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <!--{program_" & div_name & "_" & ds & "}end-->" & NL
                                div_static_code = div_static_code & NL & space_hide & "          i_" & drr("name") & "=i_" & drr("name") & "+1;" & NL
                                div_static_code = div_static_code & space_hide & "         if(i_" & drr("name") & ">100) break;" & NL
                                div_static_code = div_static_code & space_hide & "        " & NL

                            End If
                    End Select
                Else

                    ' The live footer leaves out the counter increment when
                    ' check_buttom_is_have_data_top_num reports true, and for .asp the movenext
                    ' too. The .aspx, .php and .jsp loops also break once the counter exceeds 100,
                    ' while .asp relies on data_top_num and eof.
                    Select Case dt_system_set.Rows(0).Item("file_ext")
                        Case ".asp", ".asp(Include)"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <%" & NL
                                If check_buttom_is_have_data_top_num(dt, drr) = True Then

                                Else
                                    output = output & space_level & "          i_" & drr("name") & "=i_" & drr("name") & "+1" & NL
                                    output = output & space_level & "     if not rs_" & ds & ".eof then rs_" & get_data_source_name(dt, drr) & ".movenext" & NL
                                End If

                                output = output & space_level & "     loop%>" & NL

                            End If

                        Case ".aspx", ".ascx"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <%" & NL
                                If check_buttom_is_have_data_top_num(dt, drr) = True Then

                                Else
                                    output = output & space_level & "        i_" & ds & "=i_" & ds & "+1;" & NL
                                End If
                                output = output & space_level & "        if(i_" & ds & ">100) break;" & NL
                                output = output & space_level & "        }%>" & NL
                            End If
                        Case ".php", ".php(Include)"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <?php " & NL
                                If check_buttom_is_have_data_top_num(dt, drr) = True Then

                                Else
                                    output = output & space_level & "         $i_" & ds & "=$i_" & ds & "+1;" & NL
                                End If
                                output = output & space_level & "        if($i_" & ds & ">100) break;" & NL
                                output = output & space_level & "      } ?>" & NL
                            End If
                        Case ".jsp", ".jsp(Include)"
                            If check_buttom_is_have_swf_switch(dt, drr) = False Then
                                output = output & space_level & "     <%" & NL
                                If check_buttom_is_have_data_top_num(dt, drr) = True Then

                                Else
                                    output = output & space_level & "          i_" & drr("name") & "=i_" & drr("name") & "+1;" & NL
                                End If
                                output = output & space_level & "          if(i_" & drr("name") & ">100) break;" & NL
                                output = output & space_level & "        }%>" & NL
                            End If


                    End Select
                End If

            End If


            '页面中有数据源，则多加一个rs,关闭
            If drr("data_table").ToString <> "" Then

                ' Rows with a data source release or merge their results after the loop. Live .asp
                ' closes rs_ plus the data source name and sets it to nothing. In static mode,
                ' .asp and .aspx instead append code that replaces the marked block (start marker,
                ' template, end marker) in html with the accumulated program_ text.
                Select Case dt_system_set.Rows(0).Item("file_ext")
                    Case ".asp", ".asp(Include)"
                        '放在循环的后面
                        If is_create_static = True Then
                            Dim space_code_2 As String = ""
                            div_static_code = div_static_code & space_code_2 & "     rs_" & drr("name") & ".close" & NL
                            div_static_code = div_static_code & space_code_2 & "     set rs_" & drr("name") & "=nothing" & NL
                            div_static_code = div_static_code & space_code_2 & "     html=replace(html,""<!--{program_" & div_name & "_" & drr("name") & "}start-->""&tmplate_item_" & div_name & "_" & drr("name") & "&""<!--{program_" & div_name & "_" & drr("name") & "}end-->"",program_" & div_name & "_" & drr("name") & ")" & NL & NL
                        Else
                            output = output & space_level & "     <%" & NL
                            output = output & space_level & "     rs_" & get_data_source_name(dt, drr) & ".close" & NL
                            output = output & space_level & "     set rs_" & get_data_source_name(dt, drr) & "=nothing" & NL
                            output = output & space_level & "     %>" & NL
                        End If


                    Case ".aspx"
                        '放在循环的后面
                        If is_create_static = True Then
                            Dim space_code_2 As String = ""
                            div_static_code = div_static_code & space_code_2 & "     html=html.Replace(""<!--{program_" & div_name & "_" & drr("name") & "}start-->""+tmplate_item_" & div_name & "_" & drr("name") & "+""<!--{program_" & div_name & "_" & drr("name") & "}end-->"",program_" & div_name & "_" & drr("name") & ");" & NL & NL
                        End If

                    Case ".ascx"
                    Case ".php"
                End Select


            End If
            '在这下加载begin
            If drr("is_scroll").ToString = "1" Then

                ' Closes the scroll cell and the scroll container under the same conditions and
                ' style names that opened them earlier in the row.
                If drr("is_scroll_content").ToString <> "" Or drr("word").ToString <> "" Then
                    output = output & "</td>" & NL
                End If

                Select Case drr("is_scroll_style").ToString
                    Case "Mouseover Scrolling Effect"
                        output = output & space_level & "     </tr></table>" & NL
                    Case "Text Scrolling-up Effect"
                        output = output & space_level & "     </tr></table>" & NL
                    Case "Text Intermittent Scrolling Effect"
                        output = output & space_level & "     </tr></table>" & NL
                    Case "Scrolling Up Effect"
                        output = output & space_level & "     </table>" & NL
                    Case "Scrolling Down Effect"
                        output = output & space_level & "     </table>" & NL
                    Case "Scrolling Left Effect"
                        output = output & space_level & "     </tr></table>" & NL
                    Case "Scrolling Right Effect"
                        output = output & space_level & "     </tr></table>" & NL
                    Case "Continuous Scrolling-up Effect"
                        output = output & space_level & "     </table>" & NL
                    Case "Continuous Scrolling-left Effect"
                        output = output & space_level & "     </tr></table>" & NL
                    Case "Intermittent Scrolling-up Effect"
                        output = output & space_level & "     </table>" & NL
                    Case "Intermittent Scrolling- left Effect"
                        output = output & space_level & "     </tr></table>" & NL
                End Select
                output = output & space_level & "" & NL
            End If

            ' Rows of type "4" get a </form> before html_last and the region's closing tag.
            If drr("type").ToString = "4" Then
                output = output & space_level & "</form>" & NL
            End If


            ' The closing tag name comes from get_label_type for this row, so it has to match the
            ' tag create_divname opened.
            Dim label_type As String = get_label_type(drr)

            If drr("html_last") <> "" Then
                output = output & space_level & drr("html_last") & NL
            End If
            ' Only regions without an image or word get an indented closing tag. Inline content
            ' keeps the closing tag directly after it on the same line.
            If drr("is_img") = False And drr("word") = "" Then
                output = output & space_level & "</" & label_type & ">" & NL
            Else
                output = output & "</" & label_type & ">" & NL
            End If

            '加入链接分型js控制，主要是为防止页面直接打开，而不是利用分型的click事件来打开
            If drr("is_now_link_style").ToString <> "" Then
                ' The gl_function.js include is checked by file name, so js_file gets it at most
                ' once even when many rows use is_now_link_style.
                If js_file.IndexOf("gl_function.js") = -1 Then
                    js_file = js_file & "<script type=""text/javascript"" src=""" & all_path_is_absolute & "js/gl_function.js""></script>" & NL
                End If
                output = output & NL & space_level & "<script>set_style_now_link(""link_" & drr("name") & """,""link_" & drr("name") & "_now_url_css"");</script>"
            End If

            If drr("is_menu").ToString = "1" Then
                ' The menu bottom is written after the region's closing tag, matching the top part
                ' written before the opening tag, so the menu encloses the whole region.
                output = output & create_is_menu_content_code_bottom(dt, space_level, div_name, drr)
            End If

            ' Closes the parent scroll cell with the same style mapping as the opening block:
            ' </td></tr> for vertical styles and </td> for the others.
            If check_up_is_scroll(dt, drr) = True Then
                Select Case get_up_scroll_style(dt, drr)
                    Case "Mouseover Scrolling Effect"
                        output = output & space_level & "</td>" & NL
                    Case "Text Scrolling-up Effect"
                        output = output & space_level & "</td>" & NL
                    Case "Text Intermittent Scrolling Effect"
                        output = output & space_level & "</td>" & NL
                    Case "Scrolling Up Effect"
                        output = output & space_level & "</td></tr>" & NL
                    Case "Scrolling Down Effect"
                        output = output & space_level & "</td></tr>" & NL
                    Case "Scrolling Left Effect"
                        output = output & space_level & "</td>" & NL
                    Case "Scrolling Right Effect"
                        output = output & space_level & "</td>" & NL
                    Case "Continuous Scrolling-up Effect"
                        output = output & space_level & "</td></tr>" & NL
                    Case "Continuous Scrolling-left Effect"
                        output = output & space_level & "</td>" & NL
                    Case "Intermittent Scrolling-up Effect"
                        output = output & space_level & "</td></tr>" & NL
                    Case "Intermittent Scrolling- left Effect"
                        output = output & space_level & "</td>" & NL
                End Select

            End If


            If drr("is_scroll").ToString = "1" Then

                ' The scroll script for this row's own container is written last, outside the
                ' region and any parent cell, so it follows the complete scrolled markup.
                output = output & create_is_scroll_code(dt, div_name, space_level, drr)

            End If
        Next

        ' Returns the joined markup of all rows at this level, each followed by its descendants;
        ' an empty selection returns "".
        Return output
    End Function

#End Region


End Module
