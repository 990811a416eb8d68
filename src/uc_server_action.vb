''' <summary>
''' Server-side submit actions of a form (uc_property.form_server_submit), kept like
''' uc_javascrpt_action: each item's Text is the description and its Tag the value. An action is
''' the login of dlg_login_set, its value "user control₭password control₭code control₭page₭prompt".
''' </summary>
Public Class uc_server_action
    Public Event SelectChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ' Add, or with an item selected Edit: the dialog shows the item's value and writes it back on OK.
    Private Sub Button_Add_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click, Button1.Click
        Dim item As ListViewItem = Nothing
        If sender Is Button1 Then
            If action_click.SelectedItems.Count = 0 Then Exit Sub
            item = action_click.SelectedItems.Item(0)
        End If
        Dim dlg As New dlg_login_set
        If item IsNot Nothing Then
            Dim p() As String = (CStr(item.Tag) & "₭₭₭₭").Split("₭"c)
            dlg.ctl_username.Text = p(0) : dlg.ctl_password.Text = p(1) : dlg.ctl_code.Text = p(2)
            dlg.txt_goto_page.Text = p(3) : dlg.ctl_tip.Text = p(4)
        End If
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim v As String = dlg.ctl_username.Text & "₭" & dlg.ctl_password.Text & "₭" & dlg.ctl_code.Text & "₭" & dlg.txt_goto_page.Text & "₭" & dlg.ctl_tip.Text
        If item Is Nothing Then item = action_click.Items.Add("Login")
        If item.SubItems.Count < 2 Then item.SubItems.Add("")
        item.Tag = v
        item.SubItems(1).Text = v
        RaiseEvent SelectChanged(sender, e)
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        For i As Integer = action_click.SelectedItems.Count - 1 To 0 Step -1
            action_click.SelectedItems(i).Remove()
        Next
        RaiseEvent SelectChanged(sender, e)
    End Sub

    ' Up and Down move the selected item one row.
    Private Sub Button_Move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click, Button29.Click
        If action_click.SelectedItems.Count = 0 Then Exit Sub
        Dim item As ListViewItem = action_click.SelectedItems.Item(0)
        Dim i As Integer = item.Index + If(sender Is Button30, -1, 1)
        If i < 0 Or i >= action_click.Items.Count Then Exit Sub
        item.Remove()
        action_click.Items.Insert(i, item)
        item.Selected = True
        action_click.Focus()
        RaiseEvent SelectChanged(sender, e)
    End Sub
End Class
