''' <summary>
''' Dialog for editing three export directories (static HTML site, copy-to and code) kept in row 0
''' of power.dt_system_set. Load fills the text boxes from that row once. Each TextChanged handler
''' writes its box straight back to the row, so the shared table changes as the user edits and
''' Cancel does not undo it. Browse buttons set a box through the shared FolderBrowserDialog1, and
''' clear buttons empty it, so both reach the row the same way. OK closes with DialogResult.OK only
''' after both of its checks pass.
''' </summary>
Public Class dlg_out_set1
    ''' <summary>
    ''' Guards Load so the boxes are read from the row only the first time this form instance loads.
    ''' </summary>
    Public is_load As Boolean = False
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If txt_site_path.Text = "" Then
            MessageBox.Show("Sorry, please select the directory you want to export!", _
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txt_site_path.Focus()
            Exit Sub
        End If
        ' The code path must exist on disk, the site path only needs to be non-empty, and the copy
        ' path is not checked.
        If IO.Directory.Exists(txt_code_path.Text) = False Then
            MessageBox.Show("Sorry, you select the directory does not exist, please check!", _
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txt_code_path.Focus()
            Exit Sub
        End If
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
    Private Sub dlg_out_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If is_load = False Then
            ' Setting each box raises its TextChanged, which writes the same value back into the
            ' row. CStr throws if the column holds DBNull.
            txt_site_path.Text = CStr(power.dt_system_set.Rows(0)("static_html_path"))
            txt_copy_path.Text = CStr(power.dt_system_set.Rows(0)("copy_to_path"))
            txt_code_path.Text = CStr(power.dt_system_set.Rows(0)("code_path"))
            Me.StartPosition = FormStartPosition.CenterScreen
            is_load = True
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' Whenever power.site_path is non-empty, the browser starts at the out_path column's
        ' folder.
        If power.site_path <> "" Then
            FolderBrowserDialog1.SelectedPath = CStr(power.dt_system_set.Rows(0)("out_path"))
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txt_site_path.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        txt_site_path.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        txt_code_path.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If power.site_path <> "" Then
            FolderBrowserDialog1.SelectedPath = power.site_path
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txt_code_path.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If power.site_path <> "" Then
            FolderBrowserDialog1.SelectedPath = power.site_path
            ' Description is the caption text shown in the folder browser, here the out_path
            ' value.
            FolderBrowserDialog1.Description = CStr(power.dt_system_set.Rows(0)("out_path"))
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txt_copy_path.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        txt_copy_path.Text = ""
    End Sub
    Private Sub txt_code_path_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_code_path.TextChanged
        ' Because every change is written back, clearing the box with Button2 stores an empty
        ' string in the row.
        power.dt_system_set.Rows(0)("code_path") = txt_code_path.Text
    End Sub
    Private Sub txt_copy_path_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_copy_path.TextChanged
        power.dt_system_set.Rows(0)("copy_to_path") = txt_copy_path.Text
    End Sub

    Private Sub txt_site_path_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_site_path.TextChanged
        power.dt_system_set.Rows(0)("static_html_path") = txt_site_path.Text
    End Sub

End Class
