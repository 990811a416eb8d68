' Reads Oracle schema metadata into a DataSet: a "Tables" table lists every table in the USERS
' tablespace, and each listed table gets its own DataTable of column descriptions with primary-key
' columns marked "PRI". Connections are built from the public database, username and password
' fields, so these must be set before any call. createDataset drives the whole process: it fills
' the dataset through getAllTablesFields, hands the connection settings to all.InitSet, reshapes
' "Tables", then calls all.CreateFields once per table.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports System.Data.Common
Imports System.Data
Public Class clsOracle

    Public dt As DataTable
    Public ip As String
    Public port As String
    Public username As String
    Public password As String
    Public database As String
    Public codetype As String
    Public mulLanguage As Boolean
    ''' <summary>
    ''' Fills ds1 under tableName, using the database argument as the data source, and returns that
    ''' table; on an exception it shows the error and returns Nothing, which callers test for.
    ''' </summary>
    Public Function Query(ByVal ds1 As DataSet, ByVal sql As String, ByVal database As String, ByVal tableName As String) As DataTable
        Try
            Dim result As New DataTable
            Dim oConnection As New Oracle.DataAccess.Client.OracleConnection("Data Source=" & database & ";user id=" & username & ";password=" & password)
            Dim oDataAdapter As New Oracle.DataAccess.Client.OracleDataAdapter(sql, oConnection)
            oDataAdapter.Fill(ds1, tableName)
            result = ds1.Tables(tableName)
            oConnection.Close()
            Return result
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace & vbNewLine & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Function

    ''' <summary>
    ''' Returns a new table each time; on failure the table is empty rather than Nothing, and the
    ''' exception is passed to power.WriteErr together with the SQL.
    ''' </summary>
    Public Function GetDataTable(ByVal sql As String) As DataTable
        Dim myTable As New DataTable
        Try
            Dim myConnection As New Oracle.DataAccess.Client.OracleConnection("Data Source=" & database & ";user id=" & username & ";password=" & password)

            Dim oDataAdapter As New Oracle.DataAccess.Client.OracleDataAdapter(New Oracle.DataAccess.Client.OracleCommand(sql, myConnection))
            oDataAdapter.Fill(myTable)

            myConnection.Close()
        Catch ex As Exception
            MessageBox.Show("Operation Complete!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            '写入日志
            power.WriteErr(ex, sql)

        End Try
        Return myTable
    End Function
    '获得所有表及字段
    Public Sub getAllTablesFields(ByVal ds_tmp As DataSet)
        ds_tmp.Reset()
        Dim sql As String = "select TABLE_NAME from all_tables where TABLESPACE_NAME='USERS'"
        Dim mytable As DataTable = Me.Query(ds_tmp, sql, database, "Tables")
        If mytable Is Nothing Then
            Exit Sub
        End If
        Dim mytable2 As DataTable
        Dim i As Integer
        Dim j As Integer
        For i = 0 To mytable.Rows.Count - 1
            ' Quotes are doubled, so a name like O'X becomes 'O''X' in the literal. Key and
            ' caption start empty, Null holds Oracle's Y/N flag, and the result is stored under
            ' the table's own name.
            sql = "select COLUMN_NAME as ""Field"",DATA_TYPE as ""Type"",DATA_LENGTH as ""Len"",NULLABLE as ""Null"",'' AS ""Key"", '' as ""caption"" from user_tab_columns where table_name ='" + mytable.Rows(i)("TABLE_NAME").ToString().Replace("'", "''") + "'"

            mytable2 = Me.Query(ds_tmp, sql, database, mytable.Rows(i)("TABLE_NAME"))
        Next
        ' This runs as a second pass because it writes Key values into the per-table DataTables
        ' that the first loop created.
        For i = 0 To mytable.Rows.Count - 1
            '找主键
            sql = "select col.column_name from user_constraints con,  user_cons_columns col where con.constraint_name = col.constraint_name and con.constraint_type='P' and col.table_name = '" + mytable.Rows(i)("TABLE_NAME").ToString().Replace("'", "''") + "'"

            Dim mytable3 As DataTable = Me.GetDataTable(sql)
            ' A table with no primary key keeps the empty Key values set by the column query.
            If mytable3.Rows.Count > 0 Then
                For j = 0 To ds_tmp.Tables(mytable.Rows(i)("TABLE_NAME")).Rows.Count - 1
                    ' Each column row is compared only with the first returned key column; a match
                    ' gets PRI and every other row is set to empty.
                    If (mytable3.Rows(0)("column_name") = ds_tmp.Tables(mytable.Rows(i)("TABLE_NAME")).Rows(j)("field")) Then
                        ds_tmp.Tables(mytable.Rows(i)("TABLE_NAME")).Rows(j)("Key") = "PRI"
                    Else
                        ds_tmp.Tables(mytable.Rows(i)("TABLE_NAME")).Rows(j)("Key") = ""
                    End If
                Next
            End If
        Next

    End Sub

    Public Sub createDataset(ByVal ds_tmp As DataSet)
        ds_tmp.Reset()
        Dim i As Integer
        Dim dc As New DataColumn
        getAllTablesFields(ds_tmp)
        all.InitSet(ds_tmp, "oracle", ip, port, username, password, database, mulLanguage, codetype)
        ' If listing the tables failed, "Tables" is absent and no reshaping is done.
        If ds_tmp.Tables("Tables") Is Nothing Then Exit Sub

        ' Adding columns with defaults gives every existing row mulLanguage True and type "table".
        ds_tmp.Tables("Tables").Columns(0).ColumnName = "name"
        dc.ColumnName = "mulLanguage"
        dc.DataType = System.Type.GetType("System.Boolean")
        dc.DefaultValue = True
        ds_tmp.Tables("Tables").Columns.Add(dc)

        ' A fresh DataColumn is needed because the previous one now belongs to "Tables".
        dc = New DataColumn
        dc.ColumnName = "type"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = "table"
        ds_tmp.Tables("Tables").Columns.Add(dc)
        Dim tableName As String

        For i = 0 To ds_tmp.Tables("Tables").Rows.Count - 1
            ' Column 0 is the renamed name column holding TABLE_NAME.
            tableName = ds_tmp.Tables("Tables").Rows(i)(0)
            all.CreateFields(ds_tmp, tableName)
        Next
    End Sub


End Class
