' Adds rectangular slices to the shared layout table `dt` and selects slices with a drag
' rectangle. `add` converts a screen rectangle into unscaled layout coordinates by removing the
' `ctl_cut` offset and dividing by `percent`. It then places the new row under the deepest slice
' that fully encloses it and records the ancestry path in `rootid`. `add_aspnet_form` reuses `add`
' to create one page-sized form slice for the .aspx output type only. `area_select` compares rows
' in screen scale (layout value × `percent`) and writes the `select` column along with the
' `flag_select_id` and `flag_select_index` strings that other code reads.
Partial Public Module power
    '增加一个切片
    Public Function add(ByVal Ctl_cut1 As ctl_cut, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal is_tab_item As String, ByVal is_html_tab_item_father As String, ByVal is_html_tab_item_caption As String, ByVal fields() As String, ByVal values() As String) As String
        ' Any new slice marks the document as unsaved.
        _is_Save = False
        Dim dr As DataRow
        Dim _area As Integer = 0
        Dim new_field_len As Integer
        Dim font_size As String = dt_system_set.Rows(0)("font_size")
        Dim font_color As String = ""

        Dim str_id As String = "0"
        Dim new_id As Integer = 0
        Dim upid As Integer
        Dim rootid As String
        Dim level As Integer
        Dim new_x As Integer = 0
        Dim new_y As Integer = 0
        Dim new_w As Integer = 0
        Dim new_h As Integer = 0
        Dim Select_item As Boolean = False
        Dim lock As Boolean = True
        Dim Oldx As Integer = 0
        Dim Oldy As Integer = 0
        Dim is_bg_out As Boolean = False
        Dim is_img As Boolean = False
        Dim url As String = ""
        Dim name As String


        Dim word As String = ""

        Dim dtx As DataTable

        Dim x1, x2, x3, x4, y1, y2, y3, y4 As Integer
  
        x1 = 0
        y1 = 0

        x2 = 0
        y2 = 0

        x3 = 0
        y3 = 0

        x4 = 0
        y4 = 0
        new_field_len = 0

        ' The caller passes "True" or "False" text, and it is stored as "1" or "0". The later `If
        ' is_tab_item` relies on VB converting "1" to True and "0" to False.
        If is_tab_item = "True" Then
            is_tab_item = "1"
        Else
            is_tab_item = "0"
        End If

        ' The current drawing mode picks the slice type code. Any other mode leaves the initial
        ' "0".
        Select Case operation_flag
            Case "ul"
                str_id = "1"
            Case "li"
                str_id = "2"
            Case "切片"
                str_id = "0"
        End Select
        ' Screen coordinates are made relative to the cut control and then divided by the zoom.
        ' For example, x=250, _x=50 and percent=2 gives x=100. Assigning the Double quotient back
        ' to an Integer rounds it.
        x = x - Ctl_cut1._x
        y = y - Ctl_cut1._y

        x = x / percent
        y = y / percent
        w = w / percent
        h = h / percent
        ' The four corners run clockwise from top-left to bottom-right. For x=100, y=40, w=30 and
        ' h=20 they are (100,40), (130,40), (100,60) and (130,60).
        x1 = x
        y1 = y

        x2 = x + w
        y2 = y

        x3 = x
        y3 = y + h

        x4 = x + w
        y4 = y + h

        name = ""
        new_x = x
        new_y = y
        new_w = w
        new_h = h
        Select_item = False
        lock = True
        Oldx = x
        Oldy = y
        is_bg_out = False
        is_img = False
        url = ""
        _area = new_w * new_h
        new_field_len = count_field_len(new_w, new_h, False, dt_system_set.Rows(0)("font_size"))
        ' The parent is found by full containment. A candidate row's rectangle must cover the new
        ' rectangle on all sides. Ordering by level desc means the first row is the innermost
        ' container. In tab mode only rows of the same tab father and caption qualify, and quotes
        ' in the caption are doubled for the filter expression.
        If is_tab_item Then
            dtx = GetDataTableFromDataTable(1, dt, "is_html_tab_item='1' and is_html_tab_item_father='" + is_html_tab_item_father + "' and is_html_tab_item_caption='" + is_html_tab_item_caption.Replace("'", "''") + "' and x<=" & new_x & " and y<=" & new_y & " and x+w>=" & new_x + new_w & " and y+h>=" & new_y + new_h & "", "level desc")
        Else
            dtx = GetDataTableFromDataTable(1, dt, "x<=" & new_x & " and y<=" & new_y & " and x+w>=" & new_x + new_w & " and y+h>=" & new_y + new_h & "", "level desc")
        End If
        If dtx.Rows.Count > 0 Then
            level = dtx.Rows(0)("level") + 1
            upid = dtx.Rows(0)("id")
            rootid = dtx.Rows(0)("rootid")
        Else
            level = 1
            upid = 0
            rootid = ","
        End If

        dr = dt.NewRow()
        dr("type") = str_id
        dr("name") = name
        dr("x") = new_x
        dr("y") = new_y
        dr("w") = new_w
        dr("h") = new_h
        dr("select") = Select_item
        dr("lock") = lock
        dr("oldx") = Oldx
        dr("oldy") = Oldy
        dr("level") = level
        dr("upid") = upid
        dr("is_bg_out") = is_bg_out
        dr("rootid") = rootid
        dr("is_img") = is_img
        dr("url") = url
        dr("url_target") = "_self"
        dr("word") = word
        dr("font_size") = font_size
        dr("font_color") = font_color
        dr("data_top_num") = 0
        dr("cut_is_show") = "1"
        dr("x1") = x1
        dr("x2") = x2
        dr("x3") = x3
        dr("x4") = x4
        dr("y1") = y1
        dr("y2") = y2
        dr("y3") = y3
        dr("y4") = y4
        dr("is_out_div") = "1"
        dr("field_len") = new_field_len

        dr("design_is_visible") = "1"
        dr("area") = _area
        dr("is_deal") = 0
        dr("display") = "1"
        dr("is_html_tab_item") = is_tab_item
        dr("is_html_tab_item_father") = is_html_tab_item_father
        dr("is_html_tab_item_caption") = is_html_tab_item_caption
        dr("is_template_item") = False
        ' The CSS naming style follows the global `cut` setting, not the `Ctl_cut1` argument.
        If cut.css_name_model = "id" Then
            dr("css_name_style") = "ID"
        Else
            dr("css_name_style") = "CLASS"
        End If
        ' Caller-supplied column values overwrite the defaults above. `values` must have at least
        ' as many entries as `fields`.
        For i As Integer = 0 To fields.Length - 1
            dr(fields(i)) = values(i)
        Next
        dt.Rows.Add(dr)
        ' The id is read only after the row is added, so it depends on the table assigning it on
        ' insert.
        new_id = dr("id")

        ' The path gains the new id. For example, a parent rootid of ",3," with new id 7 gives
        ' ",3,7,". The name and control name are then derived from the id on the row just
        ' appended, which is the last row.
        rootid += new_id & ","
        dt.Rows(dt.Rows.Count - 1)("name") = new_id
        dt.Rows(dt.Rows.Count - 1)("rootid") = rootid
        dt.Rows(dt.Rows.Count - 1)("ctl_name") = "ctl_" & new_id
        put_operation()
        ' The result is "parentId|newId", with parentId 0 for a top-level slice.
        Return upid & "|" & new_id
    End Function
    '增加aspnet form
    Public Sub add_aspnet_form(ByVal Ctl_cut1 As ctl_cut)
        ' Only the .aspx output type reaches the form creation. Every listed html, asp, php and
        ' jsp type exits early.
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".html" : Exit Sub
            Case ".html(Include)" : Exit Sub
            Case ".htm" : Exit Sub
            Case ".htm(Include)" : Exit Sub
        End Select
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".asp" : Exit Sub
            Case ".asp(Include)" : Exit Sub
        End Select
        Select Case dt_system_set.Rows(0)("file_ext")
            Case ".aspx"
                Dim tx As Boolean = False
                ' At most one form slice is created. The sub returns if a type "4" row named
                ' asp_net_form already exists.
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("type") = "4" And dt.Rows(i)("name") = "asp_net_form" Then
                        tx = True
                        Exit For
                    End If
                Next
                If tx Then Exit Sub
                ' The cut offset is added here because `add` subtracts it, so the form starts at
                ' layout origin 0,0 and spans the whole image divided by the zoom.
                Dim asp_net_form_ctl_name As String = add(Ctl_cut1, 0 + Ctl_cut1._x, 0 + Ctl_cut1._y, Ctl_cut1.pic_image.Width, Ctl_cut1.pic_image.Height, False, "", "")
                ' `add` appends its row, so the last row is the form slice being configured.
                dt.Rows(dt.Rows.Count - 1)("name") = "asp_net_form"
                dt.Rows(dt.Rows.Count - 1)("type") = "4"
                dt.Rows(dt.Rows.Count - 1)("h_auto") = "1"
                dt.Rows(dt.Rows.Count - 1)("w_100") = "1"
                dt.Rows(dt.Rows.Count - 1)("text_align") = "center"

            Case ".php" : Exit Sub
            Case ".php(Include)" : Exit Sub
            Case ".jsp" : Exit Sub
            Case ".jsp(Include)" : Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Snapshots every slice's current position into oldx/oldy so later moves have a reference
    ''' point.
    ''' </summary>
    Public Sub init_old_position()
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("oldx") = dt.Rows(i)("x")
            dt.Rows(i)("oldy") = dt.Rows(i)("y")
        Next
    End Sub
    ''' <summary>
    ''' Selects slices that lie wholly inside the rectangle dragged between p1 and p2, in screen
    ''' coordinates.
    ''' </summary>
    Public Sub area_select(ByVal p1 As Point, ByVal p2 As Point, ByVal cut As ctl_cut)
        flag_select_id = ","
        flag_select_index = ","

        Dim x1, x2, y1, y2 As Integer
        Dim Select_item As Boolean
        Dim strid, str_tab_item As String
        str_tab_item = ""
        If cut._is_show_tab_item Then
            str_tab_item = " and is_html_tab_item='1' and is_html_tab_item_father='" & cut._is_html_tab_item_father & "' and is_html_tab_item_caption='" & cut._is_html_tab_item_caption.Replace("'", "''") & "'"
        End If

        strid = ","

        ' The four branches order the corners so that (x1,y1) is top-left whatever direction the
        ' drag took. If either axis has equal values, no branch matches and all four bounds stay
        ' 0.
        If p2.X > p1.X And p2.Y > p1.Y Then
            x1 = p1.X : y1 = p1.Y : x2 = p2.X : y2 = p2.Y
        End If

        If p2.X > p1.X And p2.Y < p1.Y Then
            x1 = p1.X : y1 = p2.Y : x2 = p2.X : y2 = p1.Y
        End If

        If p2.X < p1.X And p2.Y > p1.Y Then
            x1 = p2.X : y1 = p1.Y : x2 = p1.X : y2 = p2.Y
        End If

        If p2.X < p1.X And p2.Y < p1.Y Then
            x1 = p2.X : y1 = p2.Y : x2 = p1.X : y2 = p1.Y
        End If
        ' Only the control offset is removed. The zoom is not divided out here, because the row
        ' values are scaled up by `percent` in the test below.
        x1 = x1 - cut._x
        y1 = y1 - cut._y
        x2 = x2 - cut._x
        y2 = y2 - cut._y
        Dim str_tab_item_1 As String
        For i As Integer = 0 To dt.Rows.Count - 1
            Select_item = True
            ' In tab mode, rows outside the current tab are skipped entirely, so their existing
            ' select flag is left as it was.
            If cut._is_show_tab_item Then
                str_tab_item_1 = " and is_html_tab_item='1' and is_html_tab_item_father='" & cut._is_html_tab_item_father & "' and is_html_tab_item_caption='" & cut._is_html_tab_item_caption.Replace("'", "''") & "'"
                If dt.Rows(i)("is_html_tab_item").ToString = "0" Or Not dt.Rows(i)("is_html_tab_item_father").ToString = cut._is_html_tab_item_father Or Not dt.Rows(i)("is_html_tab_item_caption").ToString = cut._is_html_tab_item_caption Then
                    Continue For
                End If
            End If


            ' A row qualifies only when its scaled rectangle is fully inside the drag box. For
            ' example, x=10, w=5 at percent=2 needs x1<=20 and x2>=30.
            If (x1 <= dt.Rows(i)("x") * percent) And (x2 >= (dt.Rows(i)("x") * percent + dt.Rows(i)("w") * percent)) And (y1 <= (dt.Rows(i)("y") * percent)) And (y2 >= (dt.Rows(i)("y") * percent) + (dt.Rows(i)("h") * percent)) Then

                ' With no display filter switched on, every enclosed row is selected. Otherwise a
                ' row is selected if it matches at least one active filter. A row matching several
                ' filters is appended to the id and index lists once per match.
                If Not cut._is_show_cut_bg And Not cut._is_show_cut_img And Not cut._is_show_cut_data_table And Not cut._is_show_cut_control And Not cut._is_show_cut_field Then
                    strid = strid & dt.Rows(i)("id") & ","
                    dt.Rows(i)("select") = True
                    flag_select_index = flag_select_index & i & ","
                    Select_item = False
                Else

                    If cut._is_show_cut_img And dt.Rows(i)("is_img") Then
                        strid = strid & dt.Rows(i)("id") & ","
                        dt.Rows(i)("select") = True
                        flag_select_index = flag_select_index & i & ","
                        Select_item = False
                    End If

                    If cut._is_show_cut_bg And dt.Rows(i)("is_bg_out") Then
                        strid = strid & dt.Rows(i)("id") & ","
                        dt.Rows(i)("select") = True
                        flag_select_index = flag_select_index & i & ","
                        Select_item = False
                    End If
                    If cut._is_show_cut_data_table And Not dt.Rows(i)("data_table").ToString = "" Then

                        strid = strid & dt.Rows(i)("id") & ","
                        dt.Rows(i)("select") = True
                        flag_select_index = flag_select_index & i & ","
                        Select_item = False
                    End If

                    If cut._is_show_cut_control And (dt.Rows(i)("is_textbox").ToString = "1" Or dt.Rows(i)("is_textarea").ToString = "1" Or dt.Rows(i)("is_label").ToString = "1" Or dt.Rows(i)("is_combox").ToString = "1" Or dt.Rows(i)("is_radio").ToString = "1" Or dt.Rows(i)("is_data_list").ToString = "1" Or dt.Rows(i)("is_button_img").ToString = "1" Or dt.Rows(i)("is_checkbox").ToString = "1" Or dt.Rows(i)("is_data_repeater").ToString = "1") Then

                        strid = strid & dt.Rows(i)("id") & ","
                        dt.Rows(i)("select") = True
                        flag_select_index = flag_select_index & i & ","
                        Select_item = False

                    End If

                    If cut._is_show_cut_field And (Not dt.Rows(i)("template_item_field_title").ToString = "" Or Not dt.Rows(i)("img_field").ToString = "") Then

                        strid = strid & dt.Rows(i)("id") & ","
                        dt.Rows(i)("select") = True
                        flag_select_index = flag_select_index & i & ","
                        Select_item = False

                    End If


                End If
            End If

            ' Rows that were considered but not selected are explicitly deselected, so a new drag
            ' replaces the previous selection.
            If Select_item Then
                dt.Rows(i)("select") = False
            End If
        Next
        ' `strid` starts as "," and so is never empty. The selected-id list, for example ",4,9,",
        ' is therefore always stored.
        If Not strid = "" Then
            flag_select_id = strid
        End If

    End Sub


End Module
