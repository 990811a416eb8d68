''' <summary>
''' Splits the owning cut area's height into stacked pieces. For every selected row in
''' power.flag_select_index, it adds num pieces of size one_w by one_h via power.add, starting at
''' that row's position plus Ctl_cut1's offset. Changing num resets one_h to old_h divided by num,
''' so Ctl_cut1 and old_h must be set before the dialog is used.
''' </summary>
Public Class dlg_create_cut_h
    Public Ctl_cut1 As welvidor.ctl_cut
    Public old_h As Integer
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '有选中的slice
        Dim sp = power.flag_select_index.Split(",")
        Dim i, j As Integer
        Dim _x, _y, _w, _h As Integer
        For i = 0 To sp.Length - 1
            ' Empty entries from the comma-separated selection list are skipped.
            If sp(i) <> "" Then
                _x = power.dt.Rows(sp(i))("x") + Ctl_cut1._x
                _y = power.dt.Rows(sp(i))("y") + Ctl_cut1._y
                _w = one_w.Value
                _h = one_h.Value
                For j = 0 To num.Value - 1
                    ' With y=0, top margin 2, height 10 and bottom margin 3, the pieces start at
                    ' y=2 and y=17.
                    _y += margin_top.Value
                    power.add(Ctl_cut1, _x, _y, _w, _h, "0", "", "")
                    _y += one_h.Value
                    _y += margin_buttom.Value
                Next
            End If
        Next
        Me.Hide()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Hide()
    End Sub
    Private Sub dlg_create_cut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub dlg_create_cut_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
    End Sub

    Private Sub num_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num.ValueChanged
        Try
            ' For example, old_h 100 and num 4 give 25; any exception leaves one_h unchanged.
            one_h.Value = CDec(old_h / num.Value)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub one_w_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles one_w.ValueChanged
    End Sub
End Class
