''' <summary>
''' Picks the data field whose value becomes a layer's innerHTML (dlg_js_action Button3). The fields
''' are those of the selected slice's data table, filled as dlg_link does.
''' </summary>
Public Class dlg_text_data

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg_text_data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If power.flag_select_id <> "" Then
            ' flag_select_id is ",id,…": the first id is the one between the first two commas.
            Dim tree_select_id As String = power.flag_select_id.Split(",")(1)
            If tree_select_id = "" Then Exit Sub
            Dim table_name As String = power.seek_up_layer_data_table(power.getSubject(power.dt, "upid", "id=" & tree_select_id))
            If table_name <> "" AndAlso data_all.ds_data.Tables.Contains(table_name) Then
                Dim temp_tree As DataTable = data_all.ds_data.Tables.Item(table_name)
                For i As Integer = 0 To temp_tree.Rows.Count - 1
                    template_item_field_title.Items.Add(temp_tree.Rows(i).Item("field"))
                Next
                If template_item_field_title.Items.Count > 0 Then template_item_field_title.SelectedIndex = 0
            End If
        End If
    End Sub
End Class
