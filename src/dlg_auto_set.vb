''' <summary>
''' Splits each selected row of power.dt into three stacked bands (top, stretched middle, bottom)
''' and registers each on the assigned ctl_cut through power.add. Band heights come from the two
''' numeric inputs, and Ctl_cut1 must be set before the button is clicked. Closing only hides the
''' form, so the instance keeps its settings.
''' </summary>
Public Class dlg_auto_set

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim toplayer_height, mid_layer_height As Integer
        Dim mid_layer_height_real As Integer
        Dim ix() As String
        toplayer_height = Convert.ToInt32(NumericUpDown1.Value)
        mid_layer_height = Convert.ToInt32(NumericUpDown2.Value)

        ' Selected row indexes arrive as one comma-separated string, and blank entries, such as
        ' one left by a trailing comma, are skipped below.
        ix = power.flag_select_index.Split(",")
        Dim p As Integer
        p = 0
        For p = 0 To ix.Length - 1
            If ix(p).Trim = "" Then
                Continue For
            End If
            Dim ox1, oy1, ox2, oy2, ox3, oy3 As Integer
            Dim ix1, iy1, ix2, iy2, ix3, iy3 As Integer
            Dim il1, it1, il2, it2, il3, it3, ol3, ot3 As Integer
            ox1 = power.dt.Rows(ix(p))("x")
            oy1 = power.dt.Rows(ix(p))("y")

            ox2 = power.dt.Rows(ix(p))("x") + power.dt.Rows(ix(p))("w")
            oy2 = power.dt.Rows(ix(p))("y")

            ix1 = power.dt.Rows(ix(p))("x")
            iy1 = power.dt.Rows(ix(p))("y") + toplayer_height

            ix2 = power.dt.Rows(ix(p))("x") + power.dt.Rows(ix(p))("w")
            iy2 = power.dt.Rows(ix(p))("y") + toplayer_height

            il1 = power.dt.Rows(ix(p))("x")
            ' For y=10, h=100, a top height of 20 and a second value of 30, the bands span 10–30,
            ' 30–80 and 80–110, so the second value sets the bottom band's height.
            it1 = power.dt.Rows(ix(p))("y") + power.dt.Rows(ix(p))("h") - mid_layer_height


            il2 = power.dt.Rows(ix(p))("x") + power.dt.Rows(ix(p))("w")
            it2 = power.dt.Rows(ix(p))("y") + power.dt.Rows(ix(p))("h") - mid_layer_height


            il3 = power.dt.Rows(ix(p))("x")
            it3 = power.dt.Rows(ix(p))("y") + power.dt.Rows(ix(p))("h")


            ol3 = power.dt.Rows(ix(p))("x") + power.dt.Rows(ix(p))("w")
            ot3 = power.dt.Rows(ix(p))("y") + power.dt.Rows(ix(p))("h")

            ' Each band carries one property flag, and the Boolean True is stored in b as its
            ' string form.
            Dim a() As String
            Dim b() As String
            ReDim a(0)
            ReDim b(0)
            a(0) = "is_bg_out"
            b(0) = True
            ' Positions are shifted by the control's _x/_y offset, while width and height come
            ' from the unshifted corner differences.
            power.add(Ctl_cut1, ox1 + Ctl_cut1._x, oy1 + Ctl_cut1._y, ix2 - ox1, iy2 - oy1, False, "", "", a, b)
            a(0) = "is_bg_repert_y"
            b(0) = True
            power.add(Ctl_cut1, ix1 + Ctl_cut1._x, iy1 + Ctl_cut1._y, il2 - ix1, it2 - iy1, False, "", "", a, b)
            a(0) = "is_bg_out"
            b(0) = True
            power.add(Ctl_cut1, il1 + Ctl_cut1._x, it1 + Ctl_cut1._y, ol3 - il1, ot3 - it1, False, "", "", a, b)

        Next
        ' Repaint once after all bands are added, then show the notice and hide this dialog.
        Ctl_cut1.PictureBox1.Refresh()
        Dim d As dlg_tip_ok
        d = New dlg_tip_ok
        d.Show()
        Me.Hide()
    End Sub
    Public Ctl_cut1 As ctl_cut
    Private Sub dlg_auto_set_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Hide()
    End Sub


    Private Sub dlg_auto_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
