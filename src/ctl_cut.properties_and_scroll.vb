' Keeps the cut editor's drag point inside the displayed image, scrolls the view when that point
' nears the picture box edges, and detects when the mouse is on an edge of a selected region so
' the region can be resized. check_picturebox works on the shared points p1 and p2 and the offsets
' _x and _y. It rewrites those offsets from the scroll bar values, which keeps drawing and later
' hit tests in step. check_border reads the same offsets and the scale percent to map mouse
' coordinates back onto the rows of dt, setting ps and flag_select for a following resize.
Imports System.Drawing.Drawing2D

Imports System.Drawing


Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl



    Public Property show_help_line() As Boolean
        Get
            Return _show_help_line
        End Get
        Set(ByVal value As Boolean)
            _show_help_line = value
        End Set
    End Property
    Public Property is_dlg() As Boolean
        Get
            Return _is_dlg
        End Get
        Set(ByVal value As Boolean)
            _is_dlg = value
        End Set
    End Property
    ''' <summary>
    ''' The clamp runs first, so the scrolling tests see a point already inside the scaled image. On
    ''' screen that image runs from (_x, _y) to (_x + width*percent, _y + height*percent). The e
    ''' argument is not read.
    ''' </summary>
    Public Sub check_picturebox(ByVal e As MouseEventArgs)

        Try
            If p2.X > pic_image.Width * percent + _x Then
                p2.X = pic_image.Width * percent + _x
            End If

            If p2.Y > pic_image.Height * percent + _y Then
                p2.Y = pic_image.Height * percent + _y
            End If

            If p2.X < _x Then
                p2.X = _x
            End If
            If p2.Y < _y Then
                p2.Y = _y
            End If


            ' Near the left edge the view scrolls left by 30, or only by what remains. p1 moves
            ' right by the same amount, so the start of the drag stays on the same image pixel.
            ' Example: Value 20 and p2.X 10 give p1.X += 20, Value 0 and _x 40.
            If p2.X < 30 And Me.HScrollBar1.Visible Then
                If HScrollBar1.Value - 30 >= 0 Then

                    HScrollBar1.Value -= 30
                    p1.X += 30
                Else
                    p1.X += HScrollBar1.Value
                    HScrollBar1.Value = 0
                End If
                ' _x is 40 minus the scroll value, so the image keeps a 40 pixel margin when
                ' scrolled fully to the start.
                _x = 0 - HScrollBar1.Value + 40

            End If

            ' The right trigger zone is 50 pixels wide, against 30 on the left. The step is capped
            ' at Maximum in the same way.
            If p2.X > PictureBox1.ClientRectangle.Width - 50 And Me.HScrollBar1.Visible Then

                If HScrollBar1.Value + 30 <= HScrollBar1.Maximum Then
                    HScrollBar1.Value += 30
                    p1.X -= 30
                Else
                    p1.X -= HScrollBar1.Maximum - HScrollBar1.Value
                    HScrollBar1.Value = HScrollBar1.Maximum

                End If
                _x = 0 - HScrollBar1.Value + 40
            End If

            ' Vertical scrolling steps by 60. Because the test is strict, a value of exactly 60
            ' takes the else branch, which gives the same result of 0.
            If p2.Y < 30 And Me.VScrollBar1.Visible Then
                If VScrollBar1.Value - 60 > 0 Then

                    VScrollBar1.Value -= 60
                    p1.Y += 60
                Else
                    p1.Y += VScrollBar1.Value
                    VScrollBar1.Value = 0

                End If
                _y = 0 - VScrollBar1.Value + 40
            End If

            ' The bottom trigger zone is 20 pixels when the horizontal bar is shown and 10
            ' otherwise.
            If (p2.Y > PictureBox1.ClientRectangle.Height - 20 And Me.VScrollBar1.Visible And Me.HScrollBar1.Visible) Or (p2.Y > PictureBox1.ClientRectangle.Height - 10 And Me.VScrollBar1.Visible And Not Me.HScrollBar1.Visible) Then
                If VScrollBar1.Value + 60 <= VScrollBar1.Maximum Then

                    VScrollBar1.Value += 60
                    p1.Y += -60
                Else
                    p1.Y -= VScrollBar1.Maximum - VScrollBar1.Value
                    VScrollBar1.Value = VScrollBar1.Maximum

                End If
                _y = 0 - VScrollBar1.Value + 40
            End If

            ' Repaints so the moved point and new offsets show at once. Any exception in the
            ' routine is swallowed, and fields keep whatever values they had reached.
            Me.PictureBox1.Refresh()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Does nothing in dialog mode. Only rows with select true are tested, and the first edge hit
    ''' wins, in the order left, right, top, bottom.
    ''' </summary>
    Public Sub check_border(ByVal x As Integer, ByVal y As Integer)
        If _is_dlg = True Then Return

        ' Subtracting the offsets turns control coordinates into scaled image coordinates. That is
        ' the same space as each row's x, y, w and h times percent.
        x -= _x
        y -= _y
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("select") = True Then
                ' An edge counts as hit within one pixel across it, but along it the span has no
                ' slack. Example: x 100, w 40 and percent 0.5 give a left band of 49 to 51 and a
                ' right band of 69 to 71.
                If x >= dt.Rows(i)("x") * percent - 1 And x <= (dt.Rows(i)("x") * percent + 1) And _
                    y >= dt.Rows(i)("y") * percent And y <= (dt.Rows(i)("y") * percent + dt.Rows(i)("h") * percent) Then

                    Me.Cursor = Cursors.SizeWE
                    ' ps.direct records which edge is held (x, w, y or h) for the resize that
                    ' follows.
                    ps.id = dt.Rows(i)("id")
                    ps.direct = "x"
                    flag_select = "cut_size"
                    Exit Sub

                ElseIf x >= ((dt.Rows(i)("x") * percent + dt.Rows(i)("w") * percent) - 1) And x <= (dt.Rows(i)("x") * percent + dt.Rows(i)("w") * percent + 1) And _
                        y >= dt.Rows(i)("y") * percent And y <= (dt.Rows(i)("y") * percent + dt.Rows(i)("h") * percent) Then
                    Me.Cursor = Cursors.SizeWE
                    ps.id = dt.Rows(i)("id")
                    ps.direct = "w"
                    flag_select = "cut_size"
                    Exit Sub
                ElseIf y >= (dt.Rows(i)("y") * percent - 1) And y <= (dt.Rows(i)("y") * percent + 1) And _
                    x >= dt.Rows(i)("x") * percent And x <= (dt.Rows(i)("x") * percent + dt.Rows(i)("w") * percent) Then
                    Me.Cursor = Cursors.SizeNS
                    ps.id = dt.Rows(i)("id")
                    ps.direct = "y"
                    flag_select = "cut_size"
                    Exit Sub
                ElseIf y >= (dt.Rows(i)("y") * percent + dt.Rows(i)("h") * percent - 1) And y <= (dt.Rows(i)("y") * percent + dt.Rows(i)("h") * percent + 1) And _
                    x >= dt.Rows(i)("x") * percent And x <= (dt.Rows(i)("x") * percent + dt.Rows(i)("w") * percent) Then
                    Me.Cursor = Cursors.SizeNS
                    ps.id = dt.Rows(i)("id")
                    ps.direct = "h"
                    flag_select = "cut_size"
                    Exit Sub
                Else

                    ' A selected row whose edges are all missed sets the cursor for the current
                    ' tool and the scan goes on to the next row.
                    If operation_flag = "select" Then Me.Cursor = Cursors.Default

                    If operation_flag = "切片" Or _
                        operation_flag = "ul" Or _
                        operation_flag = "li" Then
                        Me.Cursor = Cursors.Cross
                    End If

                    Continue For
                End If

            End If
        Next
        ' Reached only when no selected row had an edge under the mouse, so resize mode is
        ' cleared.
        flag_select = ""
    End Sub
    
    ''' <summary>
    ''' Each key event on the vertical bar is marked handled, and the horizontal bar's handlers
    ''' below do the same.
    ''' </summary>
    Private Sub VScrollBar1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VScrollBar1.KeyDown
        e.Handled = True
    End Sub

    Private Sub VScrollBar1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles VScrollBar1.KeyPress
        e.Handled = True
    End Sub

    Private Sub VScrollBar1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VScrollBar1.KeyUp
        e.Handled = True
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll

    End Sub


    Private Sub HScrollBar1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HScrollBar1.KeyDown
        e.Handled = True
    End Sub

    Private Sub HScrollBar1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HScrollBar1.KeyPress
        e.Handled = True
    End Sub

    Private Sub HScrollBar1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HScrollBar1.KeyUp
        e.Handled = True
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll

    End Sub

    Public Property is_in_selected() As Boolean
        Get
            Return Me._is_in_selected
        End Get
        Set(ByVal Value As Boolean)
            Me._is_in_selected = Value
        End Set
    End Property

    ''' <summary>
    ''' These setters only store the value; nothing here repaints or rescales.
    ''' </summary>
    Public Property view_percent() As Integer
        Get
            Return Me._view_percent
        End Get
        Set(ByVal Value As Integer)
            Me._view_percent = Value
        End Set
    End Property

    Public Property transparency() As Integer
        Get
            Return Me._transparency
        End Get
        Set(ByVal Value As Integer)
            Me._transparency = Value
        End Set
    End Property

    Public Property AutoAlign() As Boolean
        Get
            Return Me._auto_align
        End Get
        Set(ByVal Value As Boolean)
            Me._auto_align = Value
        End Set
    End Property
    ''' <summary>
    ''' Giving the picture box focus after a click lets it receive keyboard input.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.PictureBox1.Focus()
    End Sub

End Class
