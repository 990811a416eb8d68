''' <summary>
''' Lets the user pick an export directory and an optional copy-to directory, starting from the
''' values in the first row of the shared power.dt_system_set table. The Load handler fills the text
''' boxes only on first load. The browse and clear buttons change those text boxes. The copy path is
''' written back to the settings row as soon as it changes. The site path is only checked on OK,
''' which closes the dialog with OK only if that directory exists.
''' </summary>
Public Class dlg_out_set
    Public out_filename As String = ""
    ''' <summary>
    ''' Stops the Load handler from reloading settings if Load runs again on the same instance, so
    ''' edits in the text boxes are kept.
    ''' </summary>
    Public is_load As Boolean = False
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' An empty path is rejected before the existence check, so only a non-empty, existing
        ' directory gets past both checks.
        If txt_site_path.Text = "" Then
            MessageBox.Show("Sorry, please select the directory you want to export!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If IO.Directory.Exists(txt_site_path.Text) = False Then
            MessageBox.Show("Sorry, you select the directory does not exist, please check!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlg_out_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If is_load = False Then
            ' The out_cs and out_cs1 options are shown only for an .aspx or .ascx extension;
            ' otherwise this code leaves their visibility unchanged.
            If power.dt_system_set.Rows(0)("file_ext") = ".aspx" Or power.dt_system_set.Rows(0)("file_ext") = ".ascx" Then
                Me.out_cs.Visible = True
                Me.out_cs1.Visible = True
            End If
            Me.txt_site_path.Text = power.dt_system_set.Rows(0)("out_path")
            Me.txt_copy_path.Text = power.dt_system_set.Rows(0)("copy_to_path")
            Me.StartPosition = FormStartPosition.CenterScreen
            is_load = True
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The test is on power.site_path, but the starting folder comes from the out_path setting.
        If power.site_path <> "" Then
            FolderBrowserDialog1.SelectedPath = power.dt_system_set.Rows(0)("out_path")
            FolderBrowserDialog1.Description = power.dt_system_set.Rows(0)("out_path")
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txt_site_path.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        txt_site_path.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        txt_copy_path.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If power.site_path <> "" Then
            FolderBrowserDialog1.SelectedPath = power.site_path
        End If
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txt_copy_path.Text = FolderBrowserDialog1.SelectedPath
            power.dt_system_set.Rows(0)("copy_to_path") = txt_copy_path.Text
        End If
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_copy.CheckedChanged
        ' The copy settings group is visible only while is_copy is checked.
        Me.GroupBox1.Visible = is_copy.Checked()
    End Sub

    Private Sub txt_copy_path_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_copy_path.TextChanged
        ' Every edit, including clearing the box with Button2, goes straight into the shared
        ' settings row, and Cancel does not undo it.
        power.dt_system_set.Rows(0)("copy_to_path") = txt_copy_path.Text
    End Sub

End Class
