' Reads the column layout of a SQL Server database into a caller-supplied DataSet. Query runs one
' SELECT over a new connection built from the public ip, port, username and password fields and
' fills the rows into the DataSet under a given table name. getAllTablesFields first fills a
' "Tables" list of user tables and views, then fills one column-metadata table per listed name.
' createDataset runs that, passes the DataSet and the connection settings to InitSet, adds extra
' columns to "Tables" and calls all.CreateFields once per row, so the connection fields must be
' set before it is called.
Imports System.Data
Imports System.Data.SqlClient
Public Class clsMssql
    Public dt As DataTable
    Public ip As String
    Public port As String
    Public username As String
    Public password As String
    Public database As String
    Public codetype As String
    Public mulLanguage As Boolean

    ''' <summary>
    ''' The database argument, not the field of the same name, picks the catalog. Fill opens the
    ''' closed connection itself and closes it again. If tableName already exists in ds1, Fill
    ''' appends rows to that table. On any exception the stack trace and message are shown, and the
    ''' function ends without a Return, so the caller gets Nothing.
    ''' </summary>
    Public Function Query(ByVal ds1 As DataSet, ByVal sql As String, ByVal database As String, ByVal tableName As String) As DataTable
        Try
            Dim dt As New DataTable

            Dim sqlCon As SqlConnection
            Dim sqladp As SqlDataAdapter

            sqlCon = New SqlConnection("Data Source=" & ip & mssql_port(port) & ";database=" & database & ";user id=" & username & ";pwd=" & password)

            sqladp = New SqlDataAdapter(sql, sqlCon)

            sqladp.Fill(ds1, tableName)

            dt = ds1.Tables(tableName)
            sqlCon.Close()

            Return (dt)
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace + vbCrLf + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Fills "Tables" with user table names, then one table per name with the columns Field, Key,
    ''' Type, Len, Null, Default and caption. Key is 'PRI' when the column belongs to a primary-key
    ''' index and is otherwise empty. Null is '1' for a nullable column and is otherwise empty.
    ''' </summary>
    Public Sub getAllTablesFields(ByVal ds_tmp As DataSet)
        ds_tmp.Reset()

        Dim sql As String = "select name from sysobjects where type='U'and status>1"
        Dim sourceTable As DataTable = Query(ds_tmp, sql, database, "Tables")
        ' A failed Query has already shown its error, so the rest is skipped.
        If sourceTable Is Nothing Then Exit Sub

        For i As Integer = 0 To sourceTable.Rows.Count - 1
            ' The name is embedded as a literal with its single quotes doubled, so a table named
            ' O'Hare is matched as 'O''Hare'.
            sql = "SELECT a.name N'Field',(case when (SELECT count(*) FROM sysobjects " & _
                      "WHERE (name in (SELECT name FROM sysindexes WHERE (id = a.id) AND " & _
                      "(indid in (SELECT indid FROM sysindexkeys WHERE (id = a.id) AND " & _
                      "(colid in (SELECT colid FROM syscolumns WHERE (id = a.id) AND " & _
                      "(name = a.name))))))) AND (xtype = 'PK'))>0 then 'PRI' else '' end) N'Key',b.name N'Type',a.length N'Len',(case when a.isnullable=1 then '1'else '' end) N'Null',isnull(e.text,'') N'Default',isnull(g.[value],'') " & _
                       "AS N'caption' FROM  syscolumns  a " & _
                       "left join systypes b on a.xtype=b.xusertype " & _
                     "inner join sysobjects d on a.id=d.id  and  d.xtype='U' and  d.name<>'dtproperties' and d.name='" & Replace(CStr(sourceTable.Rows(i).Item(0)), "'", "''") & "' left join syscomments e on a.cdefault=e.id " & _
                     "left join sysproperties g on a.id=g.id AND a.colid = g.smallid order by object_name(a.id),a.colorder"

            ' The rows are filled under the table's own name, so ds_tmp gains one metadata
            ' DataTable per database table; the local dt is not read again.
            Dim dt As DataTable = Query(ds_tmp, sql, database, sourceTable.Rows(i).Item(0))

        Next

        sql = "select name from sysobjects where type='V'and status>1"
        ' Filling "Tables" a second time appends the view names below the table names, so the next
        ' loop walks both. For a table name, the xtype='V' join finds nothing and adds no rows.
        sourceTable = Query(ds_tmp, sql, database, "Tables")
        If sourceTable Is Nothing Then Exit Sub

        For i As Integer = 0 To sourceTable.Rows.Count - 1
            sql = "SELECT a.name N'Field',(case when (SELECT count(*) FROM sysobjects " & _
                      "WHERE (name in (SELECT name FROM sysindexes WHERE (id = a.id) AND " & _
                      "(indid in (SELECT indid FROM sysindexkeys WHERE (id = a.id) AND " & _
                      "(colid in (SELECT colid FROM syscolumns WHERE (id = a.id) AND " & _
                      "(name = a.name))))))) AND (xtype = 'PK'))>0 then 'PRI' else '' end) N'Key',b.name N'Type',a.length N'Len',(case when a.isnullable=1 then '1'else '' end) N'Null',isnull(e.text,'') N'Default',isnull(g.[value],'') " & _
                      "AS N'caption' FROM  syscolumns  a " & _
                      "left join systypes b on a.xtype=b.xusertype " & _
                    "inner join sysobjects d on a.id=d.id  and  d.xtype='V' and  d.name<>'dtproperties' and d.name='" & Replace(CStr(sourceTable.Rows(i).Item(0)), "'", "''") & "' left join syscomments e on a.cdefault=e.id " & _
                    "left join sysproperties g on a.id=g.id AND a.colid = g.smallid order by object_name(a.id),a.colorder"
            Dim dt As DataTable = Query(ds_tmp, sql, database, sourceTable.Rows(i).Item(0))

        Next
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order. The schema is loaded first, and InitSet sees the DataSet
    ''' before the extra columns are added. Those columns exist before all.CreateFields is called
    ''' for each name.
    ''' </summary>
    Public Sub createDataset(ByVal ds_tmp As DataSet)
        ds_tmp.Reset()
        Dim column As New DataColumn

        getAllTablesFields(ds_tmp)

        InitSet(ds_tmp, "mssql", ip, port, username, password, database, mulLanguage, codetype)
        ' When the first Query failed, there is no "Tables" table, and the column changes below
        ' are skipped.
        If ds_tmp.Tables("Tables") Is Nothing Then Exit Sub

        ds_tmp.Tables("Tables").Columns(0).ColumnName = "name"
        column.ColumnName = "mulLanguage"
        column.DataType = System.Type.GetType("System.Boolean")
        column.DefaultValue = True
        ds_tmp.Tables("Tables").Columns.Add(column)

        ''''2013版增加category列
        column = New DataColumn
        column.ColumnName = "type"
        column.DataType = System.Type.GetType("System.String")
        column.DefaultValue = "table"
        ' Adding a column that has a DefaultValue puts that value into the rows already present,
        ' so each row, view names included, reads "table".
        ds_tmp.Tables("Tables").Columns.Add(column)
        For i As Integer = 0 To ds_tmp.Tables("Tables").Rows.Count - 1
            Dim tableName As String = ds_tmp.Tables("Tables").Rows(i).Item(0)
            all.CreateFields(ds_tmp, tableName)
        Next
    End Sub

End Class
