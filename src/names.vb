''' <summary>
''' Keeps rows of type, name and value strings in a DataSet saved as names.xml beside the
''' executable. fill_array must run before add, because it sets dt_name, either from the file or as
''' a new table built by CreateFields. save_array writes the whole DataSet with its schema, so the
''' next ReadXml restores the same columns.
''' </summary>
Public Module names
    Public ds_names As New DataSet
    Public XmlFile As String = Application.StartupPath & "\names.xml"

    Public Sub fill_array()
        ' Reset empties the DataSet first, so loading again starts clean.
        ds_names.Reset()
        If IO.File.Exists(XmlFile) Then
            ds_names.ReadXml(XmlFile)
            ' A file with no table named dt_name leaves dt_name as Nothing, and add then fails.
            dt_name = ds_names.Tables("dt_name")
        Else
            dt_name = New DataTable
            dt_name.TableName = "dt_name"
            CreateFields(dt_name)

            ds_names.Tables.Add(dt_name)
        End If
    End Sub
    Public Sub save_array()
        ds_names.WriteXml(XmlFile, XmlWriteMode.WriteSchema)
    End Sub

    Public Sub CreateFields(ByVal dt As DataTable)
        Dim dc As DataColumn

        dc = New DataColumn
        dc.ColumnName = "id"
        dc.AutoIncrement = True
        dc.AutoIncrementSeed = 1
        dc.AutoIncrementStep = 1
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "type"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "name"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "value"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        dt.Columns.Add(dc)

    End Sub

    Public Sub add(ByVal [type] As String, ByVal name As String, ByVal value As String)
        Dim row As DataRow

        row = dt_name.NewRow
        row.Item("type") = [type]
        row.Item("name") = name
        row.Item("value") = value
        dt_name.Rows.Add(row)

    End Sub
    Public dt_name As DataTable
    Public [type] As String
    Public name As String
    Public value As String
End Module
