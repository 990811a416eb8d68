''' <summary>
''' A menu-settings user control that lets the user pick link targets through a shared file dialog,
''' choose a data table and filter condition through a shared data dialog, and map that table's
''' fields into three drop-down lists. Both dialogs live on the `power` object and are reused by
''' every button that opens them. Choosing a table through the data dialog updates `data_table` and
''' `data_tj`, then calls `init_data_control` to rebuild the field lists. The link-function checkbox
''' switches the manual link controls on and off.
''' </summary>
Public Class uc_menu

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Resets `select_path` and passes `menu_link` as the dialog's `obj` before showing it.
        ' `Show` opens the dialog without blocking this control.
        power._dlg_files.select_path = ""
        power._dlg_files.obj = menu_link
        power._dlg_files.Show()
    End Sub
    ''' <summary>
    ''' Rebuilds the three field drop-downs from the rows of the table named in `data_table`. Each
    ''' row's "field" column becomes one entry.
    ''' </summary>
    Public Sub init_data_control()
        If data_all.ds_data.Tables.Count = 0 Then
            Return
        End If
        para_field.Items.Clear()
        para_value_field.Items.Clear()
        template_item_field_title.Items.Clear()
        ' With no table name, the lists stay fully empty, without even the placeholder.
        If data_table.Text = "" Then
            Return
        End If
        Dim dd As DataTable = data_all.ds_data.Tables(data_table.Text)
        ' The placeholder always sits at index 0. For example, a table with 3 rows gives each list
        ' 4 items.
        para_field.Items.Add("-Select-")
        para_value_field.Items.Add("-Select-")
        template_item_field_title.Items.Add("-Select-")
        For kk As Integer = 0 To dd.Rows.Count - 1
            para_field.Items.Add(dd.Rows(kk)("field"))
            para_value_field.Items.Add(dd.Rows(kk)("field"))
            template_item_field_title.Items.Add(dd.Rows(kk)("field"))
        Next
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        menu_link.Text = ""
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If data_all.ds_data.Tables.Count = 0 Then
            MessageBox.Show("Please firstly open database file or connect to database!", "Information" _
                             , MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Try
            ' Seeds the dialog with the current table name. Only an OK result copies the table and
            ' condition back and refreshes the lists. Errors are passed to `power.WriteErr` rather
            ' than thrown.
            power._dlg_data_tj.data_table.Text = data_table.Text
            If power._dlg_data_tj.ShowDialog = Windows.Forms.DialogResult.OK Then
                data_table.Text = power._dlg_data_tj.data_table.Text
                data_tj.Text = power._dlg_data_tj.TextBox1.Text
                init_data_control()
            End If
        Catch ex As Exception
            power.WriteErr(ex, "")
        End Try
    End Sub


    Private Sub uc_menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Moves Panel2 onto Panel1's position so the two panels overlap.
        Panel2.Location = Panel1.Location
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same as Button8, but the dialog's target is `menu_link1`.
        power._dlg_files.select_path = ""
        power._dlg_files.obj = menu_link1
        power._dlg_files.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        menu_link1.Text = ""
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Try
            ' Same as Button10, but without first checking that any tables are loaded.
            power._dlg_data_tj.data_table.Text = data_table.Text
            If power._dlg_data_tj.ShowDialog = Windows.Forms.DialogResult.OK Then
                data_table.Text = power._dlg_data_tj.data_table.Text
                data_tj.Text = power._dlg_data_tj.TextBox1.Text
                init_data_control()
            End If
        Catch ex As Exception
            power.WriteErr(ex, "")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        data_tj.Text = ""
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_link_function.CheckedChanged
        ' Checking the box disables four link controls. Unchecking enables those four plus
        ' `template_item_field_title`.
        If is_link_function.Checked = True Then
            menu_link.Enabled = False
            url_target.Enabled = False
            para_field.Enabled = False
            para_value_field.Enabled = False
        Else
            menu_link.Enabled = True
            template_item_field_title.Enabled = True
            url_target.Enabled = True
            para_field.Enabled = True
            para_value_field.Enabled = True
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
