' Runs SQL against one of five database kinds, picked by the module-wide _data_type string, and
' builds every connection string from the shared _data_* fields. Those fields must be set before
' any call, because each method reads them afresh and opens a new connection per call.
' GetDataTable reads rows, either all of them or one page, and ExecuteSql runs a statement that
' returns no rows. Both choose their branch by comparing _data_type to exact lower-case strings.
' The module also holds shared dialog instances and the DataSet that most paged reads fill.
Imports System.Data
Public Module data_all
    ''' <summary>
    ''' Must be exactly "mysql", "mssql", "sql2005", "access" or "oracle". For example, "MySQL"
    ''' matches no branch, so GetDataTable returns Nothing and ExecuteSql returns False.
    ''' </summary>
    Public _data_type As String
    ''' <summary>
    ''' Holds the database name for MySQL and SQL Server, the database file path for Access, and the
    ''' Data Source for Oracle.
    ''' </summary>
    Public _data_base As String
    Public _data_ip As String
    ''' <summary>
    ''' Kept as text and passed through mysql_port or mssql_port. Access and Oracle ignore it.
    ''' </summary>
    Public _data_port As String
    Public _data_username As String
    Public _data_password As String
    Public _data_codeType As String
    Public _data_view As Boolean = False
    ''' <summary>
    ''' Paged reads for every kind except MySQL add their rows here, under a table named after the
    ''' caller's table argument. The set lives for the whole run, so those tables persist between
    ''' calls.
    ''' </summary>
    Public ds_data As New DataSet
    ''' <summary>
    ''' One shared instance of each dialog, so all callers use the same form objects.
    ''' </summary>
    Public dlg_out As New dlg_out
    Public dlg_out_edit As New dlg_out_edit

    ''' <summary>",port" after an SQL Server name; left out when empty or the default 1433, so a named instance is still looked up.</summary>
    Public Function mssql_port(ByVal port As String) As String
        Return If(String.IsNullOrEmpty(port) OrElse port = "1433", "", "," & port)
    End Function

    ''' <summary>";port=" for a MySQL connection string; left out when empty.</summary>
    Public Function mysql_port(ByVal port As String) As String
        Return If(String.IsNullOrEmpty(port), "", ";port=" & port)
    End Function
#Region "获得指定的数据类型"
    Public Function getDatabaseType() As String
        ' Stays "" when _data_type is unset or unrecognised, so callers get "" rather than the raw
        ' value.
        getDatabaseType = ""
        If _data_type = "mysql" Then
            getDatabaseType = "mysql"
        End If
        If _data_type = "mssql" Then
            getDatabaseType = "mssql"
        End If
        If _data_type = "access" Then
            getDatabaseType = "access"
        End If
        If _data_type = "sql2005" Then
            getDatabaseType = "sql2005"
        End If
        If _data_type = "oracle" Then
            getDatabaseType = "oracle"
        End If
    End Function
#End Region
#Region "获得指定条件的数据集"

    ''' <summary>
    ''' Reads one page of rows. start is a zero-based record offset and size is the maximum number
    ''' of records to keep.
    ''' </summary>
    Public Function GetDataTable(ByVal table As String, ByVal sql As String, ByVal start As Integer, ByVal size As Integer) As DataTable
        Try
            Dim dt As New DataTable
            If _data_type = "mysql" Then
                Dim conn As New MySql.Data.MySqlClient.MySqlConnection( _
      "Persist Security Info=False;database=" + _data_base + ";server=" + _data_ip _
       + ";user id=" + _data_username + ";Password=" + _data_password + ";Allow Zero Datetime=true" + mysql_port(_data_port))

                ' The connection is never opened here, so the adapter opens and closes it itself
                ' around Fill.
                Dim dpMyPe As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, conn)
                ' Fill skips start records and keeps up to size. For example, start 20 and size 10
                ' keeps records 20 to 29 counted from zero, while the query itself still reads the
                ' skipped rows.
                ' The rows go into dt, named after table for the callers' grid table styles.
                dt.TableName = table
                dpMyPe.Fill(start, size, dt)
                conn.Close()
                Return dt
            End If
            If _data_type = "mssql" Then
                ' The mssql and sql2005 branches build identical connection strings and behave the
                ' same way.
                Dim conn As New SqlClient.SqlConnection( _
         "Data Source=" + _data_ip + mssql_port(_data_port) + ";database=" + _data_base + ";user id=" + _data_username + ";pwd=" + _data_password)
                Dim dp_mssql As New SqlClient.SqlDataAdapter(sql, conn)
                ' Paging works as in the MySQL branch, but the rows go into the table named by
                ' table inside the shared ds_data.
                dp_mssql.Fill(ds_data, start, size, table)
                conn.Close()
                Return dt
            End If
            If _data_type = "sql2005" Then
                Dim conn As New SqlClient.SqlConnection( _
         "Data Source=" + _data_ip + mssql_port(_data_port) + ";database=" + _data_base + ";user id=" + _data_username + ";pwd=" + _data_password)
                Dim dp_mssql As New SqlClient.SqlDataAdapter(sql, conn)
                dp_mssql.Fill(ds_data, start, size, table)
                conn.Close()
                Return dt
            End If
            If _data_type = "access" Then
                ' Access reads only _data_base, as the Jet file path. Server, user, password and
                ' port play no part.
                Dim connstr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _data_base
                Dim con As New OleDb.OleDbConnection
                con.ConnectionString = connstr
                Dim obj As New OleDb.OleDbDataAdapter(sql, con)
                obj.Fill(ds_data, start, size, table)
                con.Close()
                Return dt
            End If
            If _data_type = "oracle" Then
                ' Oracle takes _data_base as its Data Source and ignores _data_ip and _data_port.
                Dim conn As New Oracle.DataAccess.Client.OracleConnection( _
               "Data Source=" + _data_base + ";user id=" + _data_username + ";password=" + _data_password)
                Dim dp_oracle As New Oracle.DataAccess.Client.OracleDataAdapter(sql, conn)
                dp_oracle.Fill(ds_data, start, size, table)
                conn.Close()
                Return dt
            End If
        Catch ex As Exception
            ' The error is shown to the user and not rethrown, so the function ends by returning
            ' Nothing. Callers must be ready for that.
            MessageBox.Show(ex.StackTrace + vbCrLf + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    ''' <summary>
    ''' Reads every row the query returns into a new DataTable, with no paging.
    ''' </summary>
    Public Function GetDataTable(ByVal sql As String) As DataTable

        Try
            Dim dt As New DataTable
            If _data_type = "mysql" Then
                Dim conn As New MySql.Data.MySqlClient.MySqlConnection( _
       "Persist Security Info=False;database=" + _data_base + ";server=" + _data_ip + _
       ";user id=" + _data_username + ";Password=" + _data_password + ";Allow Zero Datetime=true;CHARSET=utf8" + mysql_port(_data_port))
                conn.Open()
                ' SET NAMES must run on the same open connection as the query that follows, so the
                ' session character set applies when rows are fetched.
                Dim command As New MySql.Data.MySqlClient.MySqlCommand("SET NAMES utf8", conn)
                command.ExecuteNonQuery()
                command.Dispose()
                Dim dpMyPe As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, conn)
                ' The connection is already open, so Fill leaves it open. The Close after it is
                ' what releases the connection.
                dpMyPe.Fill(dt)
                conn.Close()
                Return dt
            End If
            If _data_type = "mssql" Then
                Dim conn As New SqlClient.SqlConnection( _
      "Data Source=" + _data_ip + mssql_port(_data_port) + ";database=" + _data_base + ";user id=" + _data_username + ";pwd=" + _data_password)
                Dim dp_mssql As New SqlClient.SqlDataAdapter(sql, conn)
                ' Here the adapter opens and closes the connection itself, as in the other
                ' non-MySQL branches.
                dp_mssql.Fill(dt)
                conn.Close()
                Return dt
            End If
            If _data_type = "sql2005" Then
                Dim conn As New SqlClient.SqlConnection( _
     "Data Source=" + _data_ip + mssql_port(_data_port) + ";database=" + _data_base + ";user id=" + _data_username + ";pwd=" + _data_password)
                Dim dp_mssql As New SqlClient.SqlDataAdapter(sql, conn)
                dp_mssql.Fill(dt)
                conn.Close()
                Return dt
            End If
            If _data_type = "access" Then
                Dim connstr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _data_base
                Dim con As New OleDb.OleDbConnection
                con.ConnectionString = connstr
                Dim obj As New OleDb.OleDbDataAdapter(sql, con)
                obj.Fill(dt)
                con.Close()
                Return dt
            End If
            If _data_type = "oracle" Then
                Dim conn As New Oracle.DataAccess.Client.OracleConnection( _
              "Data Source=" + _data_base + ";user id=" + _data_username + ";password=" + _data_password)
                Dim dp_oracle As New Oracle.DataAccess.Client.OracleDataAdapter(sql, conn)
                dp_oracle.Fill(dt)
                conn.Close()
                Return dt
            End If
        Catch ex As Exception
            MessageBox.Show(ex.StackTrace + vbCrLf + ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
#End Region
#Region "执行sql语句"
    ''' <summary>
    ''' Returns True once ExecuteNonQuery finishes, even when no rows were affected, because the
    ''' count is discarded. An oracle or unrecognised _data_type matches no branch and returns False
    ''' without running anything.
    ''' </summary>
    Public Function ExecuteSql(ByVal sql As String) As Boolean
        If _data_type = "access" Then
            Dim connstr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + _data_base
            Dim con As New OleDb.OleDbConnection
            con.ConnectionString = connstr
            Dim cmd As New OleDb.OleDbCommand(sql, con)
            Try
                ' A connection created just above starts closed. The check makes sure Open is
                ' called on a closed connection.
                If con.State = ConnectionState.Open Then
                    con.Close()
                End If
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                Return True
            Catch ex As Exception
                ' Failures are not shown to the user, unlike in GetDataTable. The exception and
                ' the statement text are handed to power.WriteErr, and the caller sees only False.
                power.WriteErr(ex, sql)
                Return False
            End Try
        End If
        If _data_type = "mysql" Then
            ' This MySQL string has no CHARSET setting and no SET NAMES step, unlike the full-read
            ' overload of GetDataTable.
            Dim conn As New MySql.Data.MySqlClient.MySqlConnection( _
  "Persist Security Info=False;database=" + _data_base + ";server=" + _data_ip _
   + ";user id=" + _data_username + ";Password=" + _data_password + ";Allow Zero Datetime=true" + mysql_port(_data_port))
            Dim dpMyPe As New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
            Try
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn.Open()
                dpMyPe.ExecuteNonQuery()
                conn.Close()
                Return True
            Catch ex As Exception
                power.WriteErr(ex, sql)
                Return False
            End Try
        End If
        If _data_type = "mssql" Then
            Dim conn As New SqlClient.SqlConnection( _
  "Data Source=" + _data_ip + mssql_port(_data_port) + ";database=" + _data_base + ";user id=" + _data_username + ";pwd=" + _data_password)
            ' The statement runs exactly as given. Results or messages it produces are not
            ' returned to the caller.
            Dim dp_mssql As New SqlClient.SqlCommand(sql, conn)
            Try
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn.Open()
                dp_mssql.ExecuteNonQuery()
                conn.Close()
                Return True
            Catch ex As Exception
                power.WriteErr(ex, sql)
                Return False
            End Try
        End If
        If _data_type = "sql2005" Then
            Dim conn As New SqlClient.SqlConnection( _
  "Data Source=" + _data_ip + mssql_port(_data_port) + ";database=" + _data_base + ";user id=" + _data_username + ";pwd=" + _data_password)
            Dim dp_mssql As New SqlClient.SqlCommand(sql, conn)
            Try
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If
                conn.Open()
                dp_mssql.ExecuteNonQuery()
                conn.Close()
                Return True
            Catch ex As Exception
                power.WriteErr(ex, sql)
                Return False
            End Try
        End If

    End Function
#End Region

End Module
