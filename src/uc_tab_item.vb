' A user control whose buttons open a shared file dialog aimed at the url text box, clear that
' box, and edit a menu string through a modal dialog. Button8 takes the first selected id, finds
' its parent row in power.dt, gets that row's data source name from cut, and lists the source
' table's field values in the dialog before showing it. is_html_tab_captions_menu holds the menu
' string and is passed to dlg_menu_set and back.
Imports System.Windows.Forms.WebBrowser
Imports System.Security.Permissions

Public Class uc_tab_item

    Public is_html_tab_captions_menu As String

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' flag_select_id is comma separated and only its first entry is used; if that entry is
        ' blank, the lookups are skipped but the dialog still opens.
        Dim str_select_id As String = power.flag_select_id
        Dim str_select_id_arr() As String = str_select_id.Split(",")
        If str_select_id_arr(0).Trim <> "" Then
            Dim select_id_up_id As String = power.getSubject(power.dt, "upid", "id=" & str_select_id_arr(0))
            Dim select_id_dt As DataTable = power.GetDataTableFromDataTable(power.dt, "id=" & select_id_up_id, "")
            If select_id_dt.Rows.Count > 0 Then
                Dim data_name As String = cut.get_data_source_name(power.dt, select_id_dt.Rows(0))
                If data_name <> "" Then
                    select_id_dt = power.GetDataTableFromDataTable(power.dt, "name='" & data_name & "'", "")
                    Dim data_table As String = select_id_dt.Rows(0).Item("data_table")

                    ' Clearing first stops fields from an earlier opening staying in the list.
                    power._dlg_files.ComboBox1.Items.Clear()
                    For i As Integer = 0 To (data_all.ds_data.Tables(data_table).Rows.Count - 1)
                        power._dlg_files.ComboBox1.Items.Add(data_all.ds_data.Tables(data_table).Rows(i).Item("field"))
                    Next
                    power._dlg_files.select_id.Text = str_select_id_arr(0)
                    power._dlg_files.lbl_up_data_div_name.Text = data_name
                    power._dlg_files.lbl_rs_name.Text = "上一级的有数据源的层是:" & data_name & " 数据源:" & data_table
                    ' Setting SelectedIndex to 0 on an empty list would throw, so the first item
                    ' is selected only when fields exist.
                    If power._dlg_files.ComboBox1.Items.Count > 0 Then
                        power._dlg_files.ComboBox1.SelectedIndex = 0
                    End If
                End If
            End If
        End If


        ' The previous path is reset and the url box is named as the dialog's target before the
        ' non-modal Show.
        power._dlg_files.select_path = ""

        power._dlg_files.obj = url

        power._dlg_files.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        url.Text = ""
    End Sub

    Private Sub is_html_tab_captions_not_select_bgs_imgSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles not_select_bg.imgSelected

    End Sub


    Private Sub is_html_tab_captions_not_select_bgs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles not_select_bg.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim k As New dlg_menu_set
        k.is_html_tab_captions_menu = Me.is_html_tab_captions_menu
        If k.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The value is copied back only on OK, so Cancel keeps the current menu string.
            Me.is_html_tab_captions_menu = k.is_html_tab_captions_menu
        End If
    End Sub

    Private Sub selected_condition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selected_condition.TextChanged

    End Sub


End Class
