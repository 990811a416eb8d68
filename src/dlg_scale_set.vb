''' <summary>
''' Scales the design itself, not the view: the design picture (power.newImage, also on every canvas
''' that shows it) and every slice's coordinates in power.dt and the guide lines, by the chosen
''' percentage. The caller then only refreshes its canvas.
''' </summary>
Public Class dlg_scale_set

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim f As Double = NumericUpDown1.Value / 100
        If f <> 1 Then
            If power.newImage IsNot Nothing Then
                Dim old As Image = power.newImage
                Dim bmp As New Bitmap(Math.Max(1, CInt(old.Width * f)), Math.Max(1, CInt(old.Height * f)))
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(old, 0, 0, bmp.Width, bmp.Height)
                End Using
                power.newImage = bmp
                For Each frm As Form In Application.OpenForms
                    replace_image(frm, old, bmp)
                Next
            End If
            For Each r As DataRow In power.dt.Rows
                For Each c As String In New String() {"x", "y", "w", "h", "oldx", "oldy", "x1", "x2", "x3", "x4", "y1", "y2", "y3", "y4"}
                    If Not IsDBNull(r(c)) Then r(c) = CInt(r(c) * f)
                Next
                r("area") = r("w") * r("h")
            Next
            ' Guide lines are drawn at x2 (vertical) or y2 (horizontal), in design coordinates.
            For Each r As DataRow In power.dt_help_line.Rows
                If Not IsDBNull(r("x2")) Then r("x2") = CInt(r("x2") * f)
                If Not IsDBNull(r("y2")) Then r("y2") = CInt(r("y2") * f)
            Next
            _is_Save = False
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every canvas (ctl_cut) under c that shows the old picture gets the scaled one and its scroll
    ''' bars set again.
    ''' </summary>
    Private Sub replace_image(ByVal c As Control, ByVal old As Image, ByVal bmp As Image)
        For Each child As Control In c.Controls
            If TypeOf child Is ctl_cut AndAlso CType(child, ctl_cut).pic_image Is old Then
                CType(child, ctl_cut).pic_image = bmp
                CType(child, ctl_cut).bl_deal()
            Else
                replace_image(child, old, bmp)
            End If
        Next
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, MyBase.Load
        If power.newImage IsNot Nothing Then
            Label2.Text = "New picture size: " & CInt(power.newImage.Width * NumericUpDown1.Value / 100) & " x " & CInt(power.newImage.Height * NumericUpDown1.Value / 100)
        End If
    End Sub
End Class
