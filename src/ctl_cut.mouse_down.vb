' Handles a left-button press on PictureBox1. It records the press in p1 and starts a new guide
' line when the press lands in the 10-pixel strip along the left or top edge. In select mode it
' picks an existing guide line under the press. It then branches on power.operation_flag: the
' slice and list modes clamp and snap the point, and select mode decides whether a box selection
' begins. Finally p2 is set to p1, flag is raised and the box repaints.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Security.Cryptography
Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        Dim i, j, k As Integer
        Dim drs As DataTable
        Dim tmp_point As Point

        ' The clamping below reads pic_image.Width and Height, so there is nothing to measure
        ' against without an image.
        If pic_image Is Nothing Then
            Exit Sub
        End If
        If e.Button <> Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        p1.X = e.X
        p1.Y = e.Y

        ' Both bounds are strict, so x of 0 or 10 starts nothing. The new row is only created from
        ' dt_help_line and held in dr_help_line, not added to the table here. In the top-left
        ' corner both blocks run, and the direct "2" row replaces this one.
        If p1.X < 10 And p1.X > 0 Then
            '添加锁定x坐标位置的帮助线
            dr_help_line = power.dt_help_line.NewRow
            dr_help_line("direct") = "1"
            power.operation_flag = "help_line"
            PictureBox1.Refresh()
        End If

        If p1.Y < 10 And p1.Y > 0 Then
            '添加锁定y坐标位置的帮助线
            dr_help_line = power.dt_help_line.NewRow
            dr_help_line("direct") = "2"
            power.operation_flag = "help_line"
            PictureBox1.Refresh()
        End If

        ' A guide's screen position is x2 plus _x, or y2 plus _y, and the match needs exact pixel
        ' equality. Exit For keeps the first matching row. Once operation_flag becomes
        ' "help_line_move", the Select Case below matches no case.
        If p1.X > 10 And p1.Y > 10 And power.operation_flag = "select" Then
            '点击选中辅助线
            For i = 0 To power.dt_help_line.Rows.Count - 1

                If power.dt_help_line.Rows(i)("direct") = "1" And _
                p1.X = power.dt_help_line.Rows(i)("x2") + _x Then
                    power.dt_help_line.Rows(i)("Selected") = True
                    power.operation_flag = "help_line_move"
                    PictureBox1.Refresh()
                    Exit For
                End If

                If power.dt_help_line.Rows(i)("direct") = "2" And _
                p1.Y = power.dt_help_line.Rows(i)("y2") + _y Then
                    power.dt_help_line.Rows(i)("Selected") = True
                    power.operation_flag = "help_line_move"
                    PictureBox1.Refresh()
                    Exit For
                End If
            Next
        End If


        Select Case power.operation_flag
            Case "bg_move"
            Case "切片", "ul", "li"
                p1.X = e.X
                p1.Y = e.Y
                _find_x = False
                _find_y = False
                ' On screen the image spans _x to _x plus Width times percent, and likewise for y;
                ' these four checks keep p1 inside that rectangle.
                If p1.X > pic_image.Width * power.percent + _x Then
                    p1.X = pic_image.Width * power.percent + _x
                End If
                If p1.Y > pic_image.Height * power.percent + _y Then
                    p1.Y = pic_image.Height * power.percent + _y
                End If

                If p1.X < _x Then
                    p1.X = _x
                End If
                If p1.Y < _y Then
                    p1.Y = _y
                End If

                ' A press in these modes clears the select flag of every row in power.dt and the
                ' select-all flag.
                power.flag_select_all = False
                For i = 0 To power.dt.Rows.Count - 1
                    power.dt.Rows(i)("select") = False
                Next

                ' A guide wins within 2 screen pixels either way. With _x at 20 and x2 at 50,
                ' presses from 68 to 72 snap to 70.
                For i = 0 To power.dt_help_line.Rows.Count - 1
                    If (power.dt_help_line.Rows(i)("direct") = "1" And _
                    power.dt_help_line.Rows(i)("X2") + _x >= p1.X - 2 And _
                    power.dt_help_line.Rows(i)("X2") + _x <= p1.X + 2) Then
                        p1.X = power.dt_help_line.Rows(i)("X2") + _x
                    End If
                    If (power.dt_help_line.Rows(i)("direct") = "2" And _
                    power.dt_help_line.Rows(i)("y2") + _y >= p1.Y - 2 And _
                    power.dt_help_line.Rows(i)("y2") + _y <= p1.Y + 2) Then
                        p1.Y = power.dt_help_line.Rows(i)("y2") + _y
                    End If
                Next

                ' Each query turns p1 back into image units by removing the offset and dividing by
                ' percent. InvariantCulture keeps a dot as the decimal mark in the filter text.
                ' The four checks run in order and each may overwrite p1, so a bottom edge beats a
                ' top edge and a right edge beats a left one. Example: with percent 1 and _y 20, a
                ' press at 120 gives 100; a row with y 101 passes 99 < 100 < 103, so p1.Y becomes
                ' 121.
                If Me.AutoAlign Then
                    power.sql = "(y-2)<" & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+2)"
                    drs = power.GetDataTableFromDataTable(power.dt, power.sql, "y desc")
                    ' Only row 0 of the result is used, in the order the sort string gives.
                    If drs.Rows.Count > 0 Then
                        p1.Y = drs.Rows(0)("y") * power.percent + _y
                        _find_point.Y = p1.Y
                        _find_y = True
                    End If

                    power.sql = "(y+h-2)<" & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.Y - _y) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(y+h+2)"
                    drs = power.GetDataTableFromDataTable(power.dt, power.sql, "y3 desc")
                    If drs.Rows.Count > 0 Then
                        p1.Y = (drs.Rows(0)("y") + drs.Rows(0)("h")) * power.percent + _y
                        _find_point.Y = p1.Y
                        _find_y = True
                    End If

                    power.sql = "(x-2)<" & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+2)"
                    drs = power.GetDataTableFromDataTable(power.dt, power.sql, "x desc")
                    If drs.Rows.Count > 0 Then
                        p1.X = drs.Rows(0)("x") * power.percent + _x
                        _find_point.X = p1.X
                        _find_x = True
                    End If

                    power.sql = "(x+w-2)<" & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & " and " & Convert.ToString((p1.X - _x) / power.percent, System.Globalization.CultureInfo.InvariantCulture) & "<(x+w+2)"
                    drs = power.GetDataTableFromDataTable(power.dt, power.sql, "x2 desc")
                    If drs.Rows.Count > 0 Then
                        p1.X = (drs.Rows(0)("x") + drs.Rows(0)("w")) * power.percent + _x
                        _find_point.X = p1.X
                        _find_x = True
                    End If
                End If
            Case "select"
                If power.flag_select = "cut_size" Then
                    Exit Select
                End If
                ' tmp_point is the press relative to the image origin, not divided by percent,
                ' while isInSelectArea receives the raw p1.
                tmp_point = New Point
                tmp_point.X = e.X - _x
                tmp_point.Y = e.Y - _y

                ' VB And evaluates all three tests. Box selection starts only when the press
                ' misses the selection and every div and is_dlg is false; otherwise flag_select is
                ' cleared.
                If Not power.isInSelectArea(Me, p1) And _
                    Not power.check_is_in_div(Me, tmp_point) And
                    Not is_dlg Then
                    power.flag_select = "框选"
                Else
                    power.flag_select = ""
                End If

        End Select
        ' p2 equal to p1 gives a zero-size drag rectangle. This runs for every press past the two
        ' early exits, including "bg_move" and unmatched flags.
        p2 = p1
        flag = True
        PictureBox1.Refresh()
    End Sub

End Class
