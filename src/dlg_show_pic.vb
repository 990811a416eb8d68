' Shows a bitmap with the layout of a table drawn over it: red lines for rows and columns,
' switched on and off by two check boxes, and each cell's text in yellow. The caller must set
' pic_image and t before the picture box first paints, because the paint handler reads both. OK
' and Cancel only set the dialog result and close.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Public Class dlg_show_pic

    Public pic_image As Bitmap
    Public t As welvidor.html.Table
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' The box is resized to the bitmap on every paint, and the source and destination
        ' rectangles are the same, so the image is drawn without scaling.
        PictureBox1.Width = pic_image.Width
        PictureBox1.Height = pic_image.Height


        Dim rect As New Rectangle(0, 0, pic_image.Width, pic_image.Height)
        Dim bound As New Rectangle(0, 0, pic_image.Width, pic_image.Height)
        Dim unt As GraphicsUnit = GraphicsUnit.Pixel
        e.Graphics.DrawImage(pic_image, bound, rect, unt)


        Dim p As New Pen(System.Drawing.ColorTranslator.FromHtml("#ff0000"), 1)
        Dim f As New Font("Arial", 8)

        If show_row.Checked Then
            For i As Integer = 0 To t.Rows.Count - 1
                ' Each row is a horizontal line from its x, y across its width; for example, x=10
                ' and width=200 spans x 10 to 210.
                e.Graphics.DrawLine(p, t.Rows(i).x, t.Rows(i).y, t.Rows(i).x + t.Rows(i).width, t.Rows(i).y)
            Next
        End If


        If show_column.Checked Then
            For i As Integer = 0 To t.Columns.Count - 1
                e.Graphics.DrawLine(p, t.Columns(i).x, t.Columns(i).y, t.Columns(i).x, t.Columns(i).y + t.Columns(i).height)
            Next
        End If


        For i As Integer = 0 To t.Cells.Count - 1
            ' Cell text is drawn 5 pixels right of and below the cell's corner, even when the grid
            ' lines are hidden.
            e.Graphics.DrawString(t.Cells(i).Text, f, Brushes.Yellow, t.Cells(i).x + 5, t.Cells(i).y + 5)
        Next

        p.Dispose()
        f.Dispose()

    End Sub

    Private Sub dlg_show_pic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub show_row_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles show_row.CheckedChanged
        ' Refresh repaints the box at once, so the overlay matches the check box.
        PictureBox1.Refresh()
    End Sub

    Private Sub show_column_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles show_column.CheckedChanged
        PictureBox1.Refresh()
    End Sub
End Class
