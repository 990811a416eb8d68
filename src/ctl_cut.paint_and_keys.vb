' Paints the slice-editing canvas in PictureBox1 and handles the input that feeds it. Each paint
' draws the image layer, mouse marker, rulers and guide lines, then outlines the slice rows of
' power.dt in colors chosen by row type or by the active filter flags, and finally overlays the
' preview for the current drag operation. The shared power module (dt, percent, operation_flag,
' flag_select, ps), the drag points p1 and p2, the flag value and the scroll offsets _x and _y are
' all read during painting; other handlers change them and call Refresh. File drops are passed to
' import_pic, a timer forces repaints and keeps focus on the picture box, Load adds an auto-align
' checkbox to the status strip, and the mouse wheel scrolls the view in steps of 80.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl

#Region "画切片set   切片 x：改变width"

    ''' <summary>
    ''' Drawing order sets the layering: the image and helpers first, then slice outlines, then
    ''' helper cut lines, then the drag preview. Each later layer paints over the earlier ones, so
    ''' reordering these calls changes what stays visible.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        ' Nothing at all is painted until the shared state is initialised and a design file is
        ' loaded, so the canvas stays blank before that.
        If power.init_ok = False Then
            Exit Sub
        End If

        If power.design_file_name = "" Then
            Exit Sub
        End If

        ' Runs before any outline so that every slice rectangle drawn below sits on top of it.
        DrawImageParaRectAttribAbort(e)

        draw_mouse(e)
        draw_ruler(e)
        draw_help_line(e)

        Dim row_color As String

        ' All slice outlines and drag previews depend on this switch; with it off, only the layers
        ' drawn above appear.
        If _is_show_cut = True Then

            Dim i As Integer

            ' Two rendering modes. In dialog mode every row goes through the filters and the rows
            ' named in _select_cut_name get an extra selection frame. Otherwise selected rows
            ' bypass the filters and always show in their type color.
            If _is_dlg = True Then

                For i = 0 To power.dt.Rows.Count - 1

                    Dim dr As DataRow = power.dt.Rows(i)

                    ' With tab items shown, only rows whose is_html_tab_item is not "0" and whose
                    ' father and caption both match the current tab are drawn. Otherwise rows
                    ' marked "1" are hidden. VB Or evaluates all three tests, so each column must
                    ' exist in every row.
                    If _is_show_tab_item = True Then
                        If power.dt.Rows(i).Item("is_html_tab_item").ToString = "0" Or power.dt.Rows(i).Item("is_html_tab_item_father").ToString <> _is_html_tab_item_father Or power.dt.Rows(i).Item("is_html_tab_item_caption").ToString <> _is_html_tab_item_caption Then
                            Continue For
                        End If
                    Else
                        If power.dt.Rows(i).Item("is_html_tab_item").ToString = "1" Then
                            Continue For
                        End If
                    End If

                    ' Type "1" uses the ul color, "2" the li color, and anything else the normal
                    ' cut color. These are HTML color strings converted with
                    ' ColorTranslator.FromHtml.
                    Select Case power.dt.Rows(i).Item("type").ToString
                        Case "1"
                            row_color = power._color_ul
                        Case "2"
                            row_color = power._color_li
                        Case Else
                            row_color = power._color_cut_normal
                    End Select

                    ' With no filter flag on, every visible row is drawn in its type color. Once
                    ' any filter is on, only matching rows are drawn. A row that matches several
                    ' filters is drawn once per match, so a yellow match paints over an earlier
                    ' green one.
                    If _is_show_cut_bg = False And _is_show_cut_img = False And _is_show_cut_data_table = False And _is_show_cut_control = False And _is_show_cut_field = False Then '前面是一键选中

                        show_cut(e, power.dt.Rows(i), ColorTranslator.FromHtml(row_color))

                    Else

                        ' is_img and is_bg_out are used directly as Boolean conditions, so these
                        ' columns must hold values convertible to Boolean.
                        If _is_show_cut_img And power.dt.Rows(i).Item("is_img") Then
                            show_cut(e, power.dt.Rows(i), Color.Green)
                        End If
                        If _is_show_cut_bg And power.dt.Rows(i).Item("is_bg_out") Then
                            show_cut(e, power.dt.Rows(i), Color.Green)
                        End If
                        If _is_show_cut_data_table = True And power.dt.Rows(i).Item("data_table").ToString <> "" Then
                            show_cut(e, power.dt.Rows(i), Color.Yellow)
                        End If
                        ' A row counts as a control when any one of these ten flag columns equals
                        ' the string "1".
                        If _is_show_cut_control = True And (power.dt.Rows(i).Item("is_textbox").ToString = "1" Or power.dt.Rows(i).Item("is_textarea").ToString = "1" Or power.dt.Rows(i).Item("is_label").ToString = "1" Or power.dt.Rows(i).Item("is_combox").ToString = "1" Or power.dt.Rows(i).Item("is_radio").ToString = "1" Or power.dt.Rows(i).Item("is_data_list").ToString = "1" Or power.dt.Rows(i).Item("is_button_img").ToString = "1" Or power.dt.Rows(i).Item("is_checkbox").ToString = "1" Or power.dt.Rows(i).Item("is_data_repeater").ToString = "1" Or power.dt.Rows(i).Item("is_password").ToString = "1") Then
                            show_cut(e, power.dt.Rows(i), Color.Yellow)
                        End If
                        ' A row counts as a field slice when it has a template field title or an
                        ' image field.
                        If _is_show_cut_field = True And (power.dt.Rows(i).Item("template_item_field_title").ToString <> "" Or power.dt.Rows(i).Item("img_field").ToString <> "") Then
                            show_cut(e, power.dt.Rows(i), Color.Yellow)
                        End If

                    End If

                Next

                ' _select_cut_name holds pipe-separated entries, each starting with an id followed
                ' by a comma. Every non-empty entry must contain a comma or Substring fails. For
                ' example, "5,a|9,b|" yields "5,9," from the loop.
                If _select_cut_name <> "" Then

                    Dim str() As String = _select_cut_name.Split("|"c)
                    Dim title As String = ""
                    For i = 0 To str.Length - 1
                        If str(i) <> "" Then
                            title = title & str(i).Substring(0, str(i).IndexOf(",")) & ","
                        End If

                    Next

                    If title <> "" Then

                        ' Drops the trailing comma, so "5,9," becomes "5,9" and the filter becomes
                        ' "id in (5,9)".
                        title = title.Substring(0, title.Length - 1)

                        ' Ids are joined into the filter text as they are, so the filter
                        ' expression only works if each id is a valid literal for the id column.
                        Dim dt2 As DataTable = power.GetDataTableFromDataTable(power.dt, "id in (" & title & ")", "")
                        Dim i2 As Integer

                        For i2 = 0 To dt2.Rows.Count - 1
                            ' Selection frames use the stored x, y, w and h as they are, with no
                            ' scaling by power.percent or scroll offset.
                            DrawRectangleRectangle_select(e, dt2.Rows(i2).Item("name"), CInt(dt2.Rows(i2).Item("x")), CInt(dt2.Rows(i2).Item("y")), CInt(dt2.Rows(i2).Item("w")), CInt(dt2.Rows(i2).Item("h")))

                        Next

                    End If

                End If
            Else
                ' Non-dialog mode applies the same tab-item visibility rules as dialog mode.
                For i = 0 To power.dt.Rows.Count - 1

                    If _is_show_tab_item = True Then
                        If power.dt.Rows(i).Item("is_html_tab_item").ToString = "0" Or power.dt.Rows(i).Item("is_html_tab_item_father").ToString <> _is_html_tab_item_father Or power.dt.Rows(i).Item("is_html_tab_item_caption").ToString <> _is_html_tab_item_caption Then
                            Continue For
                        End If
                    Else
                        If power.dt.Rows(i).Item("is_html_tab_item").ToString = "1" Then
                            Continue For
                        End If
                    End If

                    ' Selected rows are always drawn in their type color whatever the filter flags
                    ' are, so a selection stays visible even when a filter would hide it.
                    If power.dt.Rows(i).Item("select") = True Then '只改变颜色
                        Select Case power.dt.Rows(i).Item("type").ToString
                            Case "1"
                                row_color = power._color_ul
                            Case "2"
                                row_color = power._color_li
                            Case Else
                                row_color = power._color_cut_normal
                        End Select
                        show_cut(e, power.dt.Rows(i), ColorTranslator.FromHtml(row_color))

                    Else

                        Select Case power.dt.Rows(i).Item("type").ToString
                            Case "1"
                                row_color = power._color_ul
                            Case "2"
                                row_color = power._color_li
                            Case Else
                                row_color = power._color_cut_normal
                        End Select

                        ' Unselected rows follow the same filter rules and colors as in dialog
                        ' mode.
                        If _is_show_cut_bg = False And _is_show_cut_img = False And _is_show_cut_data_table = False And _is_show_cut_control = False And _is_show_cut_field = False Then '前面是一键选中

                            show_cut(e, power.dt.Rows(i), ColorTranslator.FromHtml(row_color))

                        Else

                            If _is_show_cut_img And power.dt.Rows(i).Item("is_img") Then
                                show_cut(e, power.dt.Rows(i), Color.Green)
                            End If
                            If _is_show_cut_bg And power.dt.Rows(i).Item("is_bg_out") Then
                                show_cut(e, power.dt.Rows(i), Color.Green)
                            End If
                            If _is_show_cut_data_table = True And power.dt.Rows(i).Item("data_table").ToString <> "" Then
                                show_cut(e, power.dt.Rows(i), Color.Yellow)
                            End If
                            If _is_show_cut_control = True And (power.dt.Rows(i).Item("is_textbox").ToString = "1" Or power.dt.Rows(i).Item("is_textarea").ToString = "1" Or power.dt.Rows(i).Item("is_label").ToString = "1" Or power.dt.Rows(i).Item("is_combox").ToString = "1" Or power.dt.Rows(i).Item("is_radio").ToString = "1" Or power.dt.Rows(i).Item("is_data_list").ToString = "1" Or power.dt.Rows(i).Item("is_button_img").ToString = "1" Or power.dt.Rows(i).Item("is_checkbox").ToString = "1" Or power.dt.Rows(i).Item("is_data_repeater").ToString = "1" Or power.dt.Rows(i).Item("is_password").ToString = "1") Then
                                show_cut(e, power.dt.Rows(i), Color.Yellow)
                            End If
                            If _is_show_cut_field = True And (power.dt.Rows(i).Item("template_item_field_title").ToString <> "" Or power.dt.Rows(i).Item("img_field").ToString <> "") Then
                                show_cut(e, power.dt.Rows(i), Color.Yellow)
                            End If

                        End If
                    End If
                Next
            End If

            ' Drawn after all slice outlines so the helper cut lines stay on top of them.
            draw_help_cut_line(e)

            ' The drag overlay depends on the current operation. Operations not listed here add
            ' nothing.
            Select Case power.operation_flag

                ' No overlay while the background is being moved.
                Case "bg_move"
                    Exit Sub

                ' Shows a preview of a new slice while the mouse drags from p1 to p2.
                Case "切片"

                    If flag Then

                        ' Both sides must exceed 2 pixels, so a plain click or a near-line drag
                        ' shows no preview.
                        If Math.Abs(p2.X - p1.X) > 2 And Math.Abs(p2.Y - p1.Y) > 2 Then

                            ' These four cases turn any drag direction into a top-left origin with
                            ' a positive size. For example, p1=(100,50) and p2=(40,80) match the
                            ' third case, giving x=40, y=50, w=60, h=30.
                            If p2.X > p1.X And p2.Y > p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_cut), ColorTranslator.FromHtml(power._color_cut), "", p1.X, p1.Y, p2.X - p1.X, p2.Y - p1.Y, True)
                            End If
                            If p2.X > p1.X And p2.Y < p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_cut), ColorTranslator.FromHtml(power._color_cut), "", p1.X, p2.Y, p2.X - p1.X, p1.Y - p2.Y, True)
                            End If
                            If p2.X < p1.X And p2.Y > p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_cut), ColorTranslator.FromHtml(power._color_cut), "", p2.X, p1.Y, p1.X - p2.X, p2.Y - p1.Y, True)
                            End If
                            If p2.X < p1.X And p2.Y < p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_cut), ColorTranslator.FromHtml(power._color_cut), "", p2.X, p2.Y, p1.X - p2.X, p1.Y - p2.Y, True)
                            End If


                        End If
                    End If
                ' Same preview rules as a new slice, drawn in the ul color.
                Case "ul"

                    If flag Then


                        If Math.Abs(p2.X - p1.X) > 2 And Math.Abs(p2.Y - p1.Y) > 2 Then

                            If p2.X > p1.X And p2.Y > p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_ul), ColorTranslator.FromHtml(power._color_ul), "", p1.X, p1.Y, p2.X - p1.X, p2.Y - p1.Y, True)
                            End If
                            If p2.X > p1.X And p2.Y < p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_ul), ColorTranslator.FromHtml(power._color_ul), "", p1.X, p2.Y, p2.X - p1.X, p1.Y - p2.Y, True)
                            End If
                            If p2.X < p1.X And p2.Y > p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_ul), ColorTranslator.FromHtml(power._color_ul), "", p2.X, p1.Y, p1.X - p2.X, p2.Y - p1.Y, True)
                            End If
                            If p2.X < p1.X And p2.Y < p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_ul), ColorTranslator.FromHtml(power._color_ul), "", p2.X, p2.Y, p1.X - p2.X, p1.Y - p2.Y, True)
                            End If


                        End If
                    End If
                ' Same preview rules as a new slice, drawn in the li color.
                Case "li"

                    If flag Then

                        If Math.Abs(p2.X - p1.X) > 2 And Math.Abs(p2.Y - p1.Y) > 2 Then

                            If p2.X > p1.X And p2.Y > p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_li), ColorTranslator.FromHtml(power._color_li), "", p1.X, p1.Y, p2.X - p1.X, p2.Y - p1.Y, True)
                            End If
                            If p2.X > p1.X And p2.Y < p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_li), ColorTranslator.FromHtml(power._color_li), "", p1.X, p2.Y, p2.X - p1.X, p1.Y - p2.Y, True)
                            End If
                            If p2.X < p1.X And p2.Y > p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_li), ColorTranslator.FromHtml(power._color_li), "", p2.X, p1.Y, p1.X - p2.X, p2.Y - p1.Y, True)
                            End If
                            If p2.X < p1.X And p2.Y < p1.Y Then
                                DrawRectangleRectangle_cut(e, ColorTranslator.FromHtml(power._color_li), ColorTranslator.FromHtml(power._color_li), "", p2.X, p2.Y, p1.X - p2.X, p1.Y - p2.Y, True)
                            End If

                        End If
                    End If
                Case "select"

                    ' Rubber-band selection draws a dashed box with no minimum size. If p2 equals
                    ' p1 on either axis, none of the strict comparisons match and nothing is
                    ' drawn.
                    If power.flag_select = "框选" And flag Then

                        If p2.X > p1.X And p2.Y > p1.Y Then
                            DrawRectangleRectangle_mouse_select(e, False, ColorTranslator.FromHtml(power._color_area_select), ColorTranslator.FromHtml(power._color_area_select), System.Drawing.Drawing2D.DashStyle.Dash, p1.X, p1.Y, p2.X - p1.X, p2.Y - p1.Y, False)
                        End If
                        If p2.X > p1.X And p2.Y < p1.Y Then
                            DrawRectangleRectangle_mouse_select(e, False, ColorTranslator.FromHtml(power._color_area_select), ColorTranslator.FromHtml(power._color_area_select), System.Drawing.Drawing2D.DashStyle.Dash, p1.X, p2.Y, p2.X - p1.X, p1.Y - p2.Y, False)
                        End If
                        If p2.X < p1.X And p2.Y > p1.Y Then
                            DrawRectangleRectangle_mouse_select(e, False, ColorTranslator.FromHtml(power._color_area_select), ColorTranslator.FromHtml(power._color_area_select), System.Drawing.Drawing2D.DashStyle.Dash, p2.X, p1.Y, p1.X - p2.X, p2.Y - p1.Y, False)
                        End If
                        If p2.X < p1.X And p2.Y < p1.Y Then
                            DrawRectangleRectangle_mouse_select(e, False, ColorTranslator.FromHtml(power._color_area_select), ColorTranslator.FromHtml(power._color_area_select), System.Drawing.Drawing2D.DashStyle.Dash, p2.X, p2.Y, p1.X - p2.X, p1.Y - p2.Y, False)
                        End If

                    Else
                        ' While a slice edge is being resized, a full-length guide line follows
                        ' the mouse. The line is drawn only if the row whose id equals power.ps.id
                        ' is still selected.
                        If flag = True And power.flag_select = "cut_size" Then


                            Dim x0 As Object = p2.X
                            Dim y0 As Object = p2.Y

                            x0 = x0 - _x
                            y0 = y0 - _y


                            '切片宽度
                            Select Case power.ps.direct
                                ' Directions "x" and "w" draw a vertical line at p2.X across the
                                ' full height. "y" and "h" draw a horizontal line at p2.Y across
                                ' the full width.
                                Case "x"
                                    For i = 0 To power.dt.Rows.Count - 1

                                        If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("id") = power.ps.id Then

                                            Dim pen1 As New Pen(ColorTranslator.FromHtml(power._color_help_line), 1)
                                            pen1.DashStyle = Drawing2D.DashStyle.Solid
                                            e.Graphics.DrawLine(pen1, p2.X, 0, p2.X, PictureBox1.Height)
                                            pen1.Dispose()

                                            ' The id is matched once, so the search stops after
                                            ' the first hit.
                                            Exit For
                                        End If

                                    Next
                                Case "y"
                                    For i = 0 To power.dt.Rows.Count - 1

                                        If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("id") = power.ps.id Then

                                            Dim pen1 As New Pen(ColorTranslator.FromHtml(power._color_help_line), 1)
                                            pen1.DashStyle = Drawing2D.DashStyle.Solid
                                            e.Graphics.DrawLine(pen1, 0, p2.Y, PictureBox1.Width, p2.Y)
                                            pen1.Dispose()

                                            Exit For
                                        End If

                                    Next
                                Case "w"
                                    For i = 0 To power.dt.Rows.Count - 1

                                        If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("id") = power.ps.id Then

                                            Dim pen1 As New Pen(ColorTranslator.FromHtml(power._color_help_line), 1)
                                            pen1.DashStyle = Drawing2D.DashStyle.Solid
                                            e.Graphics.DrawLine(pen1, p2.X, 0, p2.X, PictureBox1.Height)
                                            pen1.Dispose()

                                            Exit For
                                        End If

                                    Next
                                Case "h"
                                    For i = 0 To power.dt.Rows.Count - 1

                                        If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("id") = power.ps.id Then

                                            Dim pen1 As New Pen(ColorTranslator.FromHtml(power._color_help_line), 1)
                                            pen1.DashStyle = Drawing2D.DashStyle.Solid
                                            e.Graphics.DrawLine(pen1, 0, p2.Y, PictureBox1.Width, p2.Y)
                                            pen1.Dispose()

                                            Exit For
                                        End If

                                    Next

                            End Select

                        End If


                        ' While selected slices are being dragged, a translucent preview is drawn
                        ' at each selected, unlocked row's new position. Locked rows get no
                        ' preview.
                        If flag = True And power.flag_select <> "cut_size" Then

                            For i = 0 To power.dt.Rows.Count - 1

                                If power.dt.Rows(i).Item("select") = True And power.dt.Rows(i).Item("lock") = False Then
                                    ' The stored position oldx is scaled by percent, shifted by
                                    ' the drag delta p2−p1, and offset by the scroll _x. For
                                    ' example, oldx=100, percent=0.5, p1.X=200, p2.X=230 and _x=40
                                    ' give 50+30+40=120. The results are converted to Integer
                                    ' implicitly when passed to Rectangle.
                                    Dim rect As New Rectangle(power.dt.Rows(i).Item("oldx") * power.percent - (p1.X - p2.X) + _x, power.dt.Rows(i).Item("oldy") * power.percent - (p1.Y - p2.Y) + _y, power.dt.Rows(i).Item("w") * power.percent, power.dt.Rows(i).Item("h") * power.percent)
                                    Dim pen1 As New Pen(ColorTranslator.FromHtml("#AFFFAF"), 1)
                                    pen1.DashStyle = Drawing2D.DashStyle.Solid
                                    ' An alpha of 90 keeps the fill see-through, so the slice
                                    ' underneath stays visible. The outline is drawn after the
                                    ' fill so it is not covered.
                                    Using brush1 As New SolidBrush(Color.FromArgb(90, ColorTranslator.FromHtml("#AFFFAF")))
                                        e.Graphics.FillRectangle(brush1, rect)
                                    End Using
                                    e.Graphics.DrawRectangle(pen1, rect)
                                    pen1.Dispose()

                                End If

                            Next

                        End If
                    End If

            End Select

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Only the first dropped file is imported. Any exception from import_pic is caught and shown
    ''' as an information message, so a bad file does not stop the control.
    ''' </summary>
    Private Sub PictureBox1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim x As String = TryCast(e.Data.GetData(DataFormats.FileDrop, False), String())(0)

            Try
                import_pic(x, Me)
            Catch ex As Exception
                MessageBox.Show("Error occured when opening file!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Only file-list data is given a drop effect, so DragDrop receives the data it expects to
    ''' import.
    ''' </summary>
    Private Sub PictureBox1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If


    End Sub


    ''' <summary>
    ''' Each tick forces at most one repaint while a color is being picked. is_picture_refresh is
    ''' set to True right after the Refresh, so later ticks skip it until other code resets the flag
    ''' to False.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If power.is_select_color = True Then
            If power.is_picture_refresh = False Then
                Me.PictureBox1.Refresh()
                power.is_picture_refresh = True
            End If
        End If


        ' While is_in_selected is True, focus is moved back to the picture box on every tick so
        ' keyboard input goes to it.
        If is_in_selected = True Then
            Me.PictureBox1.Focus()
        End If

    End Sub

    Private Sub PictureBox1_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.ParentChanged

    End Sub

    Private Sub ctl_cut__select_cut(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me._select_cut

    End Sub


    Private Sub ctl_cut_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown


    End Sub

    Private Sub ctl_cut_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress


    End Sub

    ''' <summary>
    ''' Sets up the auto-align checkbox host tuc, wires its CheckedChanged to keep AutoAlign in
    ''' step, and starts it checked. Inserting at index 3 requires the status strip to already hold
    ''' at least three items.
    ''' </summary>
    Private Sub ctl_cut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddHandler tuc.CheckedChanged, AddressOf Uc_StatusStripCheckbox_checkChanged '外挂事件
        tuc.ToolTipText = "Align Slices Automatically"
        tuc.uc_CheckBox.Text = "Align Slices Automatically"
        tuc.Padding = New Padding(0)
        tuc.Margin = New Padding(0)
        tuc.uc_CheckBox.Top = 5
        tuc.uc_CheckBox.Checked = True
        tuc.Height = 20

        StatusStrip1.Items.Insert(3, tuc)

        ' Shows the current picture file name from the shared state in the status strip.
        Me.tsb_pic_file.Text = power.pic_file

    End Sub

    ''' <summary>
    ''' AutoAlign always takes the checkbox's current state, so the two stay in step whenever it
    ''' changes.
    ''' </summary>
    Private Sub Uc_StatusStripCheckbox_checkChanged(ByVal sender As Object, ByVal e As EventArgs)
        AutoAlign = tuc.uc_CheckBox.Checked
    End Sub
    ''' <summary>
    ''' Scrolls vertically by 80 per wheel event, up for a positive delta and down otherwise. The
    ''' value is clamped to the range 0 to VScrollBar1.Maximum so setting Value never goes out of
    ''' range.
    ''' </summary>
    Private Sub ctl_cut_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel


        If e.Delta > 0 Then

            If VScrollBar1.Value - 80 >= 0 Then
                VScrollBar1.Value -= 80
            Else
                VScrollBar1.Value = 0
            End If

            ' The vertical offset is 40 minus the scroll value. For example, Value 160 gives _y =
            ' −120, and Value 0 leaves a 40-pixel top margin. Refresh then repaints right away
            ' with the new offset.
            _y = 0 - VScrollBar1.Value + 40
            PictureBox1.Refresh()
        Else
            If VScrollBar1.Value + 80 <= VScrollBar1.Maximum Then
                VScrollBar1.Value += 80
            Else
                VScrollBar1.Value = VScrollBar1.Maximum
            End If
            _y = 0 - VScrollBar1.Value + 40
            PictureBox1.Refresh()
        End If

    End Sub
End Class
