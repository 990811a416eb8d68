' On first load, fills the data_table list with the "name" values of the "tables" table in
' data_all.ds_data, after passing it through power.GetDataTableFromDataTable, and selects the
' first entry; OK and Cancel only set DialogResult and close.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Web
Public Class dlg_table_add
    ''' <summary>
    ''' Set True after a successful fill, so later loads of this instance keep the list.
    ''' </summary>
    Public is_load As Boolean = False
    ''' <summary>
    ''' False while the list is being filled, True afterwards.
    ''' </summary>
    Private flag_init As Boolean = False
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub dlg_table_add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If is_load = False Then
            flag_init = False
            ' With no tables loaded, the dialog warns and closes, leaving is_load False so the
            ' next load retries.
            If data_all.ds_data.Tables.Count = 0 Then
                MessageBox.Show("Please open database design files/documents!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If
            Dim dt As DataTable = data_all.ds_data.Tables("tables")
            dt = power.GetDataTableFromDataTable(dt, "", "name")
            data_table.Items.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                data_table.Items.Add(dt.Rows(i)("name"))
            Next
            ' Select the first table only when "tables" has at least one row.
            If data_table.Items.Count > 0 Then data_table.SelectedIndex = 0
            flag_init = True
            is_load = True
        End If

    End Sub

End Class
