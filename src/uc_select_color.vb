''' <summary>
''' Colour field: the code box, a swatch and a button for the colour dialog. color is a CSS colour
''' "#RRGGBB", or "" for none. Dragging from the swatch picks a colour from the screen; while the
''' button is held power.is_select_color is set, so the canvas repaints the design picture without
''' its slice frames (its timer does that once and sets power.is_picture_refresh).
''' </summary>
Public Class uc_select_color
    Public Event ColorChange(ByVal sender As Object, ByVal e As EventArgs)
    Dim _color As String = ""

    Public Property color() As String
        Get
            Return _color
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = ""
            TextBox1.Text = value
            Try
                Label1.BackColor = ColorTranslator.FromHtml(value)
            Catch ex As Exception
                Label1.BackColor = System.Drawing.Color.Empty
            End Try
            If value = _color Then Exit Property
            _color = value
            RaiseEvent ColorChange(Me, EventArgs.Empty)
        End Set
    End Property

    ' The host's Size is kept (the designers set AutoSize with sizes of their own).
    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        Return Me.Size
    End Function

    Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.Leave
        color = TextBox1.Text.Trim
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then color = TextBox1.Text.Trim
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If _color <> "" Then ColorDialog1.Color = Label1.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then color = to_html(ColorDialog1.Color)
    End Sub

    Private Function to_html(ByVal c As Color) As String
        Return ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(c.R, c.G, c.B))
    End Function

    Private Function screen_color() As Color
        Using b As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(b)
                g.CopyFromScreen(Control.MousePosition, Point.Empty, New Size(1, 1))
            End Using
            Return b.GetPixel(0, 0)
        End Using
    End Function

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label1.MouseDown
        power.is_picture_refresh = False
        power.is_select_color = True
        Label1.Cursor = Cursors.Cross
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label1.MouseMove
        If power.is_select_color And e.Button = MouseButtons.Left Then Label1.BackColor = screen_color()
    End Sub

    ' A release over the control itself picks nothing. The slice frames come back on the repaint.
    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Label1.MouseUp
        Dim c As Color = screen_color()
        power.is_select_color = False
        power.is_picture_refresh = False
        Label1.Cursor = Cursors.Default
        For Each f As Form In Application.OpenForms
            f.Invalidate(True)
        Next
        If Me.ClientRectangle.Contains(Me.PointToClient(Control.MousePosition)) Then
            color = _color
        Else
            color = to_html(c)
        End If
    End Sub
End Class
