' Finishes mouse gestures on the cut-editing surface and draws single cuts. On left-button
' release, PictureBox1_MouseUp branches on power.operation_flag and power.flag_select, which it
' shares with the control's other handlers along with flag, p1 and p2. Depending on those, it
' commits a help line, creates a cut from the dragged rectangle, resizes, moves, toggles or
' area-selects cuts in power.dt, and then clears flag and repaints. mouse_move_cute writes final
' positions for selected, unlocked rows, either by offset or snapped to _find_point, and rebuilds
' their corner and area columns. show_cut filters a row by visibility, type and level before
' drawing it.
Imports System.Drawing.Drawing2D

Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Ends whatever gesture power.operation_flag names. Most branches clear flag, and some set the
    ''' mode back to "select", so the next press starts fresh.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If Me.pic_image Is Nothing Then Exit Sub
        ' The snap flags are cleared before the button test, so a release of any button drops a
        ' pending snap. mouse_move_cute is only called later in this method, after _find_x and
        ' _find_y are already False.
        _find_x = False
        _find_y = False


        ' Non-left buttons return here without reaching the final flag reset.
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If
        Select Case power.operation_flag
            Case "help_line_move"
                ' Handles only the first selected help line, because both paths end with Exit For.
                ' It is deselected, and it is removed when its end point plus the offsets falls
                ' inside the 20-pixel band. For example, X2 = 5 and _x = 10 gives 15 < 20, so the
                ' line is removed.
                For q = 0 To power.dt_help_line.Rows.Count - 1
                    If power.dt_help_line.Rows(q).Item("Selected") = True Then
                        power.dt_help_line.Rows(q).Item("Selected") = False
                        If power.dt_help_line.Rows(q).Item("X2") + _x < 20 Or power.dt_help_line.Rows(q).Item("y2") + _y < 20 Then
                            power.dt_help_line.Rows.RemoveAt(q)
                            Exit For
                        Else
                            Exit For
                        End If
                    End If
                Next
                flag = False
                power.operation_flag = "select"
                PictureBox1.Refresh()
            Case "help_line"
                p2.X = e.X
                p2.Y = e.Y
                ' A help line is kept only when the release point lies beyond 20 on both axes. The
                ' start is stored from p1 as it is, and the end is the mouse point minus _x and
                ' _y.
                If p2.X > 20 And p2.Y > 20 Then
                    dr_help_line.Item("x1") = p1.X
                    dr_help_line.Item("y1") = p1.Y
                    dr_help_line.Item("x2") = p2.X - _x
                    dr_help_line.Item("y2") = p2.Y - _y
                    dr_help_line.Item("Selected") = False
                    power.dt_help_line.Rows.Add(dr_help_line)
                End If
                flag = False
                power.operation_flag = "select"
                PictureBox1.Refresh()
            Case "bg_move"
                flag = False
                PictureBox1.Refresh()
            Case "切片", "ul", "li"
                ' The threshold of more than 2 on both axes makes p1 and p2 differ in X and in Y,
                ' so exactly one of the four branches below runs. Each branch passes the top-left
                ' corner and a positive width and height. For example, p1 = (50,40) and p2 =
                ' (20,90) take the third branch, which calls add(Me, 20, 40, 30, 50).
                If Math.Abs(p2.X - p1.X) > 2 And Math.Abs(p2.Y - p1.Y) > 2 And flag = True Then
                    Dim _ids As String = ""
                    If p2.X > p1.X And p2.Y > p1.Y Then
                        _ids = power.add(Me, p1.X, p1.Y, p2.X - p1.X, p2.Y - p1.Y, Me._is_show_tab_item, Me._is_html_tab_item_father, Me._is_html_tab_item_caption)
                    End If
                    If p2.X > p1.X And p2.Y < p1.Y Then
                        _ids = power.add(Me, p1.X, p2.Y, p2.X - p1.X, p1.Y - p2.Y, Me._is_show_tab_item, Me._is_html_tab_item_father, Me._is_html_tab_item_caption)
                    End If
                    If p2.X < p1.X And p2.Y > p1.Y Then
                        _ids = power.add(Me, p2.X, p1.Y, p1.X - p2.X, p2.Y - p1.Y, Me._is_show_tab_item, Me._is_html_tab_item_father, Me._is_html_tab_item_caption)
                    End If
                    If p2.X < p1.X And p2.Y < p1.Y Then
                        _ids = power.add(Me, p2.X, p2.Y, p1.X - p2.X, p1.Y - p2.Y, Me._is_show_tab_item, Me._is_html_tab_item_father, Me._is_html_tab_item_caption)
                    End If
                    ' An empty result from power.add means no cut was reported, so _add_cut is
                    ' raised only when an id string came back.
                    If _ids <> "" Then
                        Me._add_cut_ids = _ids
                        RaiseEvent _add_cut(sender, e)
                    End If

                    p1 = p2
                End If
                flag = False
                PictureBox1.Refresh()
            Case "select"
                ' Resize mode: power.update_cute_size receives the release point, and the events
                ' are raised only when the mouse actually moved.
                If power.flag_select = "cut_size" And flag = True Then
                    ' In dialog mode the method returns before the cursor, mode and flag are
                    ' reset.
                    If Me._is_dlg = True Then Exit Sub
                    If p1 <> p2 Then
                        power.update_cute_size(Me, p2.X, p2.Y)
                        RaiseEvent _update_cut_size(sender, e)
                        RaiseEvent _update_panel_property(sender, e)
                    End If
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    power.ps.direct = ""
                    power.flag_select = ""
                    p1 = p2
                    flag = False
                    PictureBox1.Refresh()
                ElseIf power.flag_select = "" And flag = True Then
                    ' When p1 differs from p2, the gesture was a drag, and the selected cuts are
                    ' moved. Otherwise it was a click, which toggles the cut under the pointer.
                    If p1 <> p2 Then
                        If Me._is_dlg = True Then Exit Sub
                        Me.mouse_move_cute(sender, e, flag, p1, p2)
                        power.flag_select = ""
                        flag = False
                        PictureBox1.Refresh()
                    Else
                        Dim p As Point
                        ' The hit test uses the mouse point minus _x and _y.
                        p.X = e.X - Me._x
                        p.Y = e.Y - Me._y
                        Dim _cut_name As String = power.select_cut(Me, p, Me._is_dlg)
                        ' _select_cut_name is a list in which each name ends with "|". Prefixing
                        ' "|" lets the first name match like the rest. For example, with "a|b|",
                        ' clicking b searches "|a|b|" for "|b|", replaces it with "|" to get
                        ' "|a|", and drops the first character, leaving "a|". Clicking c instead
                        ' appends, giving "a|b|c|".
                        If _cut_name <> "" AndAlso ("|" + Me._select_cut_name).IndexOf("|" + _cut_name + "|") <> -1 Then
                            Me._select_cut_name = ("|" + Me._select_cut_name).Replace("|" + _cut_name + "|", "|").Substring(1)
                        ElseIf _cut_name <> "" Then
                            Me._select_cut_name = Me._select_cut_name + _cut_name + "|"
                        End If

                        RaiseEvent _select_cut(sender, e)

                        RaiseEvent _update_panel_property(sender, e)
                        flag = False

                        PictureBox1.Refresh()
                    End If
                ElseIf power.flag_select = "框选" And flag = True Then
                    ' Box selection uses the release point as the second corner, and
                    ' power.area_select receives both corners.
                    p2.X = e.X
                    p2.Y = e.Y
                    power.area_select(p1, p2, Me)

                    power.flag_select = ""
                    RaiseEvent _select_cut(sender, e)
                    RaiseEvent _update_panel_property(sender, e)
                    flag = False
                    PictureBox1.Refresh()
                End If
        End Select
        ' Runs for every left-button release that reaches the end, including modes the Select Case
        ' does not match.
        flag = False
    End Sub
    ''' <summary>
    ''' Applies the final drag result to every row whose select is True and whose lock is False. The
    ''' flag parameter is not read. Offsets are divided by power.percent, and VB's / gives a
    ''' non-integer quotient. For example, p1.X = 100, p2.X = 160 and percent = 2 give x = oldx +
    ''' 30.
    ''' </summary>
    Public Sub mouse_move_cute(ByVal sender As Object, ByVal e As System.EventArgs, ByVal flag As Boolean, ByVal p1 As Point, ByVal p2 As Point)
        Dim i As Integer = 0

        Dim flag_update_cut_move As Boolean = False
        ' When power.get_string_char_num reports more than 2 for "," in power.flag_select_id, both
        ' axes move by plain offset and snapping is ignored.
        If power.get_string_char_num(power.flag_select_id, ","c) > 2 Then
            For i = 0 To power.dt.Rows.Count - 1 Step 1
                If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                    power.dt.Rows(i).Item("y") = power.dt.Rows(i).Item("oldy") - (p1.Y - p2.Y) / _
                    power.percent
                    power.dt.Rows(i).Item("x") = power.dt.Rows(i).Item("oldx") - (p1.X - p2.X) / _
                    power.percent

                End If
            Next
        Else
            ' With a vertical snap, directions 1 and 2 put y at _find_point.Y - _y, and directions
            ' 3 and 4 also subtract _find_point.Height. Any other direction value leaves y
            ' unchanged.
            If _find_y Then
                Select Case _find_direct_y
                    Case 1
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("y") = _find_point.Y - _y

                            End If
                        Next
                    Case 2
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("y") = _find_point.Y - _y

                            End If
                        Next
                    Case 3
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("y") = _find_point.Y - _find_point.Height - _y

                            End If
                        Next
                    Case 4
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("y") = _find_point.Y - _find_point.Height - _y

                            End If
                        Next
                End Select
            Else
                For i = 0 To power.dt.Rows.Count - 1 Step 1
                    If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                        power.dt.Rows(i).Item("y") = power.dt.Rows(i).Item("oldy") - (p1.Y - p2.Y) / _
                        power.percent
                    End If
                Next
            End If

            ' The horizontal snap mirrors the vertical one, using _find_point.X and Width, and
            ' falls back to the offset move when _find_x is False.
            If _find_x Then
                Select Case _find_direct_x
                    Case 1
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("x") = _find_point.X - _x

                            End If
                        Next
                    Case 2
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("x") = _find_point.X - _x

                            End If
                        Next
                    Case 3
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("x") = _find_point.X - _find_point.Width - _x

                            End If
                        Next
                    Case 4
                        For i = 0 To power.dt.Rows.Count - 1 Step 1
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                power.dt.Rows(i).Item("x") = _find_point.X - _find_point.Width - _x

                            End If
                        Next
                End Select
            Else
                For i = 0 To power.dt.Rows.Count - 1 Step 1
                    If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                        power.dt.Rows(i).Item("x") = power.dt.Rows(i).Item("oldx") - (p1.X - p2.X) / _
                        power.percent
                    End If
                Next
            End If

        End If

        ' Commits the move. oldx and oldy take the new position, so the next drag offsets from
        ' here. The corners are rebuilt clockwise from the top-left: x1,y1 top-left, x2,y2
        ' top-right, x3,y3 bottom-left and x4,y4 bottom-right. For example, x = 10 and w = 30 give
        ' x2 = x4 = 40. The area is w times h.
        For i = 0 To power.dt.Rows.Count - 1 Step 1
            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                power.dt.Rows(i).Item("oldx") = power.dt.Rows(i).Item("x")
                power.dt.Rows(i).Item("oldy") = power.dt.Rows(i).Item("y")
                power.dt.Rows(i).Item("x1") = power.dt.Rows(i).Item("x")
                power.dt.Rows(i).Item("x2") = power.dt.Rows(i).Item("x") + power.dt.Rows(i).Item("w")
                power.dt.Rows(i).Item("x3") = power.dt.Rows(i).Item("x")
                power.dt.Rows(i).Item("x4") = power.dt.Rows(i).Item("x") + power.dt.Rows(i).Item("w")

                power.dt.Rows(i).Item("y1") = power.dt.Rows(i).Item("y")
                power.dt.Rows(i).Item("y2") = power.dt.Rows(i).Item("y")
                power.dt.Rows(i).Item("y3") = power.dt.Rows(i).Item("y") + power.dt.Rows(i).Item("h")
                power.dt.Rows(i).Item("y4") = power.dt.Rows(i).Item("y") + power.dt.Rows(i).Item("h")

                power.dt.Rows(i).Item("area") = power.dt.Rows(i).Item("w") * power.dt.Rows(i).Item("h")
                flag_update_cut_move = True
            End If
        Next
        ' The move events are raised only if at least one selected, unlocked row exists.
        If flag_update_cut_move = True Then
            RaiseEvent _update_cut_move(sender, e)
            RaiseEvent _update_panel_property(sender, e)
        End If
    End Sub

    ''画切片
    Private Sub show_cut(ByVal e As PaintEventArgs, ByVal dr As DataRow, ByVal fill_color As Color)
        ' Only rows whose cut_is_show text is "1" are drawn.
        If dr.Item("cut_is_show").ToString() <> "1" Then Exit Sub
        ' Type "4" rows are drawn in blue regardless of level. Their selection outline is drawn
        ' only outside dialog mode.
        If dr.Item("type").ToString = "4" Then
            DrawRectangleRectangle_form(e, dr.Item("name"), dr.Item("x"), dr.Item("y"), dr.Item("w"), dr.Item("h"), Color.Blue)
            If dr.Item("select") And Me.is_dlg = False Then
                DrawRectangleRectangle_select(e, dr.Item("name"), dr.Item("x"), dr.Item("y"), dr.Item("w"), dr.Item("h"))
            End If
        Else
            If power.level1 = True And dr.Item("level") = 1 Then
                show_cut_detail(e, dr, fill_color)
            End If
            If power.level2 = True And dr.Item("level") = 2 Then
                show_cut_detail(e, dr, fill_color)
            End If
            If power.level3 = True And dr.Item("level") = 3 Then
                show_cut_detail(e, dr, fill_color)
            End If
            If power.level4 = True And dr.Item("level") = 4 Then
                show_cut_detail(e, dr, fill_color)
            End If
            If power.level5 = True And dr.Item("level") = 5 Then
                show_cut_detail(e, dr, fill_color)
            End If
            If power.level6 = True And dr.Item("level") = 6 Then
                show_cut_detail(e, dr, fill_color)
            End If
            If power.level7 = True And dr.Item("level") = 7 Then
                show_cut_detail(e, dr, fill_color)
            End If
            If power.level8 = True And dr.Item("level") = 8 Then
                show_cut_detail(e, dr, fill_color)
            End If
            ' Levels 9 and above share the power.level9 switch. For example, a row at level 12 is
            ' drawn when level9 is True. A row whose level is 0, or whose level switch is off, is
            ' not drawn.
            If power.level9 = True And dr.Item("level") >= 9 Then
                show_cut_detail(e, dr, fill_color)
            End If

        End If

    End Sub

  
End Class
