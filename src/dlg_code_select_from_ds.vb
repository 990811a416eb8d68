''' <summary>
''' Lists, from every table in the shared power.ds except those named "Tables" and "DataSet", each
''' row whose EditType contains "combox" in any letter case, and lets the user pick one. Load copies
''' each match's field, caption and comboxValue into a new local table and binds both the grid and
''' Bind to it. The OK button or a grid double-click reads select_code from Bind's current row into
''' selectValue and closes the dialog with OK. Cancel closes the dialog without setting selectValue.
''' </summary>
Public Class dlg_code_select_from_ds
    Public selectValue As String
    ''' <summary>
    ''' Currency manager over the table built in Load; both selection handlers read Bind.Current, so
    ''' they rely on Load having run.
    ''' </summary>
    Dim Bind As BindingManagerBase
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try
            Dim drv As DataRowView = Bind.Current
            selectValue = drv("select_code").ToString
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Reached when reading the current row fails, for example when no rows matched; the
            ' dialog stays open.
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub dlg_code_select_from_ds_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objDt As DataTable = New DataTable
        Dim i As Integer, j As Integer
        Dim dc As DataColumn
        Dim sql, str As String
        str = ""
        dc = New DataColumn
        dc.ColumnName = "field"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        objDt.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "select_code"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        objDt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "caption"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        objDt.Columns.Add(dc)
        For i = 0 To power.ds.Tables.Count - 1
            If power.ds.Tables(i).TableName <> "Tables" And power.ds.Tables(i).TableName <> "DataSet" Then
                str = ""
                For j = 0 To power.ds.Tables(i).Rows.Count - 1
                    ' The EditType is lowercased first, so "ComboxList" becomes "comboxlist" and
                    ' matches the pattern.
                    If power.ds.Tables(i).Rows(j)("EditType").ToString.ToLower Like "*combox*" Then

                        Dim dr As DataRow = objDt.NewRow
                        dr("field") = power.ds.Tables(i).Rows(j)("field")
                        dr("caption") = power.ds.Tables(i).Rows(j)("caption")
                        ' The comboxValue lands in select_code, the column whose value the dialog
                        ' returns.
                        dr("select_code") = power.ds.Tables(i).Rows(j)("comboxValue")
                        objDt.Rows.Add(dr)
                    End If
                Next
            End If
        Next
        ' Taken from the same objDt that feeds the grid, so Bind.Current follows the grid's
        ' selected row.
        Bind = Me.BindingContext.Item(objDt)
        DataGrid3.DataSource = objDt
        power.AutoSizeTable(DataGrid3)
    End Sub

    Private Sub DataGrid3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.DoubleClick
        Try
            Dim drv As DataRowView = Bind.Current
            selectValue = drv("select_code").ToString
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub DataGrid3_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid3.Navigate

    End Sub
End Class
