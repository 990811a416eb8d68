''' <summary>
''' Common names (names.dt_name, kept in names.xml): lists those of the kind ctl holds ("Control" for
''' the control name box ctl_name, "DIV" for slice names) and writes the chosen one into ctl.Text.
''' One instance is shared and shown both modal and modeless, so closing only hides it.
''' </summary>
Public Class dlg_name
    Public ctl As TextBox

    Private Function name_type() As String
        Return If(ctl.Name = "ctl_name", "Control", "DIV")
    End Function

    Private Sub dlg_name_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        If names.dt_name Is Nothing Then names.fill_array()
        ListBox1.DataSource = New DataView(names.dt_name, "type='" & name_type() & "'", "name", DataViewRowState.CurrentRows)
        ListBox1.DisplayMember = "name"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text.Trim() = "" Then Exit Sub
        names.add(name_type(), TextBox1.Text.Trim(), "")
        names.save_array()
        TextBox1.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        CType(ListBox1.SelectedItem, DataRowView).Row.Delete()
        names.dt_name.AcceptChanges()
        names.save_array()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click, ListBox1.DoubleClick
        If ListBox1.SelectedItem IsNot Nothing Then ctl.Text = CType(ListBox1.SelectedItem, DataRowView)("name")
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If Not Me.Modal Then Me.Hide()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        If Not Me.Modal Then Me.Hide()
    End Sub

    Private Sub dlg_name_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not Me.Modal AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
