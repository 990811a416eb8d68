' Handles mouse movement over the picture box of the cutting control. Depending on
' power.operation_flag, it turns the cursor position into drag points, pan offsets or helper-line
' positions. Screen points relate to image coordinates through the pan offset (_x, _y) and the
' zoom factor power.percent, so image pixel v appears at v * power.percent + offset. Slicing and
' resizing modes clamp the point to the drawn image, then snap it to nearby helper lines in
' power.dt_help_line and, when AutoAlign is on, to region edges in power.dt. The flag field tells
' hovering from an active drag, p1 and p2 hold the anchor and the moving point, and _find_point
' with _find_x/_find_y report a snap for the repaint that ends each branch.
Imports DevExpress.XtraEditors.Repository
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Windows.Forms
Imports System.Drawing.Text
Imports ocr.BaiduOCR
Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Runs on every mouse move and only updates fields and repaints; it relies on flag, p1 and the
    ''' per-row oldx/oldy values already being set when a drag begins.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' The raw cursor position is stored before any early exit, so now_p stays current even
        ' when no image is loaded.
        now_p.X = e.Location.X
        now_p.Y = e.Location.Y
        If pic_image Is Nothing Then
            Exit Sub
        End If
        ' This flag is set only once an image is present.
        _is_in_selected = True
        If pic_image Is Nothing Then
            Exit Sub
        End If
        ' The mode string in power.operation_flag picks the branch; an unmatched value leaves only
        ' now_p and _is_in_selected changed.
        Select Case power.operation_flag
            Case "help_line_move"
                Dim i As Integer
                ' Moves the first helper line whose Selected flag is set; direct "1" rows are
                ' placed by X2 and direct "2" rows by y2.
                For i = 0 To power.dt_help_line.Rows.Count - 1
                    If power.dt_help_line.Rows(i).Item("direct") = "1" And power.dt_help_line.Rows(i).Item("Selected") = True Then
                        ' The stored position is relative to the image origin (mouse minus pan
                        ' offset), so the line keeps its place over the image when the view is
                        ' panned; e.g. e.X 250 with _x 50 stores 200.
                        power.dt_help_line.Rows(i).Item("X2") = e.X - _x
                        PictureBox1.Refresh()
                        ' Exit For stops at the first selected line, so only one line moves per
                        ' event even if several rows are flagged.
                        Exit For
                    End If
                    If power.dt_help_line.Rows(i).Item("direct") = "2" And power.dt_help_line.Rows(i).Item("Selected") = True Then
                        power.dt_help_line.Rows(i).Item("y2") = e.Y - _y
                        PictureBox1.Refresh()
                        Exit For
                    End If
                Next
                PictureBox1.Refresh()
            ' While a helper line is being placed, p2 just follows the cursor so the paint step
            ' can preview it.
            Case "help_line"
                p2.X = e.X
                p2.Y = e.Y
                PictureBox1.Refresh()
            Case "bg_move"
                ' When _is_dlg is set, panning and the slicing modes below ignore the mouse.
                If _is_dlg Then
                    Exit Sub
                End If
                If flag Then
                    p2.X = e.X
                    p2.Y = e.Y
                    ' Panning adds the cursor's movement since the previous event to the offset;
                    ' e.g. p1 (100, 100) and a cursor at (110, 95) give _x += 10 and _y -= 5, and
                    ' _old_x/_old_y keep a copy of the new offset.
                    _x = _x + (p2.X - p1.X)
                    _y = _y + (p2.Y - p1.Y)
                    _old_x = _x
                    _old_y = _y
                    ' Making p2 the new anchor keeps each step incremental; without it, every
                    ' event would add the whole distance from the press point again.
                    p1 = p2
                    PictureBox1.Refresh()
                End If
            ' The three slicing modes share one path. Without a drag, p1 tracks the cursor as a
            ' hover marker; during a drag, p2 tracks the free corner. Both get the same clamp and
            ' snap steps.
            Case "切片", "ul", "li"
                If _is_dlg Then
                    Exit Sub
                End If
                If Not flag Then
                    ' Snap flags are cleared on every move, so a guide is shown only when this
                    ' very move found an edge.
                    _find_x = False
                    _find_y = False
                    check_picturebox(e)
                    p1.X = e.X
                    p1.Y = e.Y
                    ' Clamps p1 to the drawn image rectangle, from (_x, _y) to (_x + Width *
                    ' percent, _y + Height * percent); e.g. an 800-pixel-wide image at percent 0.5
                    ' with _x 20 limits X to 20..420.
                    If p1.X > pic_image.Width * power.percent + _x Then
                        p1.X = Convert.ToInt32(pic_image.Width * power.percent + _x)
                    End If
                    If p1.Y > pic_image.Height * power.percent + _y Then
                        p1.Y = Convert.ToInt32(pic_image.Height * power.percent + _y)
                    End If
                    If p1.X < _x Then
                        p1.X = _x
                    End If
                    If p1.Y < _y Then
                        p1.Y = _y
                    End If

                    Dim i As Integer
                    ' Helper-line snap works in screen pixels: a line counts when its position
                    ' plus the pan offset lies within 2 pixels of the point, inclusive at both
                    ' ends; if several lines qualify, the last one in the table wins.
                    For i = 0 To power.dt_help_line.Rows.Count - 1
                        If power.dt_help_line.Rows(i).Item("direct") = "1" And power.dt_help_line.Rows(i).Item("X2") + _x >= p1.X - 2 And power.dt_help_line.Rows(i).Item("X2") + _x <= p1.X + 2 Then
                            p1.X = power.dt_help_line.Rows(i).Item("X2") + _x
                        End If
                        If power.dt_help_line.Rows(i).Item("direct") = "2" And power.dt_help_line.Rows(i).Item("y2") + _y >= p1.Y - 2 And power.dt_help_line.Rows(i).Item("y2") + _y <= p1.Y + 2 Then
                            p1.Y = power.dt_help_line.Rows(i).Item("y2") + _y
                        End If
                    Next
                    ' AutoAlign snapping runs after the helper-line snap and overrides it on any
                    ' axis where a region edge is found.
                    If AutoAlign Then
                        ' The point is converted to image units by removing the offset and
                        ' dividing by percent, then matched against region top edges with a strict
                        ' window of under 2 image pixels. InvariantCulture keeps a dot as the
                        ' decimal separator so the filter text parses under any system locale.
                        ' Example: p1.Y 130, _y 30 and percent 0.5 give 200, which matches a
                        ' region with y 201 since 199 < 200 < 203.
                        power.sql = "(y-2)<" & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+2)"
                        Dim dt As DataTable = power.GetDataTableFromDataTable(power.dt, power.sql, "y desc")
                        ' Row 0 is used, so with the "y desc" sort the largest matching top edge
                        ' wins; the point is mapped back to screen units and also stored in
                        ' _find_point for the guide.
                        If dt.Rows.Count > 0 Then
                            p1.Y = dt.Rows(0).Item("y") * power.percent + _y
                            _find_point.Y = dt.Rows(0).Item("y") * power.percent + _y
                            _find_y = True
                        Else
                            ' Bottom edges (y + h) are tried only when no top edge matched, so a
                            ' top edge always takes priority on the Y axis.
                            power.sql = "(y+h-2)<" & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+h+2)"
                            dt = power.GetDataTableFromDataTable(power.dt, power.sql, "y3 desc")
                            If dt.Rows.Count > 0 Then
                                p1.Y = (dt.Rows(0).Item("y") + dt.Rows(0).Item("h")) * power.percent + _y
                                _find_point.Y = (dt.Rows(0).Item("y") + dt.Rows(0).Item("h")) * power.percent + _y
                                _find_y = True
                            End If
                        End If

                        ' The X axis repeats the same two steps, with left edges x first and then
                        ' right edges x + w, independent of the Y result; a point can snap on one
                        ' axis, both, or neither.
                        power.sql = "(x-2)<" & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+2)"
                        dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x desc")
                        If dt.Rows.Count > 0 Then
                            p1.X = dt.Rows(0).Item("x") * power.percent + _x
                            _find_point.X = dt.Rows(0).Item("x") * power.percent + _x
                            _find_x = True
                        Else
                            power.sql = "(x+w-2)<" & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+w+2)"
                            dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x2 desc")
                            If dt.Rows.Count > 0 Then
                                p1.X = (dt.Rows(0).Item("x") + dt.Rows(0).Item("w")) * power.percent + _x
                                _find_point.X = (dt.Rows(0).Item("x") + dt.Rows(0).Item("w")) * power.percent + _x
                                _find_x = True
                            End If
                        End If
                    End If
                    PictureBox1.Refresh()
                Else
                    ' During the drag, the same clamp and snap sequence is applied to p2, leaving
                    ' the anchor p1 fixed from the press.
                    p2.X = e.X
                    p2.Y = e.Y
                    _find_x = False
                    _find_y = False
                    check_picturebox(e)
                    If p2.X > pic_image.Width * power.percent + _x Then
                        p2.X = Convert.ToInt32(pic_image.Width * power.percent + _x)
                    End If
                    If p2.Y > pic_image.Height * power.percent + _y Then
                        p2.Y = Convert.ToInt32(pic_image.Height * power.percent + _y)
                    End If
                    If p2.X < _x Then
                        p2.X = _x
                    End If
                    If p2.Y < _y Then
                        p2.Y = _y
                    End If

                    Dim i As Integer
                    For i = 0 To power.dt_help_line.Rows.Count - 1
                        If power.dt_help_line.Rows(i).Item("direct") = "1" And power.dt_help_line.Rows(i).Item("X2") + _x >= p2.X - 2 And power.dt_help_line.Rows(i).Item("X2") + _x <= p2.X + 2 Then
                            p2.X = power.dt_help_line.Rows(i).Item("X2") + _x
                        End If
                        If power.dt_help_line.Rows(i).Item("direct") = "2" And power.dt_help_line.Rows(i).Item("y2") + _y >= p2.Y - 2 And power.dt_help_line.Rows(i).Item("y2") + _y <= p2.Y + 2 Then
                            p2.Y = power.dt_help_line.Rows(i).Item("y2") + _y
                        End If
                    Next
                    If AutoAlign Then
                        power.sql = "(y-2)<" & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+2)"
                        Dim dt As DataTable = power.GetDataTableFromDataTable(power.dt, power.sql, "y desc")
                        If dt.Rows.Count > 0 Then
                            p2.Y = dt.Rows(0).Item("y") * power.percent + _y
                            _find_point.Y = dt.Rows(0).Item("y") * power.percent + _y
                            _find_y = True
                        Else
                            power.sql = "(y+h-2)<" & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+h+2)"
                            dt = power.GetDataTableFromDataTable(power.dt, power.sql, "y3 desc")
                            If dt.Rows.Count > 0 Then
                                p2.Y = (dt.Rows(0).Item("y") + dt.Rows(0).Item("h")) * power.percent + _y
                                _find_point.Y = (dt.Rows(0).Item("y") + dt.Rows(0).Item("h")) * power.percent + _y
                                _find_y = True
                            End If
                        End If

                        power.sql = "(x-2)<" & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+2)"
                        dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x desc")
                        If dt.Rows.Count > 0 Then
                            p2.X = dt.Rows(0).Item("x") * power.percent + _x
                            _find_point.X = dt.Rows(0).Item("x") * power.percent + _x
                            _find_x = True
                        Else
                            power.sql = "(x+w-2)<" & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+w+2)"
                            dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x2 desc")
                            If dt.Rows.Count > 0 Then
                                p2.X = (dt.Rows(0).Item("x") + dt.Rows(0).Item("w")) * power.percent + _x
                                _find_point.X = (dt.Rows(0).Item("x") + dt.Rows(0).Item("w")) * power.percent + _x
                                _find_x = True
                            End If
                        End If
                    End If
                    PictureBox1.Refresh()
                End If
            ' In selection mode, hovering checks borders; dragging draws a box, resizes, or moves
            ' the selected regions, as chosen by power.flag_select.
            Case "select"

                ' Without a drag, only check_border runs for the cursor position, and the handler
                ' returns after repainting.
                If Not flag Then
                    check_border(e.X, e.Y)
                    PictureBox1.Refresh()
                    Exit Sub
                End If
                ' Box selection clamps p2 only at the control's top-left corner (0, 0), not at the
                ' image, so the box can reach past the picture.
                If power.flag_select = "框选" And flag = True Then
                    check_picturebox(e)
                    p2.X = e.X
                    p2.Y = e.Y
                    If p2.X <= 0 Then p2.X = 0
                    If p2.Y <= 0 Then p2.Y = 0
                    PictureBox1.Refresh()
                ElseIf power.flag_select = "cut_size" And flag = True Then
                    check_picturebox(e)
                    p2.X = e.X
                    p2.Y = e.Y
                    If p2.X >= pic_image.Width * power.percent + _x Then
                        p2.X = Convert.ToInt32(pic_image.Width * power.percent + _x)
                    End If
                    If p2.Y >= pic_image.Height * power.percent + _y Then
                        p2.Y = Convert.ToInt32(pic_image.Height * power.percent + _y)
                    End If
                    If p2.X <= 0 + _x Then
                        p2.X = 0 + _x
                    End If
                    If p2.Y <= 0 + _y Then
                        p2.Y = 0 + _y
                    End If
                    If AutoAlign Then
                        ' This is the same edge snap as the slicing modes, but "select=False"
                        ' skips selected regions, so the box being resized does not snap to its
                        ' own edges.
                        power.sql = "(y-2)<" & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+2) and select=False"
                        Dim dt As DataTable = power.GetDataTableFromDataTable(power.dt, power.sql, "y desc")
                        If dt.Rows.Count > 0 Then
                            p2.Y = dt.Rows(0).Item("y") * power.percent + _y
                            ' Here _find_point takes the snapped p2 directly rather than
                            ' recomputing it from the row.
                            _find_point.Y = p2.Y
                            _find_y = True
                        Else
                            power.sql = "(y+h-2)<" & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+h+2) and select=False"
                            dt = power.GetDataTableFromDataTable(power.dt, power.sql, "y3 desc")
                            If dt.Rows.Count > 0 Then
                                p2.Y = (dt.Rows(0).Item("y") + dt.Rows(0).Item("h")) * power.percent + _y
                                _find_point.Y = p2.Y
                                _find_y = True
                            End If
                        End If

                        power.sql = "(x-2)<" & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+2) and select=False"
                        dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x desc")
                        If dt.Rows.Count > 0 Then
                            p2.X = dt.Rows(0).Item("x") * power.percent + _x
                            _find_point.X = p2.X
                            _find_x = True
                        Else
                            power.sql = "(x+w-2)<" & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p2.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+w+2) and select=False"
                            dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x2 desc")
                            If dt.Rows.Count > 0 Then
                                p2.X = (dt.Rows(0).Item("x") + dt.Rows(0).Item("w")) * power.percent + _x
                                _find_point.X = p2.X
                                _find_x = True
                            End If
                        End If
                    End If
                    PictureBox1.Refresh()
                ElseIf flag Then
                    Me.Cursor = Cursors.Hand
                    p2.X = e.X
                    p2.Y = e.Y
                    ' Alignment for moves runs only when power.get_string_char_num returns 2 for
                    ' power.flag_select_id with the comma character; otherwise p2 simply follows
                    ' the cursor.
                    If power.get_string_char_num(power.flag_select_id, ","c) = 2 Then
                        _find_y = False
                        _find_x = False
                        Dim i As Integer
                        ' _find_point and the flags are shared, so with several selected regions a
                        ' later matching row overwrites what an earlier one found.
                        For i = 0 To power.dt.Rows.Count - 1
                            ' Only selected, unlocked regions are tested; other rows produce no
                            ' guides.
                            If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                Dim dt As DataTable

                                Dim _t_y As Decimal
                                ' This projects the new top edge in image units: the press-time
                                ' oldy shifted by the drag distance divided by percent; e.g. oldy
                                ' 100, p1.Y 300, p2.Y 280 and percent 2 give 100 - 10 = 90.
                                _t_y = power.dt.Rows(i).Item("oldy") - (p1.Y - p2.Y) / power.percent
                                ' The "id<>" clause keeps the moving region from matching itself;
                                ' a hit here is recorded as _find_direct_y 1, top against top.
                                power.sql = "(y-2)<" & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & "<(y+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "y desc")
                                If dt.Rows.Count > 0 Then
                                    ' The expression reduces algebraically to p2.Y, so the cursor
                                    ' point is kept and the match is reported only through
                                    ' _find_point, _find_y and the direction code.
                                    p2.Y = dt.Rows(0).Item("y") + _y + (p2.Y - dt.Rows(0).Item("y") - _y)
                                    _find_point.Y = dt.Rows(0).Item("y") + _y
                                    ' The width and height of the moving region are stored
                                    ' alongside the matched edge position.
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_y = True
                                    _find_direct_y = 1
                                End If

                                ' Checks the moving top against other regions' bottoms (direction
                                ' 2). This check runs even after a top-to-top match, so a later
                                ' hit overwrites the earlier _find_point and direction.
                                power.sql = "(y+h-2)<" & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & "<(y+h+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "y3 desc")
                                If dt.Rows.Count > 0 Then
                                    p2.Y = dt.Rows(0).Item("y") + dt.Rows(0).Item("h") + _y + (p2.Y - dt.Rows(0).Item("y") - dt.Rows(0).Item("h") - _y)
                                    _find_point.Y = dt.Rows(0).Item("y") + dt.Rows(0).Item("h") + _y
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_y = True
                                    _find_direct_y = 2
                                End If


                                ' The same pair of checks for the moving region's bottom edge,
                                ' oldy + h shifted by the drag, records direction 3 against tops
                                ' and 4 against bottoms.
                                _t_y = power.dt.Rows(i).Item("oldy") + power.dt.Rows(i).Item("h") - (p1.Y - p2.Y) / power.percent
                                power.sql = "(y-2)<" & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & "<(y+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "y desc")
                                If dt.Rows.Count > 0 Then
                                    p2.Y = dt.Rows(0).Item("y") + _y + (p2.Y - dt.Rows(0).Item("y") - _y)
                                    _find_point.Y = dt.Rows(0).Item("y") + _y
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_y = True
                                    _find_direct_y = 3
                                End If

                                power.sql = "(y+h-2)<" & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_y, System.Globalization.CultureInfo.InvariantCulture) & "<(y+h+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "y3 desc")
                                If dt.Rows.Count > 0 Then
                                    p2.Y = dt.Rows(0).Item("y") + dt.Rows(0).Item("h") + _y + (p2.Y - dt.Rows(0).Item("y") - dt.Rows(0).Item("h") - _y)
                                    _find_point.Y = dt.Rows(0).Item("y") + dt.Rows(0).Item("h") + _y
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_y = True
                                    _find_direct_y = 4
                                End If

                                Dim _t_x As Decimal
                                ' Horizontal checks mirror the vertical ones using oldx and oldx +
                                ' w, giving _find_direct_x 1 to 4 for left-left, left-right,
                                ' right-left and right-right matches.
                                _t_x = power.dt.Rows(i).Item("oldx") - (p1.X - p2.X) / power.percent
                                power.sql = "(x-2)<" & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & "<(x+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x desc")
                                If dt.Rows.Count > 0 Then
                                    p2.X = dt.Rows(0).Item("x") + _x + (p2.X - dt.Rows(0).Item("x") - _x)
                                    _find_point.X = dt.Rows(0).Item("x") + _x
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_x = True
                                    _find_direct_x = 1
                                End If

                                power.sql = "(x+w-2)<" & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & "<(x+w+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x2 desc")
                                If dt.Rows.Count > 0 Then
                                    p2.X = dt.Rows(0).Item("x") + dt.Rows(0).Item("w") + _x + (p2.X - dt.Rows(0).Item("x") - dt.Rows(0).Item("w") - _x)
                                    _find_point.X = dt.Rows(0).Item("x") + dt.Rows(0).Item("w") + _x
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_x = True
                                    _find_direct_x = 2
                                End If

                                _t_x = power.dt.Rows(i).Item("oldx") + power.dt.Rows(i).Item("w") - (p1.X - p2.X) / power.percent
                                power.sql = "(x-2)<" & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & "<(x+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x desc")
                                If dt.Rows.Count > 0 Then
                                    p2.X = dt.Rows(0).Item("x") + _x + (p2.X - dt.Rows(0).Item("x") - _x)
                                    _find_point.X = dt.Rows(0).Item("x") + _x
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_x = True
                                    _find_direct_x = 3
                                End If

                                power.sql = "(x+w-2)<" & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString(_t_x, System.Globalization.CultureInfo.InvariantCulture) & "<(x+w+2) and id<>" & power.dt.Rows(i).Item("id")
                                dt = power.GetDataTableFromDataTable(power.dt, power.sql, "x2 desc")
                                If dt.Rows.Count > 0 Then
                                    p2.X = dt.Rows(0).Item("x") + dt.Rows(0).Item("w") + _x + (p2.X - dt.Rows(0).Item("x") - dt.Rows(0).Item("w") - _x)
                                    _find_point.X = dt.Rows(0).Item("x") + dt.Rows(0).Item("w") + _x
                                    _find_point.Width = power.dt.Rows(i).Item("w")
                                    _find_point.Height = power.dt.Rows(i).Item("h")
                                    _find_x = True
                                    _find_direct_x = 4
                                End If
                            End If
                        Next
                    End If
                    ' The repaint happens even when no snap was found, so the drag preview follows
                    ' the cursor on every move.
                    PictureBox1.Refresh()
                End If

        End Select
    End Sub


End Class
