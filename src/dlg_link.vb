''' <summary>
''' A dialog for composing a data link, which shows a live preview of the link in Label1. The
''' preview joins the base address in data_link, a query key from link_field, and a server-side
''' expression that reads the chosen template field from row 0 of dt. On load, both combo boxes are
''' filled from the "field" column of a table found from the selected tree node. Three handlers
''' rebuild the preview, one for each input. The OK and Cancel buttons only set DialogResult and
''' close.
''' </summary>
Public Class dlg_link

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        ' Resets the shared file dialog's select_path and points its obj at data_link before
        ' showing it modelessly.
        power._dlg_files.select_path = ""
        power._dlg_files.obj = data_link
        power._dlg_files.Show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        ' Clearing the text raises data_link_TextChanged, so the preview drops its base address.
        data_link.Text = ""
    End Sub

    Private Sub data_link_target_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_link_target.SelectedIndexChanged

    End Sub

    Private Sub link_field_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_field.SelectedIndexChanged

        ' For example, data_link "page.aspx", link_field "id" and template field "uid" give
        ' page.aspx?id=<%=dt.Rows[0]["uid"]%>.
        Label1.Text = data_link.Text & "?" & link_field.Text & "=<%=dt.Rows[0][""" & template_item_field_id.Text & """]%>"
    End Sub

    Private Sub template_item_field_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles template_item_field_id.SelectedIndexChanged
        Label1.Text = data_link.Text & "?" & link_field.Text & "=<%=dt.Rows[0][""" & template_item_field_id.Text & """]%>"
    End Sub

    Private Sub data_link_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_link.TextChanged
        Label1.Text = data_link.Text & "?" & link_field.Text & "=<%=dt.Rows[0][""" & template_item_field_id.Text & """]%>"
    End Sub

    Private Sub dlg_link_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If power.flag_select_id <> "" Then
            ' The tree id is the text before the first comma of flag_select_id, so that value must
            ' contain a comma.
            Dim tree_select_id As String = power.flag_select_id.Substring(0, power.flag_select_id.IndexOf(","))
            Dim table_name As String = power.seek_up_layer_data_table(power.getSubject(power.dt, "upid", "id=" & tree_select_id))
            If table_name <> "" Then
                Dim temp_tree As DataTable = data_all.ds_data.Tables.Item(table_name)
                Dim i As Integer
                ' Index 0 holds a placeholder in both lists, so real field names start at index 1
                ' in the same row order.
                template_item_field_id.Items.Add("-Select-")
                link_field.Items.Add("-Select-")

                For i = 0 To temp_tree.Rows.Count - 1
                    template_item_field_id.Items.Add(temp_tree.Rows(i).Item("field"))
                    link_field.Items.Add(temp_tree.Rows(i).Item("field"))
                Next

                ' Setting the index raises SelectedIndexChanged, which rebuilds Label1 with the
                ' placeholder text.
                template_item_field_id.SelectedIndex = 0
                link_field.SelectedIndex = 0

            End If

        End If
       
    End Sub
End Class
