''' <summary>
''' As dlg_set_subject, plus the value field, for a createCombox call. data_order_by: index 0 = asc,
''' 1 = desc; data_order_field item "-Select-" means no ordering.
''' </summary>
Public Class dlg_set_subject1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same as dlg_flash_filesource.Button10_Click: the table and condition come from the shared
    ''' condition dialog, the field lists from data_all.ds_data.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If data_all.ds_data.Tables.Count = 0 Then
            MessageBox.Show("Please open database design files/documents!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If power._dlg_data_tj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            data_table.Text = power._dlg_data_tj.data_table.Text
            template_item_field_title.Items.Clear()
            template_item_field_value.Items.Clear()
            data_order_field.Items.Clear()
            data_order_field.Items.Add("-Select-")
            Dim t_table As DataTable = data_all.ds_data.Tables(data_table.Text)
            For k As Integer = 0 To t_table.Rows.Count - 1
                template_item_field_title.Items.Add(t_table.Rows(k)("field"))
                template_item_field_value.Items.Add(t_table.Rows(k)("field"))
                data_order_field.Items.Add(t_table.Rows(k)("field"))
            Next
            If template_item_field_title.Items.Count > 0 Then template_item_field_title.SelectedIndex = 0 : template_item_field_value.SelectedIndex = 0
            data_order_field.SelectedIndex = 0
            data_order_by.SelectedIndex = 0
            If power._dlg_data_tj.TextBox1.Text <> "" Then data_tj.Text = power._dlg_data_tj.TextBox1.Text
            ' A table with an "id" field is sorted by id descending by default.
            If data_order_field.Items.Contains("id") Then
                data_order_field.Text = "id"
                data_order_by.SelectedIndex = 1
            End If
        End If
    End Sub
End Class
