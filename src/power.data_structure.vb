' Checks an Access database opened through Jet OLE DB, and the tables already loaded from it,
' against the tables and columns the rest of the program reads, adding or filling what the checks
' report. check_data_structure works on the file itself: it reads the table list once, creates
' help_line and div_css when their names are absent, and calls check_data_field for each design
' column. Where that call returns False, it runs an UPDATE that fills the column from existing
' columns or with a constant. It then reloads help_line into dt_help_line, clears the select flag
' and ends with check_data_systemset. check_new_data_structure uses no connection and passes
' dt_system_set and dt, each with a column name, a type string and a default value, to
' check_new_data_field; both routines rely on shared module state such as sql, dt and
' dt_system_set, and repeat every check each time they run.
Imports System.Data.OleDb
Partial Module power
    Public Sub check_data_structure(ByVal database As String)
        ' conn is built from the file path and passed to every ExecuteSql, check_data_field and
        ' GetDataTable call below; no Open or Close call appears in this routine.
        Dim conn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & database & ";Persist Security Info=False;Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
        ' ClsGetTables gets its own copy of the connection string rather than conn, so the two
        ' strings must be kept identical or the table list could describe a different file from
        ' the one being changed.
        Dim ct As New ClsGetTables
        ct.CnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & database & ";Persist Security Info=False;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
        ' The table list is read once, before anything is created, so it is a snapshot: both name
        ' searches below test only against it, and a table created in this pass does not appear in
        ' it.
        Dim tables As DataTable = ct.GetAllTables()
        Dim is_find As Boolean = False
        ' Linear scan by exact name; Exit For stops at the first match, and an empty list leaves
        ' is_find False, so the table gets created.
        For i As Integer = 0 To tables.Rows.Count - 1
            If tables.Rows(i)("TABLE_NAME") = "help_line" Then
                is_find = True
                Exit For
            End If
        Next
        If Not is_find Then
            ' Jet DDL: id is an AutoIncrement primary key, x1, y1, x2 and y2 are int columns,
            ' direct is char and Selected is a Yes/No flag; the shared sql variable is overwritten
            ' here and again further down.
            sql = "create table help_line (id autoincrement primary key,direct char,x1 int,y1 int,x2 int,y2 int,Selected yesno)"
            ExecuteSql(conn, sql)
        End If

        ' is_find has to be reset before the second search, otherwise a hit on help_line would
        ' make div_css look present and it would never be created.
        is_find = False
        For i As Integer = 0 To tables.Rows.Count - 1
            If tables.Rows(i)("TABLE_NAME") = "div_css" Then
                is_find = True
                Exit For
            End If
        Next
        If Not is_find Then
            ' Two text columns; the seed row below is inserted only in the same pass that creates
            ' the table, so an existing div_css is never given another row by this routine.
            sql = "create table div_css (div text,css text)"
            ExecuteSql(conn, sql)
            ' The row holds the current div_content and css values, each run through filterHtml
            ' and placed inside single-quoted SQL literals.
            ExecuteSql(conn, "insert into div_css(div,css) values ('" & filterHtml(div_content) & "','" & filterHtml(css) & "')")
        End If

        '创建设计架构表，开始时间：2009-11-2
        If Not check_data_field(conn, dt, "design", "x1", "LONG") Then
            ' Runs only when check_data_field returned False for x1; with no WHERE clause every
            ' design row is filled. The eight coordinates are the box corners: x=10, y=20, w=50,
            ' h=30 gives (x1,y1)=(10,20), (x2,y2)=(60,20), (x3,y3)=(10,50), (x4,y4)=(60,50).
            ExecuteSql(conn, "update design set x1=x")
        End If
        If Not check_data_field(conn, dt, "design", "x2", "LONG") Then
            ' x2 and x4 both take the right edge x+w, so the box at x=10 with w=50 gets 60 in each
            ' of them.
            ExecuteSql(conn, "update design set x2=x+w")
        End If
        If Not check_data_field(conn, dt, "design", "x3", "LONG") Then
            ' x3 repeats x1's left edge; each corner column is filled by its own check, so only
            ' the corners reported False are recomputed.
            ExecuteSql(conn, "update design set x3=x")
        End If
        If Not check_data_field(conn, dt, "design", "x4", "LONG") Then
            ExecuteSql(conn, "update design set x4=x+w")
        End If

        If Not check_data_field(conn, dt, "design", "y1", "LONG") Then
            ExecuteSql(conn, "update design set y1=y")
        End If
        If Not check_data_field(conn, dt, "design", "y2", "LONG") Then
            ' y1 and y2 keep the top edge y, while y3 and y4 below take the bottom edge y+h.
            ExecuteSql(conn, "update design set y2=y")
        End If
        If Not check_data_field(conn, dt, "design", "y3", "LONG") Then
            ExecuteSql(conn, "update design set y3=y+h")
        End If
        If Not check_data_field(conn, dt, "design", "y4", "LONG") Then
            ExecuteSql(conn, "update design set y4=y+h")
        End If

        If Not check_data_field(conn, dt, "design", "area", "LONG") Then
            ' area is the product w*h; the 50 by 30 box above gets 1500.
            ExecuteSql(conn, "update design set area=w*h")
        End If
        '结束
        check_data_field(conn, dt, "design", "sub_direct", "")
        check_data_field(conn, dt, "design", "direct", "")
        check_data_field(conn, dt, "design", "Overlapping", "")

        check_data_field(conn, dt, "design", "back_ground_color", "")
        check_data_field(conn, dt, "design", "text_align", "")
        check_data_field(conn, dt, "design", "border_color", "")
        check_data_field(conn, dt, "design", "border_width", "")

        If Not check_data_field(conn, dt, "design", "cut_is_show", "") Then
            ' The '1' is a quoted string literal written to every row; cut_is_show, is_out_div and
            ' design_is_visible are the only design columns given a constant this way, the others
            ' being derived from x, y, w and h.
            ExecuteSql(conn, "update design set cut_is_show='1'")
        End If
        If Not check_data_field(conn, dt, "design", "is_out_div", "") Then
            ExecuteSql(conn, "update design set is_out_div='1'")
        End If

        check_data_field(conn, dt, "design", "include_file", "")

        check_data_field(conn, dt, "design", "is_swf_switch", "")
        ' Memo is Jet's long-text type; is_swf_files and is_menu_content are the only design
        ' columns here that request it, the rest passing LONG or an empty type string.
        check_data_field(conn, dt, "design", "is_swf_files", "Memo")

        check_data_field(conn, dt, "design", "is_page", "")
        check_data_field(conn, dt, "design", "is_page_seek", "")
        check_data_field(conn, dt, "design", "is_page_data", "")
        check_data_field(conn, dt, "design", "is_page_num", "")

        check_data_field(conn, dt, "design", "is_menu", "")
        check_data_field(conn, dt, "design", "is_menu_content", "Memo")

        If Not check_data_field(conn, dt, "design", "field_len", "LONG") Then
            ' field_len is seeded as w/6, so a box 120 wide gets 20; Jet's / is floating-point
            ' division, so widths not divisible by 6 produce a fraction that is then written into
            ' the LONG column.
            ExecuteSql(conn, "update design set field_len=w/6")
        End If

        check_data_field(conn, dt, "design", "control_caption", "")

        check_data_field(conn, dt, "design", "is_textbox", "")
        check_data_field(conn, dt, "design", "is_textbox_tip", "")
        check_data_field(conn, dt, "design", "is_textbox_color", "")
        check_data_field(conn, dt, "design", "is_textbox_password", "")
        check_data_field(conn, dt, "design", "is_combox", "")
        check_data_field(conn, dt, "design", "is_button_img", "")
        check_data_field(conn, dt, "design", "is_form", "")

        check_data_field(conn, dt, "design", "is_data_list", "")
        check_data_field(conn, dt, "design", "is_data_list_column_num", "")
        check_data_field(conn, dt, "design", "is_data_repeater", "")
        check_data_field(conn, dt, "design", "is_label", "")

        check_data_field(conn, dt, "design", "link_field", "")
        check_data_field(conn, dt, "design", "img_field", "")
        check_data_field(conn, dt, "design", "data_order_field", "")
        check_data_field(conn, dt, "design", "data_order_by", "")

        check_data_field(conn, dt, "design", "is_bold", "")
        check_data_field(conn, dt, "design", "is_scroll", "")
        check_data_field(conn, dt, "design", "is_scroll_style", "")
        check_data_field(conn, dt, "design", "is_scroll_content", "")

        check_data_field(conn, dt, "design", "jsnull", "")
        check_data_field(conn, dt, "design", "jsdate", "")
        check_data_field(conn, dt, "design", "jsnumber", "")
        check_data_field(conn, dt, "design", "jsemail", "")
        check_data_field(conn, dt, "design", "jsurl", "")
        check_data_field(conn, dt, "design", "jsbank", "")

        check_data_field(conn, dt, "design", "jsChangeImgFile", "")
        check_data_field(conn, dt, "design", "jsChangeBgFile", "")
        check_data_field(conn, dt, "design", "jsChangeRecovery", "")

        check_data_field(conn, dt, "design", "preWord", "")
        check_data_field(conn, dt, "design", "lastWord", "")

        check_data_field(conn, dt, "design", "isVedio", "")
        check_data_field(conn, dt, "design", "isVedioType", "")
        check_data_field(conn, dt, "design", "isVedioFile", "")
        check_data_field(conn, dt, "design", "isVedioTable", "")
        check_data_field(conn, dt, "design", "isVedio_data_tj", "")
        check_data_field(conn, dt, "design", "isVedio_data_order_field", "")
        check_data_field(conn, dt, "design", "isVedio_data_order_by", "")
        check_data_field(conn, dt, "design", "isVedioField", "")

        If Not check_data_field(conn, dt, "design", "design_is_visible", "") Then
            ' Same constant-fill pattern as cut_is_show: every design row gets the text '1' only
            ' when the check returns False.
            ExecuteSql(conn, "update design set design_is_visible='1'")
        End If


        ' Loaded only after the help_line check above, so the SELECT finds the table even in a
        ' database that lacked it at the start; the result replaces whatever dt_help_line held.
        dt_help_line = GetDataTable(conn, "select * from help_line")

        ' select is a reserved word in Jet SQL, hence the brackets; every design row is set to
        ' false before the system settings check on the same connection runs as the last step.
        sql = "update design set [select]=false"
        ExecuteSql(conn, sql)

        '检查系统设置表，开始时间：2008-9-2
        check_data_systemset(conn)
    End Sub
    ''' <summary>
    ''' Works on DataTables in memory rather than on the database: no connection is passed, and each
    ''' call gives a table (dt_system_set or dt), a column name, a type string and a default value.
    ''' Most calls pass an empty type; Memo and Boolean are requested only for a few columns.
    ''' </summary>
    Public Sub check_new_data_structure()
        Dim is_find As Boolean
        ' Defaults are always passed as strings, even numeric-looking ones, so font_size gets "12"
        ' and path_is_absolute gets "0".
        check_new_data_field(dt_system_set, "title", "", "Untitled Document")
        check_new_data_field(dt_system_set, "keyword", "", "")
        check_new_data_field(dt_system_set, "description", "", "")
        check_new_data_field(dt_system_set, "js_file", "", "")
        check_new_data_field(dt_system_set, "pre_load_pics", "", "")
        check_new_data_field(dt_system_set, "font_size", "", "12")
        ' The default value includes its trailing semicolon, so "Arial, Helvetica;" is stored
        ' exactly as written.
        check_new_data_field(dt_system_set, "font_family", "", "Arial, Helvetica;")
        check_new_data_field(dt_system_set, "static_html_path", "", "")
        check_new_data_field(dt_system_set, "code_path", "", "")
        check_new_data_field(dt_system_set, "copy_to_path", "", "")
        ' Colour defaults are six-digit hex strings with a leading #, such as "#ffffff" here and
        ' "#ff0000" for color_ul.
        check_new_data_field(dt_system_set, "img_auto_size_bg_color", "", "#ffffff")
        check_new_data_field(dt_system_set, "color_ul", "", "#ff0000")
        check_new_data_field(dt_system_set, "color_li", "", "#ff00ff")
        check_new_data_field(dt_system_set, "color_span", "", "#ff00ff")
        check_new_data_field(dt_system_set, "pic_edit_tool", "", "")
        check_new_data_field(dt_system_set, "path_is_absolute", "", "0")
        check_new_data_field(dt_system_set, "out_path", "", "")
        check_new_data_field(dt_system_set, "site_url", "", "")
        ' These switches use "1" and "0" as text: css_sprite, html_include and ie6_png start at
        ' "1", and ul_li_no_name starts at "0".
        check_new_data_field(dt_system_set, "css_sprite", "", "1")
        check_new_data_field(dt_system_set, "ul_li_no_name", "", "0")
        check_new_data_field(dt_system_set, "html_include", "", "1")
        check_new_data_field(dt_system_set, "ie6_png", "", "1")
        check_new_data_field(dt_system_set, "body_start", "", "")
        check_new_data_field(dt_system_set, "body_end", "", "")
        check_new_data_field(dt_system_set, "body_start_include", "", "")
        check_new_data_field(dt_system_set, "body_end_include", "", "")

        ' From here on every column goes to dt; border colour and style default to empty, while
        ' each side's width defaults to "0".
        check_new_data_field(dt, "border_style", "", "")
        check_new_data_field(dt, "border_bottom_color", "", "")
        check_new_data_field(dt, "border_bottom_style", "", "")
        check_new_data_field(dt, "border_bottom_width", "", "0")
        check_new_data_field(dt, "border_top_color", "", "")
        check_new_data_field(dt, "border_top_style", "", "")
        check_new_data_field(dt, "border_top_width", "", "0")
        check_new_data_field(dt, "border_left_color", "", "")
        check_new_data_field(dt, "border_left_style", "", "")
        check_new_data_field(dt, "border_left_width", "", "0")
        check_new_data_field(dt, "border_right_color", "", "")
        check_new_data_field(dt, "border_right_style", "", "")
        check_new_data_field(dt, "border_right_width", "", "0")
        check_new_data_field(dt, "pre_load_pic", "", "0")

        check_new_data_field(dt, "overflow", "", "")
        check_new_data_field(dt, "height_auto", "", "")
        check_new_data_field(dt, "title", "", "")

        check_new_data_field(dt, "w_100", "", "0")
        check_new_data_field(dt, "w_auto", "", "0")
        check_new_data_field(dt, "h_auto", "", "0")
        check_new_data_field(dt, "display", "", "1")

        ' The three action_* columns request Memo, as do html_text, js_condition, server_click,
        ' html_pre and html_last further down.
        check_new_data_field(dt, "action_click", "Memo", "")
        check_new_data_field(dt, "action_mouse_over", "Memo", "")
        check_new_data_field(dt, "action_mouse_out", "Memo", "")

        '开始时间：2009-9-2
        check_new_data_field(dt, "is_pages_num", "", "0")
        check_new_data_field(dt, "is_textarea", "", "0")
        check_new_data_field(dt, "is_pages_content", "", "0")
        check_new_data_field(dt, "is_radio", "", "0")
        check_new_data_field(dt, "is_checkbox", "", "0")
        check_new_data_field(dt, "is_label", "", "0")
        check_new_data_field(dt, "is_hidden", "", "0")
        '结束时间：2009-9-2

        '开始时间：2009-12-24
        check_new_data_field(dt, "is_scroll", "", "0")
        '结束时间：2009-12-24

        '开始时间：2009-12-29
        check_new_data_field(dt, "is_menu_font_size", "", "14")
        check_new_data_field(dt, "is_menu_font_bold", "", "1")
        check_new_data_field(dt, "is_menu_bg_color", "", "#ff0000")
        check_new_data_field(dt, "is_menu_bg_color", "", "#ff0000")
        '结束时间：2009-12-29

        '开始时间：2009-12-30
        check_new_data_field(dt, "is_menu_html_content", "", "0")

        check_new_data_field(dt, "is_menu_height", "", "")
        check_new_data_field(dt, "is_menu_Direction", "", "Horizontal Direction") '菜单方向 Horizontal Direction,Vertical Direction
        check_new_data_field(dt, "is_menu_bg", "", "")
        check_new_data_field(dt, "is_menu_text_align", "", "")
        '开始时间：2010-2-7
        check_new_data_field(dt, "position", "", "")
        '开始时间：2010-8-8
        check_new_data_field(dt, "is_substring", "", "1")

        '开始时间：2010-12-9
        check_new_data_field(dt, "html_text", "Memo", "")
        ' is_bg_repert_x and is_bg_repert_y are the only calls requesting a Boolean type; their
        ' default is the text "False", which check_new_data_field receives as a string like every
        ' other default.
        check_new_data_field(dt, "is_bg_repert_x", "Boolean", "False")
        check_new_data_field(dt, "is_bg_repert_y", "Boolean", "False")

        '开始时间：2010-12-30
        check_new_data_field(dt, "control_caption", "", "")
        check_new_data_field(dt, "bg_width", "", "1")

        '开始时间：2011-1-17
        check_new_data_field(dt, "bg_repeat", "", "")
        check_new_data_field(dt, "bg_postion", "", "")

        '开始时间：2011-3-22
        check_new_data_field(dt, "js_condition", "Memo", "")

        '开始时间：2011-3-16
        check_new_data_field(dt, "FILTER_alpha", "", "100")

        '开始时间：2011-3-31
        check_new_data_field(dt, "title_field", "", "")
        check_new_data_field(dt, "alt_field", "", "")
        check_new_data_field(dt, "ajax_show_field", "", "")
        check_new_data_field(dt, "ajax_update_show_field", "", "")
        check_new_data_field(dt, "data_ajax_show_field", "", "0")
        check_new_data_field(dt, "data_ajax_update_show_field", "", "0")

        '开始时间：2011-11-10
        check_new_data_field(dt, "is_flash", "", "0")
        check_new_data_field(dt, "is_flash_transparent", "", "0")
        check_new_data_field(dt, "is_flash_file", "", "")
        check_new_data_field(dt, "is_insert_pic", "", "0")
        check_new_data_field(dt, "is_insert_pic_url", "", "")
        check_new_data_field(dt, "is_insert_data_add_code", "", "0")
        check_new_data_field(dt, "is_insert_data_edit_code", "", "0")
        check_new_data_field(dt, "is_insert_data_add_edit_code", "", "0")
        check_new_data_field(dt, "is_insert_data_add_edit_code_table", "", "")
        check_new_data_field(dt, "float", "", "")
        '开始时间：2011-12-14
        check_new_data_field(dt, "type", "", "0")
        check_new_data_field(dt, "server_click", "Memo", "")
        check_new_data_field(dt, "is_password", "", "0")
        check_new_data_field(dt, "link_normal", "", "")
        check_new_data_field(dt, "link_visited", "", "")
        check_new_data_field(dt, "link_hover", "", "")
        check_new_data_field(dt, "link_active", "", "")
        check_new_data_field(dt, "text_decoration", "", "")
        check_new_data_field(dt, "link_normal_other_css", "", "")
        check_new_data_field(dt, "link_visited_other_css", "", "")
        check_new_data_field(dt, "link_hover_other_css", "", "")
        check_new_data_field(dt, "link_active_other_css", "", "")

        '开始时间：2012-1-3
        check_new_data_field(dt, "padding", "", "0")
        check_new_data_field(dt, "padding_left", "", "0")
        check_new_data_field(dt, "padding_right", "", "0")
        check_new_data_field(dt, "padding_top", "", "0")
        check_new_data_field(dt, "padding_bottom", "", "0")

        '开始时间：2012-4-24
        check_new_data_field(dt, "is_li_list", "", "0")

        '开始时间：2012-4-25
        check_new_data_field(dt, "is_data_banner", "", "0")

        '开始时间：2012-5-31
        check_new_data_field(dt, "is_html_tab", "", "0")
        ' Some defaults are caption text rather than flags, such as "Title Bar on the Top" here
        ' and "From File" for is_swf_switch_content_type, so the stored default is that exact
        ' wording.
        check_new_data_field(dt, "is_html_tab_captions_position", "", "Title Bar on the Top")

        '开始时间：2012-6-14
        check_new_data_field(dt, "is_html_tab_bg", "", "")
        check_new_data_field(dt, "is_html_tab_captions", "", "")
        check_new_data_field(dt, "is_html_tab_captions_link", "", "")
        check_new_data_field(dt, "is_html_tab_captions_link_target", "", "")
        check_new_data_field(dt, "is_html_tab_captions_width", "", "")
        check_new_data_field(dt, "is_html_tab_captions_select_bgs", "", "")
        check_new_data_field(dt, "is_html_tab_captions_not_select_bgs", "", "")
        check_new_data_field(dt, "is_html_tab_captions_total_width", "", "0")
        check_new_data_field(dt, "is_html_tab_captions_selected_condition", "", "")
        '开始时间：2012-7-19
        check_new_data_field(dt, "is_html_tab_captions_menu", "", "")
        '开始时间：2012-9-13
        check_new_data_field(dt, "is_html_tab_caption_bg", "", "")
        check_new_data_field(dt, "is_html_tab_caption_bg_color", "", "")
        check_new_data_field(dt, "is_html_tab_caption_pre_width", "", "1")
        check_new_data_field(dt, "is_html_tab_caption_pre_height", "", "1")
        check_new_data_field(dt, "is_html_tab_caption_pre_content", "", "")
        ' Tab caption boxes default to 90 by 30, and both the selected and the unselected caption
        ' font sizes default to "12".
        check_new_data_field(dt, "is_html_tab_caption_width", "", "90")
        check_new_data_field(dt, "is_html_tab_caption_height", "", "30")
        check_new_data_field(dt, "is_html_tab_caption_padding_up", "", "0")

        check_new_data_field(dt, "is_html_tab_caption_not_selected_bg_img", "", "")
        check_new_data_field(dt, "is_html_tab_caption_not_selected_font_color", "", "")
        check_new_data_field(dt, "is_html_tab_caption_not_selected_font_size", "", "12")
        check_new_data_field(dt, "is_html_tab_caption_not_selected_font_bold", "", "0")
        check_new_data_field(dt, "is_html_tab_caption_not_selected_bg_color", "", "")

        check_new_data_field(dt, "is_html_tab_caption_selected_bg_img", "", "")
        check_new_data_field(dt, "is_html_tab_caption_selected_font_color", "", "")
        check_new_data_field(dt, "is_html_tab_caption_selected_font_size", "", "12")
        check_new_data_field(dt, "is_html_tab_caption_selected_font_bold", "", "0")
        check_new_data_field(dt, "is_html_tab_caption_selected_bg_color", "", "")

        check_new_data_field(dt, "is_html_tab_caption_space_bg", "", "")
        check_new_data_field(dt, "is_html_tab_caption_space_bg_color", "", "")
        check_new_data_field(dt, "is_html_tab_caption_space_width", "", "1")
        check_new_data_field(dt, "is_html_tab_caption_space_height", "", "1")
        check_new_data_field(dt, "is_html_tab_caption_space_content", "", "")
        check_new_data_field(dt, "is_html_tab_caption_space_align", "", "")

        check_new_data_field(dt, "is_html_tab_content_space_margin_top", "", "0")

        check_new_data_field(dt, "is_html_tab_caption_last_bg", "", "")
        check_new_data_field(dt, "is_html_tab_caption_last_bg_color", "", "")
        check_new_data_field(dt, "is_html_tab_caption_last_content", "", "")
        check_new_data_field(dt, "is_html_tab_caption_last_align", "", "")

        check_new_data_field(dt, "is_html_tab_content_have", "", "0")
        check_new_data_field(dt, "is_html_tab_content_bg", "", "")
        check_new_data_field(dt, "is_html_tab_content_bg_color", "", "")
        check_new_data_field(dt, "is_html_tab_content_margin_top", "", "0")
        check_new_data_field(dt, "is_html_tab_content_margin_left", "", "0")

        check_new_data_field(dt, "is_html_tab_item", "", "0")
        check_new_data_field(dt, "is_html_tab_item_father", "", "")
        check_new_data_field(dt, "is_html_tab_item_caption", "", "")


        '补CSS生成的代码
        check_new_data_field(dt, "is_txt_to_html", "", "0")
        '开始时间：2013-8-5
        check_new_data_field(dt, "upload_path", "", "/uppic/")

        '开始时间：2013-12-6
        check_new_data_field(dt, "is_menu_width", "", "100")
        ' Menu text and border colours default to black "#000000", the border width to "1", and
        ' the width set just above to "100".
        check_new_data_field(dt, "is_menu_color", "", "#000000")
        check_new_data_field(dt, "is_menu_space_bg", "", "")
        check_new_data_field(dt, "is_menu_space_bg_height", "", "2")
        check_new_data_field(dt, "is_menu_border_width", "", "1")
        check_new_data_field(dt, "is_menu_border_color", "", "#000000")

        '开始时间：2013-4-10
        check_new_data_field(dt, "is_swf_show_title", "", "1")
        check_new_data_field(dt, "is_swf_switch_bg_color", "", "#ff0000")
        check_new_data_field(dt, "is_swf_switch_color", "", "#ffffff")
        check_new_data_field(dt, "is_swf_switch_button_color", "", "#ffffff")
        check_new_data_field(dt, "is_swf_switch_type", "", "Bcastr3")
        check_new_data_field(dt, "is_swf_switch_content_type", "", "From File")
        check_new_data_field(dt, "is_swf_switch_time", "", "5")
        check_new_data_field(dt, "is_data_banner_name", "", "")

        '开始时间：2014-1-8
        check_new_data_field(dt, "html_pre", "Memo", "")
        check_new_data_field(dt, "html_last", "Memo", "")
        check_new_data_field(dt, "ctl_name", "", "")
        check_new_data_field(dt, "ctl_items", "", "")
        check_new_data_field(dt, "scroll_style", "", "")

        '开始时间：2014-2-23
        check_new_data_field(dt, "line_height", "", "")
        check_new_data_field(dt, "font_family", "", "")

        '开始时间：2014-5-19
        check_new_data_field(dt, "ctl_html_type", "", "")
        check_new_data_field(dt, "ctl_net_html_type", "", "")
        '开始时间：2014-7-10
        check_new_data_field(dt, "css_name_style", "", "ID")
        check_new_data_field(dt, "no_html", "", "0")

        '开始时间：2014-8-20
        check_new_data_field(dt, "img_auto_scale", "", "1")

        '开始时间：2014-8-30
        '自动生成FORM
        check_new_data_field(dt, "form_action", "", "")
        check_new_data_field(dt, "form_js_submit", "", "")
        check_new_data_field(dt, "form_target", "", "")
        check_new_data_field(dt, "form_method", "", "")
        check_new_data_field(dt, "form_enctype", "", "")
        check_new_data_field(dt, "form_server_submit", "", "")
        ' form_AJAX is the only form_* column with a non-empty default, "0"; the other form
        ' settings start empty.
        check_new_data_field(dt, "form_AJAX", "", "0")
        check_new_data_field(dt, "ctl_bind_field", "", "")
        check_new_data_field(dt, "ctl_value", "", "")
        check_new_data_field(dt, "guanlian_field", "", "")

        '开始时间：2015-1-5
        '是否可控移动
        check_new_data_field(dt, "is_control_move", "", "")
        check_new_data_field(dt, "is_control_left_id", "", "")
        check_new_data_field(dt, "is_control_right_id", "", "")

        check_new_data_field(dt, "is_now_link_style", "", "")
        check_new_data_field(dt, "vedio_field_path", "", "")

        '特效
        check_new_data_field(dt, "Special_effects", "", "")
        check_new_data_field(dt, "Special_effects_content", "", "")

        '是否自动Ajax
        check_new_data_field(dt, "ajax_auto_refresh", "", "0")
        '是否自动刷新时间
        check_new_data_field(dt, "ajax_auto_refresh_time", "", "")

        check_new_data_field(dt, "css_other", "", "")
        check_new_data_field(dt, "link_from_function", "", "")
        check_new_data_field(dt, "is_button", "", "0")
        check_new_data_field(dt, "is_textbox_jsdate", "", "0")

        check_new_data_field(dt, "css", "", "")

        check_new_data_field(dt, "is_menu_x", "", "")
        check_new_data_field(dt, "is_menu_y", "", "")

        ' is_menu_FILTER_alpha starts at "100", the same default FILTER_alpha was given, while
        ' FILTER_alpha_sub_div_no starts at "1".
        check_new_data_field(dt, "is_menu_FILTER_alpha", "", "100")

        'css布局所有子件间距
        check_new_data_field(dt, "FILTER_alpha_sub_div_no", "", "1")

        '是否控制是否移动
        check_new_data_field(dt, "is_control_move_loop", "", "1")
        ' is_control_move_loop starts at "1", is_control_move_auto at "0" and
        ' is_control_move_auto_time at "1".
        check_new_data_field(dt, "is_control_move_auto", "", "0")
        check_new_data_field(dt, "is_control_move_auto_time", "", "1")

        '背景图片
        check_new_data_field(dt, "bg_img", "", "")


        '开始时间：2015-5-10
        '是否内置动态form
        check_new_data_field(dt, "is_textbox_net", "", "0")

        ' Each *_net control flag defaults to "0", as do the matching flags checked earlier, such
        ' as is_password, is_textarea and is_radio.
        check_new_data_field(dt, "is_password_net", "", "0")
        check_new_data_field(dt, "is_textarea_net", "", "0")
        check_new_data_field(dt, "is_combox_net", "", "0")
        check_new_data_field(dt, "is_radio_net", "", "0")
        check_new_data_field(dt, "is_checkbox_net", "", "0")
        check_new_data_field(dt, "is_button_img_net", "", "0")
        check_new_data_field(dt, "is_button_net", "", "0")

        '开始时间：2015-5-28
        '设计器设计的生成代码
        check_new_data_field(dt, "design_div_pre", "", "")
        ' The design_div_* and design_css columns pass an empty type string, unlike html_pre and
        ' html_last, which request Memo.
        check_new_data_field(dt, "design_div_end", "", "")
        check_new_data_field(dt, "design_css", "", "")

        '开始时间：2015-6-30
        '菜单单类宽度
        check_new_data_field(dt, "is_menu_item_w", "", "100")
        '菜单单项高度
        check_new_data_field(dt, "is_menu_item_h", "", "20")
        '菜单内容的左边距
        check_new_data_field(dt, "is_menu_content_margin_left", "", "5")
        ' The menu content margins for left, right and top all default to "5".
        check_new_data_field(dt, "is_menu_content_margin_right", "", "5")
        check_new_data_field(dt, "is_menu_content_margin_top", "", "5")

        '开始时间：2016-4-23
        '指定样式名称
        check_new_data_field(dt, "css_name", "", "")

        '开始时间：2016-5-29
        '视频源一
        check_new_data_field(dt, "vedio_source1", "", "")
        '背景图片
        check_new_data_field(dt, "bg_img", "", "")

    End Sub
End Module
