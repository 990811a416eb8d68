' Reads the column layout of a MySQL database into a caller-supplied DataSet. SHOW TABLES fills a
' "Tables" list, and each table's SHOW FULL FIELDS result is reshaped by getFields into a table
' with the columns Field, Type, Len, Key and caption, which is added under the table's name.
' createDataset runs that load, passes the DataSet and the connection settings to InitSet, renames
' and extends "Tables" and then calls all.CreateFields for each name. The connection string is
' built on every call from the public ip, port, username, password and database fields.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.SqlClient

Public Class clsMysql
    Public dt As DataTable
    Public ip As String
    Public port As String
    Public username As String
    Public password As String
    Public database As String
    Public codetype As String
    Public mulLanguage As Boolean

    ''' <summary>
    ''' The filled table is stored in the class field dt as well as returned. Fill opens and closes
    ''' the connection itself. On an exception the error is shown, and Nothing is returned.
    ''' </summary>
    Public Function Query(ByVal ds1 As DataSet, ByVal sql As String, ByVal database As String, ByVal tableName As String) As DataTable
        Try
            Dim sqlCon As MySqlConnection
            Dim sqladp As MySqlDataAdapter

            sqlCon = New MySqlConnection("Persist Security Info=False;database=" & database & ";server=" & ip & ";user id=" & username & ";Password=" & password & mysql_port(port))

            sqladp = New MySqlDataAdapter(sql, sqlCon)

            sqladp.Fill(ds1, tableName)

            dt = ds1.Tables(tableName)
            sqlCon.Close()

            Return (dt)
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace + vbCrLf + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Runs the query against the database field and returns the rows in a new standalone DataTable
    ''' that belongs to no DataSet. On failure it returns Nothing.
    ''' </summary>
    Public Function Query(ByVal sql As String) As DataTable
        Try


            Dim dt As New DataTable

            Dim sqlCon As MySqlConnection
            Dim sqladp As MySqlDataAdapter

            sqlCon = New MySqlConnection("Persist Security Info=False;database=" & database & ";server=" & ip & ";user id=" & username & ";Password=" & password & mysql_port(port))

            sqladp = New MySqlDataAdapter(sql, sqlCon)


            sqladp.Fill(dt)


            sqlCon.Close()

            Return (dt)
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace + vbCrLf + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Returns the text between the first "(" and the first ")"; for example, "varchar(50)" gives
    ''' "50". When there is no "(" or the "(" is at index 0, it returns "". A ")" must follow the
    ''' "(", otherwise Substring gets a negative length and throws.
    ''' </summary>
    Private Function getFieldLen(ByVal str As String) As String
        Dim n As Integer = str.IndexOf("(")
        Dim n1 As Integer = str.IndexOf(")")
        Dim len As String
        If n > 0 Then
            len = str.Substring(n + 1, n1 - n - 1)
        Else
            len = ""
        End If
        Return len
    End Function

    ''' <summary>
    ''' Copies the SHOW FULL FIELDS columns Field, Type, Key and Comment into a new table whose
    ''' columns are all strings defaulting to "". A failed query becomes an empty table with those
    ''' columns, and no exception is raised.
    ''' </summary>
    Private Function getFields(ByVal sql As String) As DataTable
        Dim dt_return As New DataTable
        Dim dt As DataTable = Query(sql)
        Dim column As New DataColumn
        If dt Is Nothing Then dt = New DataTable
        column.ColumnName = "Field"
        column.DataType = System.Type.GetType("System.String")
        column.DefaultValue = ""
        dt_return.Columns.Add(column)

        column = New DataColumn
        column.ColumnName = "Type"
        column.DataType = System.Type.GetType("System.String")
        column.DefaultValue = ""
        dt_return.Columns.Add(column)

        column = New DataColumn
        column.ColumnName = "Len"
        column.DataType = System.Type.GetType("System.String")
        column.DefaultValue = ""
        dt_return.Columns.Add(column)

        column = New DataColumn
        column.ColumnName = "Key"
        column.DataType = System.Type.GetType("System.String")
        column.DefaultValue = ""
        dt_return.Columns.Add(column)

        column = New DataColumn
        column.ColumnName = "caption"
        column.DataType = System.Type.GetType("System.String")
        column.DefaultValue = ""
        dt_return.Columns.Add(column)

        For i As Integer = 0 To dt.Rows.Count - 1
            Dim dr As DataRow = dt_return.NewRow()
            ' The MySQL Comment column becomes caption, which is the same column name the SQL
            ' Server readers produce.
            dr("caption") = dt.Rows(i).Item("Comment")

            dr("Field") = dt.Rows(i).Item("Field")
            ' The length is fixed at 30 for every field. Type keeps the full declared text, such
            ' as "varchar(50)".
            dr("Len") = 30

            dr("Type") = dt.Rows(i).Item("Type")
            dr("Key") = dt.Rows(i).Item("Key")
            dt_return.Rows.Add(dr)
        Next
        Return dt_return
    End Function

    Public Sub getAllTablesFields(ByVal ds_tmp As DataSet)
        ds_tmp.Reset()

        ' Backticks in the database name are doubled so that the name stays one quoted identifier;
        ' for example, a`b becomes `a``b`.
        Dim sql As String = "SHOW tables FROM `" & Replace(database, "`", "``") & "`"
        Dim sourceTable As DataTable = Query(ds_tmp, sql, database, "Tables")
        ' Query has already shown the connection error.
        If sourceTable Is Nothing Then Exit Sub

        For i As Integer = 0 To sourceTable.Rows.Count - 1
            ' The table name is quoted the same way before it is placed in SHOW FULL FIELDS.
            sql = "show full fields from `" & Replace(CStr(sourceTable.Rows(i).Item(0)), "`", "``") & "`"
            Dim dt As DataTable = getFields(sql)

            dt.TableName = sourceTable.Rows(i).Item(0)
            ' The per-table result is added to ds_tmp under the table's own name.
            ' DataSet.Tables.Add throws if a table with that name is already present.
            ds_tmp.Tables.Add(dt)
        Next

    End Sub

    ''' <summary>
    ''' ds_tmp is not reset here, because getAllTablesFields does that first. Unlike the SQL Server
    ''' readers, this method checks for "Tables" before calling InitSet, so InitSet never sees a
    ''' DataSet whose table list failed to load.
    ''' </summary>
    Public Sub createDataset(ByVal ds_tmp As DataSet)
        Dim column As New DataColumn

        getAllTablesFields(ds_tmp)
        If Not ds_tmp.Tables.Contains("Tables") Then Exit Sub

        InitSet(ds_tmp, "mysql", ip, port, username, password, database, mulLanguage, codetype)

        ' SHOW TABLES names its single column after the database, and renaming it to "name" gives
        ' later code a fixed column name.
        ds_tmp.Tables("Tables").Columns(0).ColumnName = "name"
        column.ColumnName = "mulLanguage"
        column.DataType = System.Type.GetType("System.Boolean")
        column.DefaultValue = True
        ds_tmp.Tables("Tables").Columns.Add(column)


        ' Unlike the SQL Server readers, no "type" column is added here before all.CreateFields
        ' runs for each table name.
        For i As Integer = 0 To ds_tmp.Tables("Tables").Rows.Count - 1
            Dim tableName As String = ds_tmp.Tables("Tables").Rows(i).Item(0)
            all.CreateFields(ds_tmp, tableName)
        Next
    End Sub
End Class
