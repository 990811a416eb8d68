' Reads the column layout of a SQL Server database into a DataSet and also runs ad hoc statements.
' Query and getAllTablesFields build the same kind of schema DataSet as the older catalog reader,
' but they take column captions from sys.extended_properties and add identity, precision and scale
' columns. ExecuteSql opens a new connection, stores it in the public SqlCon field, runs a
' statement and closes it. Both GetDataTable overloads reuse whatever SqlCon holds, and within
' this class only ExecuteSql assigns it, so an ExecuteSql call (or an outside assignment) must
' come first. createDataset ties the schema load to InitSet and all.CreateFields.
Imports System.Data
Imports System.Data.SqlClient

Public Class clsMssql2005
    Public dt As DataTable
    Public ip As String
    Public port As String
    Public username As String
    Public password As String
    Public database As String
    Public codetype As String
    Public mulLanguage As Boolean

    ''' <summary>
    ''' This connection is shared between ExecuteSql, which replaces it on each call, and the
    ''' GetDataTable overloads, which read it.
    ''' </summary>
    Public SqlCon As SqlConnection

    ''' <summary>
    ''' The catalog comes from the database argument. Fill opens and closes the connection itself
    ''' and appends rows to an existing table of the same name. On an exception the error is shown,
    ''' and the caller receives Nothing.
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
    ''' Returns True once the statement has run, or False after closing the connection and passing
    ''' the exception and the SQL text to power.WriteErr. No row count or result set is returned.
    ''' </summary>
    Public Function ExecuteSql(ByVal sql As String) As Boolean
        Dim cmd As SqlCommand
        SqlCon = New SqlConnection("Data Source=" & ip & mssql_port(port) & ";Database=" & database & ";User Id=" & username & ";Pwd=" & password)
        cmd = New SqlCommand(sql, SqlCon)
        Try
            ' The connection was created on the line above, so it starts out closed here.
            If SqlCon.State = ConnectionState.Open Then SqlCon.Close()
            SqlCon.Open()
            cmd.ExecuteNonQuery()
            SqlCon.Close()
            Return True
        Catch ex As Exception
            SqlCon.Close()
            Call power.WriteErr(ex, sql)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fill opens SqlCon if it is closed and restores its state afterwards. On failure the empty
    ''' table created above is returned, so callers cannot tell an error from an empty result by the
    ''' return value.
    ''' </summary>
    Public Function GetDataTable(ByVal sql As String) As DataTable
        Dim dataTable As New DataTable
        Try
            Dim sqladp As New SqlDataAdapter(New SqlCommand(sql, SqlCon))
            sqladp.Fill(dataTable)

        Catch ex As Exception
            MessageBox.Show("Operation Complete!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call power.WriteErr(ex, sql)
        End Try
        Return dataTable
    End Function

    ''' <summary>
    ''' currentIndex is the zero-based first record and pageSize the number of records. With
    ''' currentIndex 20 and pageSize 10, records 20 through 29 are kept. The adapter still reads
    ''' past the skipped rows of the full query.
    ''' </summary>
    Public Function GetDataTable(ByVal table As String, ByVal sql As String, ByVal currentIndex As Integer, ByVal pageSize As Integer) As DataTable
        Dim dataTable As New DataTable
        Try
            Dim m_ds As New DataSet

            Dim sqladp As New SqlDataAdapter(New SqlCommand(sql, SqlCon))
            sqladp.Fill(m_ds, currentIndex, pageSize, table)
            ' The rows land in a fresh DataSet under the given table name. On any failure the
            ' empty table from the start is returned instead.
            dataTable = m_ds.Tables(table)
        Catch ex As Exception
            MessageBox.Show("Operation Complete!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call power.WriteErr(ex, sql)
        End Try
        Return dataTable
    End Function

    ''' <summary>
    ''' Fills "Tables" with user table names, then one metadata table per table and per view. The
    ''' whole method sits in one Try, so an exception in any Query or Fill stops all remaining
    ''' tables and shows only the message.
    ''' </summary>
    Public Sub getAllTablesFields(ByVal ds_tmp As DataSet)
        Try
            ds_tmp.Reset()
            Dim sql As String = ""
            sql = "select name from sysobjects where type='U'"
            Dim sourceTable As DataTable = Query(ds_tmp, sql, database, "Tables")
            If sourceTable Is Nothing Then Exit Sub

            For i As Integer = 0 To sourceTable.Rows.Count - 1
                sql = ""
                sql &= "SELECT "
                ' The first two columns carry the table name and the table description only on the
                ' row with COLORDER=1. Later rows hold empty strings, so the name appears once at
                ' the top of each result.
                sql &= "'表名' = CASE WHEN A.COLORDER=1 THEN D.NAME ELSE '' END, "
                sql &= "'表說明'          =   CASE   WHEN   A.COLORDER=1   THEN   ISNULL(F.VALUE, '')   ELSE   ''   END, "
                sql &= "'欄位序號'        =   A.COLORDER, "
                sql &= "'Field'         =   A.NAME, "
                ' The identity column gets a check mark, and the others get an empty string.
                sql &= "'標識'            =   CASE   WHEN   COLUMNPROPERTY(   A.ID,A.NAME, 'ISIDENTITY ')=1   THEN   '√ 'ELSE   ''   END, "
                ' A column is 'PRI' when a PK constraint of this table has an index containing
                ' this column's colid.
                sql &= "'Key'           =   CASE   WHEN   EXISTS(SELECT   1   FROM   SYSOBJECTS   WHERE   XTYPE= 'PK '   AND   PARENT_OBJ=A.ID   AND   NAME   IN   ( "
                sql &= "SELECT   NAME   FROM   SYSINDEXES   WHERE   INDID   IN( "
                sql &= "SELECT   INDID   FROM   SYSINDEXKEYS   WHERE   ID   =   A.ID   AND   COLID=A.COLID)))   THEN   'PRI'   ELSE   ''   END, "
                sql &= "'Type'          =   B.NAME, "
                sql &= "'Len'           =   A.LENGTH, "
                ' Precision comes from COLUMNPROPERTY. Scale falls back to 0 when the property is
                ' NULL.
                sql &= "'長度'            =   COLUMNPROPERTY(A.ID,A.NAME, 'PRECISION '), "
                sql &= "'小數位數'        =   ISNULL(COLUMNPROPERTY(A.ID,A.NAME, 'SCALE '),0), "
                sql &= "'Null'          =   CASE   WHEN   A.ISNULLABLE=1   THEN   '1'ELSE   ''   END, "
                sql &= "'Default'       =   ISNULL(E.TEXT, ''), "
                sql &= "'caption'       =   ISNULL(G.[VALUE], '') "
                sql &= "FROM   "
                sql &= "SYSCOLUMNS   A "
                sql &= "LEFT   JOIN   "
                sql &= "SYSTYPES   B   "
                sql &= "ON   "
                sql &= "A.XUSERTYPE=B.XUSERTYPE "
                sql &= "INNER   JOIN   "
                sql &= "SYSOBJECTS   D   "
                sql &= "ON   "
                ' The single quotes in the name are doubled so that the name stays inside the
                ' literal; for example, O'Hare becomes 'O''Hare'.
                sql &= "A.ID=D.ID     AND   D.XTYPE= 'U'   AND     D.NAME <> 'DTPROPERTIES' and d.name='" & Replace(CStr(sourceTable.Rows(i).Item(0)), "'", "''") & "' "
                sql &= "LEFT   JOIN   "
                sql &= "SYSCOMMENTS   E   "
                sql &= "ON   "
                sql &= "A.CDEFAULT=E.ID "
                sql &= "LEFT   JOIN   "
                ' minor_id matches the column id, so G supplies the per-column caption.
                sql &= "sys.extended_properties   G   "
                sql &= "ON   "
                sql &= "A.ID=G.major_id   AND   A.COLID=G.minor_id     "
                sql &= "LEFT   JOIN   "
                ' minor_id 0 is the object itself, so F supplies the table-level description shown
                ' on the first row.
                sql &= "sys.extended_properties   F   "
                sql &= "ON   "
                sql &= "D.ID=F.major_id   AND   F.minor_id=0 "
                sql &= "ORDER   BY   "
                sql &= "A.ID,A.COLORDER"


                ' Each result is filled under its table's name. This yields one DataTable per
                ' table in ds_tmp, with the same Field, Key, Type, Len, Null, Default and caption
                ' columns that other code reads.
                Dim dt As DataTable = Query(ds_tmp, sql, database, sourceTable.Rows(i).Item(0))

            Next

            sql = "select name from sysobjects where type='V'"
            ' This second Fill appends the view names to the existing "Tables" rows, so the loop
            ' below covers table names as well. The xtype='V' join returns no rows for those
            ' names. There is no Nothing check here, and a failed Query makes the loop throw into
            ' the Catch below.
            sourceTable = Query(ds_tmp, sql, database, "Tables")

            For i As Integer = 0 To sourceTable.Rows.Count - 1
                sql = ""

                sql &= "SELECT   "
                sql &= "'表名'            =   CASE   WHEN   A.COLORDER=1   THEN   D.NAME   ELSE   ''   END, "
                sql &= "'表說明'          =   CASE   WHEN   A.COLORDER=1   THEN   ISNULL(F.VALUE, '')   ELSE   ''   END, "
                sql &= "'欄位序號'        =   A.COLORDER, "
                sql &= "'Field'         =   A.NAME, "
                sql &= "'標識'            =   CASE   WHEN   COLUMNPROPERTY(   A.ID,A.NAME, 'ISIDENTITY ')=1   THEN   '√ 'ELSE   ''   END, "
                sql &= "'Key'           =   CASE   WHEN   EXISTS(SELECT   1   FROM   SYSOBJECTS   WHERE   XTYPE= 'PK '   AND   PARENT_OBJ=A.ID   AND   NAME   IN   ( "
                sql &= "SELECT   NAME   FROM   SYSINDEXES   WHERE   INDID   IN( "
                sql &= "SELECT   INDID   FROM   SYSINDEXKEYS   WHERE   ID   =   A.ID   AND   COLID=A.COLID)))   THEN   'PRI'   ELSE   ''   END, "
                sql &= "'Type'          =   B.NAME, "
                sql &= "'Len'           =   A.LENGTH, "
                sql &= "'長度'            =   COLUMNPROPERTY(A.ID,A.NAME, 'PRECISION '), "
                sql &= "'小數位數'        =   ISNULL(COLUMNPROPERTY(A.ID,A.NAME, 'SCALE '),0), "
                sql &= "'Null'          =   CASE   WHEN   A.ISNULLABLE=1   THEN   '1'ELSE   ''   END, "
                sql &= "'Default'       =   ISNULL(E.TEXT, ''), "
                sql &= "'caption'       =   ISNULL(G.[VALUE], '') "
                sql &= "FROM   "
                sql &= "SYSCOLUMNS   A "
                sql &= "LEFT   JOIN   "
                sql &= "SYSTYPES   B   "
                sql &= "ON   "
                sql &= "A.XUSERTYPE=B.XUSERTYPE "
                sql &= "INNER   JOIN   "
                sql &= "SYSOBJECTS   D   "
                sql &= "ON   "
                sql &= "A.ID=D.ID     AND   D.XTYPE= 'V'   AND     D.NAME <> 'DTPROPERTIES' and d.name='" & Replace(CStr(sourceTable.Rows(i).Item(0)), "'", "''") & "' "
                sql &= "LEFT   JOIN   "
                sql &= "SYSCOMMENTS   E   "
                sql &= "ON   "
                sql &= "A.CDEFAULT=E.ID "
                sql &= "LEFT   JOIN   "
                sql &= "sys.extended_properties   G   "
                sql &= "ON   "
                sql &= "A.ID=G.major_id   AND   A.COLID=G.minor_id     "
                sql &= "LEFT   JOIN   "
                sql &= "sys.extended_properties   F   "
                sql &= "ON   "
                sql &= "D.ID=F.major_id   AND   F.minor_id=0 "
                sql &= "ORDER   BY   "
                sql &= "A.ID,A.COLORDER"

                Dim dt As DataTable = Query(ds_tmp, sql, database, sourceTable.Rows(i).Item(0))


            Next
        Catch ex As Exception
            ' Only the message is shown, and ds_tmp keeps whatever tables were filled before the
            ' failure.
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK)
        End Try

    End Sub
    ''' <summary>
    ''' The schema is loaded first, and InitSet receives the DataSet before "Tables" is reshaped.
    ''' The extra columns exist before all.CreateFields runs for each listed name.
    ''' </summary>
    Public Sub createDataset(ByVal ds_tmp As DataSet)
        ds_tmp.Reset()
        Dim column As New DataColumn
        getAllTablesFields(ds_tmp)

        InitSet(ds_tmp, "mssql", ip, port, username, password, database, mulLanguage, codetype)
        ' "Tables" is missing only when the first Query failed, and in that case the reshaping is
        ' skipped.
        If ds_tmp.Tables("Tables") Is Nothing Then Exit Sub

        ' Column 0 holds the object names, and this gives it a fixed name that does not depend on
        ' the catalog query.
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
        ' The default is copied into each row already loaded, so views also read "table".
        ds_tmp.Tables("Tables").Columns.Add(column)
        For i As Integer = 0 To ds_tmp.Tables("Tables").Rows.Count - 1
            Dim tableName As String = ds_tmp.Tables("Tables").Rows(i).Item(0)
            all.CreateFields(ds_tmp, tableName)
        Next
    End Sub

End Class
