' Reads database metadata through OLE DB schema rowsets. Every public function opens its own
' connection from CnStr, asks GetOleDbSchemaTable for one rowset, then closes the connection. All
' but one return that rowset as a DataTable, and IsPrimary_Keys reduces the primary key rowset to
' a yes/no answer. CnStr is the only shared state and must hold a valid OLE DB connection string
' before any call, because no connection is kept between calls. In the Tables calls the fourth
' restriction slot filters by table type, and every Nothing slot leaves that restriction
' unfiltered.
Imports System.Data.OleDb

Public Class ClsGetTables

    ''' <summary>
    ''' Read afresh on every call, so changing it redirects later calls without creating a new
    ''' object; if it is unset, Open fails.
    ''' </summary>
    Public CnStr As String

    ''' <summary>
    ''' 获取所有表
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetAllTables() As DataTable
        ' Each call builds, opens and disposes its own connection. The returned DataTable is
        ' disconnected, so it stays usable after Close.
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' Tables restrictions are catalog, schema, table name and table type. With all four
        ' Nothing, every table-like object the provider reports comes back, views and system
        ' tables included.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有系统表
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetSystemTables() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' The fourth slot is TABLE_TYPE, and "SYSTEM TABLE" keeps only rows the provider marks
        ' with that type.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "SYSTEM TABLE"})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有用户表
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetUserTables() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' TABLE_TYPE "TABLE" keeps ordinary tables and leaves out views and system tables.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有系统视图
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetSystemViews() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' "SYSTEM VIEW" narrows the same Tables rowset to system views.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "SYSTEM VIEW"})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有用户视图
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetUserViews() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' "VIEW" keeps rows of that type only, so system views are not included here.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "VIEW"})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有存储过程
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetStoredProcedures() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' The Procedures rowset uses the same four-slot layout (catalog, schema, name, type); all
        ' Nothing returns every procedure the provider lists.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Procedures, New Object() {Nothing, Nothing, Nothing, Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有数据类型
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetDataTypes() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' A one-element array restricts only the first restriction column, and Nothing there
        ' leaves it unfiltered, so every provider type is returned.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Provider_Types, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取表的所有字段
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks>
    ''' 对结果集按ORDINAL_POSITION排序
    ''' </remarks>
    Public Function GetTableColumns(ByVal My_Tablename As String) As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' A blank or whitespace-only name becomes Nothing, so columns of every table come back;
        ' passing Nothing itself throws on Trim.
        If My_Tablename.Trim = "" Then My_Tablename = Nothing
        ' Columns restrictions are catalog, schema, table name and column name, and only the table
        ' name slot is used.
        Dim dtSchema As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, My_Tablename, Nothing})

        ' Clone copies the column layout without rows, giving an empty table to fill in sorted
        ' order.
        Dim dtTemp As DataTable = dtSchema.Clone
        dtTemp.Rows.Clear()
        ' "1=1" selects every row, and the sort uses ORDINAL_POSITION alone. With no table name,
        ' rows of different tables interleave: each table's position-1 column comes before any
        ' position-2 column.
        Dim drSchemas() As DataRow = dtSchema.Select("1=1", "ORDINAL_POSITION asc")
        Dim row As DataRow
        For Each row In drSchemas
            ' ImportRow copies the row and its values into dtTemp, because a DataRow cannot belong
            ' to two tables.
            dtTemp.ImportRow(row)
        Next

        cn.Close()
        Return dtTemp
        End Using
    End Function

    ''' <summary>
    ''' 获取所有数据库名
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetDbname() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' The Catalogs rowset lists the catalogs visible through this connection, and the single
        ' Nothing restriction leaves it unfiltered.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Catalogs, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有字段的权限信息
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetColumn_Privileges() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Column_Privileges, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有索引
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetIndexes() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Indexes, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有主键
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetPrimary_Keys() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' The Primary_Keys rowset has TABLE_NAME and COLUMN_NAME columns, which IsPrimary_Keys
        ' matches against.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Primary_Keys, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 判断某表的主键
    ''' </summary>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Function IsPrimary_Keys(ByVal tableName As String, ByVal fieldName As String) As Boolean
        Using cn As New OleDb.OleDbConnection(CnStr)
        Dim rtn As Boolean = False
        cn.Open()
        ' Fetches the primary keys of all tables unfiltered and then filters in code rather than
        ' through a restriction.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Primary_Keys, New Object() {Nothing})

        For Each myrow As DataRow In d.Rows
            ' Table and column must match on the same row; And evaluates both sides. The first hit
            ' stops the scan, and no match or an empty rowset leaves False.
            If myrow("TABLE_NAME") = tableName And myrow("COLUMN_NAME") = fieldName Then
                rtn = True
                Exit For
            End If
        Next

        cn.Close()
        Return rtn
        End Using
    End Function

    ''' <summary>
    ''' 获取所有存储过程的参数
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetProcedure_Parameters() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Procedure_Parameters, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有库模式中的所有组
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetSchemata() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Schemata, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有统计信息
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetStatistics() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Statistics, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取表的统计信息
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetTable_Statistics() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Table_Statistics, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function

    ''' <summary>
    ''' 获取所有表的信息
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Public Function GetTables_Info() As DataTable
        Using cn As New OleDb.OleDbConnection(CnStr)
        cn.Open()
        ' Uses the same single Nothing restriction as the calls above, so rows come back for every
        ' table in whatever columns the provider defines for Tables_Info.
        Dim d As DataTable = cn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables_Info, New Object() {Nothing})
        cn.Close()
        Return d
        End Using
    End Function


End Class
