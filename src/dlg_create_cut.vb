''' <summary>
''' Adds cut pieces to Ctl_cut1: on OK, each selected row of power.dt gives a start point, and num
''' pieces are placed left to right from it through power.add. Changing num splits old_w evenly into
''' one_w.
''' </summary>
Public Class dlg_create_cut
    Public Ctl_cut1 As ctl_cut
    Public old_w As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim for1, for2, width, height As Integer
        Dim arr() As String
        Dim str_big_index As String
        Dim tmp_x, tmp_y As Integer

        str_big_index = power.flag_select_index

       
        ' Empty entries, such as after a trailing comma, are skipped; every other entry is read as
        ' a row index.
        arr = str_big_index.Split(",")

        For for2 = 0 To arr.Length - 1
            If arr(for2) <> "" Then
                tmp_x = power.dt.Rows(arr(for2))("x") + Ctl_cut1._x
                tmp_y = power.dt.Rows(arr(for2))("y") + Ctl_cut1._y


                width = Me.one_w.Value
                height = Me.one_h.Value
                For for1 = 0 To Me.num.Value - 1

                    ' With x 10, margins 2 and 3 and width 30, pieces start at 12 and 47.
                    tmp_x = tmp_x + Me.margin_left.Value
                    power.add(Ctl_cut1, tmp_x, tmp_y, width, height, "0", "", "")
                    tmp_x = tmp_x + Me.one_w.Value
                    tmp_x = tmp_x + Me.margin_right.Value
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

    Private Sub dlg_create_cut_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    Private Sub num_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles num.ValueChanged
        Try
            ' With old_w 90 and num 3, one_w becomes 30; any exception leaves one_w unchanged.
            Me.one_w.Value = Me.old_w / Me.num.Value
        Catch ex As Exception

        End Try
    End Sub
End Class
