' Lets the user pick a table, preview its rows and build a condition string of " and field=id"
' clauses. Loading fills data_table with the "name" column of the "tables" table in
' data_all.ds_data. Picking a table fills template_item_field_id with that table's "field" values.
' When _data_view is True, Query runs a select and DataGrid3 is bound to the result, with Bind
' tracking the current row. Button4 or a grid double-click appends a clause built from that row.
' Button1 hands back table_name and tj, and Button2 cancels.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Oracle.DataAccess.Client
Public Class dlg_table
    ''' <summary>
    ''' Holds the table list after loading, and is public so callers can read it after the dialog
    ''' closes.
    ''' </summary>
    Public dt As DataTable
    Public table_name, tj As String
    ''' <summary>
    ''' The binding manager of the grid's current data table, replaced on each preview load; it
    ''' stays Nothing until the first preview, so reading Current before then throws.
    ''' </summary>
    Private Bind As BindingManagerBase
    Private sql As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If data_table.SelectedItem IsNot Nothing Then
            table_name = data_table.GetItemText(data_table.SelectedItem)
            ' Confirm returns the built condition in tj with the chosen table name.
            tj = TextBox1.Text
        Else
            MessageBox.Show("Please select a table!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub dlg_table_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The list comes from the in-memory dataset, not the database, so it shows whatever the
        ' "tables" table held when the dialog opened.
        dt = data_all.ds_data.Tables("tables")
        dt = power.GetDataTableFromDataTable(dt, "", "name")
        Dim i As Integer
        For i = 0 To dt.Rows.Count - 1
            data_table.Items.Add(dt.Rows(i).Item("name"))
        Next
    End Sub

    Private Sub ComboBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If data_table.SelectedItem IsNot Nothing Then
            table_name = data_table.GetItemText(data_table.SelectedItem)
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' Picks the provider from the global _data_type string; "mssql" and "sql2005" build the same
    ''' connection. Fill opens and closes a closed connection itself. If _data_type matches none of
    ''' the five values, or any step throws, the function ends without a Return and gives Nothing.
    ''' An error also shows a message with the stack trace.
    ''' </summary>
    Function Query(ByVal sql As String, ByVal tableName As String) As DataTable
        Try
            Dim mDataTable As New DataTable
            If _data_type = "mysql" Then
                Dim conn As New MySqlConnection("Persist Security Info=False;" & "database=" & _data_base & ";server=" & _data_ip & ";user id=" & _data_username _
                & ";Password=" & _data_password)
                Dim da As New MySqlDataAdapter(sql, conn)
                da.Fill(mDataTable)
                conn.Close()
                Return mDataTable
            ElseIf _data_type = "mssql" Then
                Dim conn As New SqlConnection("Data Source=" & _data_ip & ";" & "database=" & _data_base & ";user id=" & _data_username & ";pwd=" & _data_password)

                Dim da As New SqlDataAdapter(sql, conn)
                da.Fill(mDataTable)
                conn.Close()
                Return mDataTable
            ElseIf _data_type = "sql2005" Then
                Dim conn As New SqlConnection("Data Source=" & _data_ip & ";" & "database=" & _data_base & ";user id=" & _data_username & ";pwd=" & _data_password)
                Dim da As New SqlDataAdapter(sql, conn)
                da.Fill(mDataTable)
                conn.Close()
                Return mDataTable
            ElseIf _data_type = "access" Then
                Dim conn As New OleDbConnection
                conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _data_base
                Dim da As New OleDbDataAdapter(sql, conn)
                da.Fill(mDataTable)
                conn.Close()
                Return mDataTable
            ElseIf _data_type = "oracle" Then
                Dim conn As New OracleConnection("Data Source=" & _data_base & ";user id=" & _data_username & ";password=" & _data_password)
                Dim da As New OracleDataAdapter(sql, conn)
                da.Fill(mDataTable)
                conn.Close()
                Return mDataTable
            End If
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace + vbNewLine + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    Private Sub template_item_field_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles template_item_field_id.SelectedIndexChanged
        Try
            ' The selected index doubles as a row index into the chosen table's metadata, so the
            ' field list must be in the same order as those rows. A non-blank "comboxTable" value
            ' previews that other table instead of the selected one.
            If data_all.ds_data.Tables(data_table.Text).Rows(template_item_field_id.SelectedIndex).Item("comboxTable") <> "" Then
                If _data_view = True Then
                    Dim b As String = "select * from " & data_all.ds_data.Tables(data_table.Text).Rows(template_item_field_id.SelectedIndex).Item("comboxTable")
                    Dim dtTemp As DataTable = Query(b, nowTable)
                    DataGrid3.DataSource = dtTemp
                    Bind = Me.BindingContext(dtTemp)
                End If

            ElseIf _data_view = True Then
                Dim a As String = "select * from " & data_table.Text
                Dim dtTemp As DataTable = Query(a, nowTable)
                DataGrid3.DataSource = dtTemp
                Bind = Me.BindingContext(dtTemp)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Not attached by a Handles clause; its body matches ComboBox1_SelectedIndexChanged_1.
    ''' </summary>
    Private Sub data_table_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        template_item_field_id.Items.Clear()
        Dim dtemp As DataTable
        dtemp = data_all.ds_data.Tables(data_table.Text)
        Dim t As Integer
        For t = 0 To dtemp.Rows.Count - 1
            template_item_field_id.Items.Add(dtemp.Rows(t).Item("field"))
        Next
        If dtemp.Rows.Count > 0 Then template_item_field_id.SelectedIndex = 0
        If _data_view = True Then
            Dim b As String = "select * from " & data_table.Text
            Dim dtTemp As DataTable = Query(b, nowTable)
            DataGrid3.DataSource = dtTemp
            Bind = Me.BindingContext(dtTemp)
        End If
    End Sub

    Private Sub DataGrid3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.Click
    End Sub

    Private Sub DataGrid3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.DoubleClick
        Try
            Dim curView = CType(Bind.Current, DataRowView)
            ' Example: with field "dept_id" and a current row whose id is 5, an empty box becomes
            ' " and dept_id=5". The leading " and " suits appending to an existing condition. The
            ' value is inserted unquoted.
            TextBox1.Text &= " and " & template_item_field_id.Text & "=" & curView("id")
        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub DataGrid3_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid3.Navigate
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Dim curView = CType(Bind.Current, DataRowView)
            ' Same clause building as the grid double-click; a row without an "id" column, or no
            ' preview yet, lands in the message below.
            TextBox1.Text &= " and " & template_item_field_id.Text & "=" & curView("id")
        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears only the condition text; table_name and the preview are untouched.
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 below raises the field combo's SelectedIndexChanged, which may
    ''' load a "comboxTable" preview first. The block at the end then reloads the grid with the
    ''' selected table itself, so that table's rows are what remain shown.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_table.SelectedIndexChanged
        template_item_field_id.Items.Clear()
        Dim dtemp As DataTable
        ' Looks up a table in ds_data named like the selection; a name with no such table makes
        ' dtemp Nothing and the loop throws, as this handler has no Try.
        dtemp = data_all.ds_data.Tables(data_table.Text)
        Dim t As Integer
        For t = 0 To dtemp.Rows.Count - 1
            template_item_field_id.Items.Add(dtemp.Rows(t).Item("field"))
        Next
        If dtemp.Rows.Count > 0 Then template_item_field_id.SelectedIndex = 0

        If _data_view = True Then
            Dim b As String = "select * from " & data_table.Text
            Dim dtTemp As DataTable = Query(b, nowTable)
            DataGrid3.DataSource = dtTemp
            Bind = Me.BindingContext(dtTemp)
        End If
    End Sub
End Class
