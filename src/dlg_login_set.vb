Public Class dlg_login_set
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Username, password and target page are required and checked in screen order; the first
        ' empty one stops the check. Code and prompt may stay empty.
        If ctl_username.Text = "" Then
            MessageBox.Show("Please select a user control!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ctl_username.Focus()

            Return
        End If
        If ctl_password.Text = "" Then
            MessageBox.Show("Please select a password control!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ctl_password.Focus()

            Return
        End If
        If txt_goto_page.Text = "" Then
            MessageBox.Show("Please select the web site!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Return
        End If
        ' Only this path returns OK, so a caller reading DialogResult gets filled required fields.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dlg As New dlg_select_layer
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim tmp_state As String = dlg._select_cut
            ' Only the id before the first comma of the first "|" field is used: "12,a|b" looks up
            ' id 12.
            Dim tmp_para() As String = tmp_state.Split("|"c)
            Dim ctl_name As String
            Dim tmp_part() As String = tmp_para(0).ToString.Split(","c)
            ctl_name = power.getSubject(power.dt, "ctl_name", "id=" & tmp_part(0))
            ctl_username.Text = ctl_name
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim dlg As New dlg_select_layer
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim tmp_state As String = dlg._select_cut
            Dim tmp_para() As String = tmp_state.Split("|"c)
            Dim ctl_name As String
            Dim tmp_part() As String = tmp_para(0).ToString.Split(","c)
            ctl_name = power.getSubject(power.dt, "ctl_name", "id=" & tmp_part(0))
            ctl_password.Text = ctl_name
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dlg As New dlg_select_layer
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim tmp_state As String = dlg._select_cut
            Dim tmp_para() As String = tmp_state.Split("|"c)
            Dim ctl_name As String
            Dim tmp_part() As String = tmp_para(0).ToString.Split(","c)
            ctl_name = power.getSubject(power.dt, "ctl_name", "id=" & tmp_part(0))
            ctl_code.Text = ctl_name
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' An empty prompt means no success message is shown.
        ctl_tip.Text = ""
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The shared file dialog is reset and pointed at txt_goto_page before each use.
        power._dlg_files.select_path = ""
        power._dlg_files.obj = Me.txt_goto_page

        ' Show is modeless, so this method returns before any page is chosen.
        power._dlg_files.Show()
    End Sub
End Class
