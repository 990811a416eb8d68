Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Class cls_sql
    ''' <summary>
    ''' Every query method in the class runs on this shared connection. init replaces it with one
    ''' built from the sql_* fields, so those fields must be set before init is called.
    ''' </summary>
    Public SqlCon As New SqlConnection("Data Source=127.0.0.1;Database=hmps;User Id=sa;Pwd=")

    Public UserId As Integer
    Public UserName As String
    Public Role As String
    Public Password As String
    Public Powers As String
    Public pageSize As Integer
    Public unit_fax As String
    Public unit_phone As String
    Public iniPath As String

    Public ftp_url As String
    Public sql_url As String
    Public sql_db As String
    Public sql_user As String
    Public sql_pass As String
  
    ''' <summary>
    ''' Builds a new connection from sql_url, sql_db, sql_user and sql_pass. The connection object
    ''' held before is replaced, not closed.
    ''' </summary>
    Public Sub init()
        SqlCon = New SqlConnection("Data Source=" & sql_url & ";Database=" & sql_db & ";User Id=" & sql_user & ";Pwd=" & sql_pass)
    End Sub
    ''' <summary>
    ''' Passes only when Powers contains the flag followed by a comma, so each entry in Powers must
    ''' end with a comma. For example, "add,edit," passes "edit" and fails "del". On failure it
    ''' shows a message and returns False.
    ''' </summary>
    Public Function checkPower(ByVal flag As String) As Boolean
        If Me.Powers.IndexOf(flag & ",") >= 0 Then
            Return True
        Else
            MessageBox.Show("对不起，你没有权限！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    Public Function filterHtml(ByVal in_str As String) As String
        ' Each single quote becomes a double-quote character, so O'Brien comes back as O"Brien.
        Dim str As String = in_str.Replace("'", """")
        Return str
    End Function
    Public Sub WriteLog(ByVal eventname)
        ' Quotes in the event text are doubled so it stays inside the SQL literal, and the current
        ' UserId is stored with it. ExecuteSql's 0/1 result is not checked.
        Dim sql As String = "insert into log (userid,event) values (" & Me.UserId & ",'" & Replace(CStr(eventname), "'", "''") & "')"
        ExecuteSql(sql)
    End Sub
    ''' <summary>
    ''' Returns True only when the count row exists and num is zero. If the query fails,
    ''' GetDataTable hands back an empty table, so this returns False.
    ''' </summary>
    Public Function IsEmpty(ByVal tablename) As Boolean
        Dim sql As String = "select count(*) as num from " & tablename
        Dim dt As DataTable = GetDataTable(sql)
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item("num") = 0 Then
            Return True
        End If
        Return False

    End Function
    ''' <summary>
    ''' Fill opens SqlCon when it is closed and closes it again afterward. On error it shows a box
    ''' and passes the exception and SQL to power.WriteErr. It then returns the empty table, so
    ''' callers see zero rows instead of an exception.
    ''' </summary>
    Public Function GetDataTable(ByVal sql As String) As DataTable
        Dim dt As DataTable = New DataTable()
        Dim cmd As New SqlCommand(sql, SqlCon)
        Dim da As New SqlDataAdapter(cmd)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show("Operation Complete!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)

            power.WriteErr(ex, sql)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Fill skips currentIndex records and loads at most pageSize into a table named table. For
    ''' example, currentIndex 20 with pageSize 10 gives records 21 to 30. On failure the empty
    ''' unnamed table created first is returned.
    ''' </summary>
    Public Function GetDataTable(ByVal table As String, ByVal sql As String, ByVal currentIndex As Integer, ByVal pageSize As Integer) As DataTable
        Dim dt As DataTable = New DataTable()
        Try
            Dim ds As New DataSet
            Dim cmd As New SqlCommand(sql, SqlCon)
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(ds, currentIndex, pageSize, table)
            dt = ds.Tables(table)
        Catch ex As Exception
            MessageBox.Show("Operation Complete!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            power.WriteErr(ex, sql)
        End Try
        Return dt
    End Function
    ''' <summary>
    ''' Returns 1 when the statement ran and 0 when it threw, not the affected row count.
    ''' </summary>
    Public Function ExecuteSql(ByVal sql As String) As Integer
        Dim cmd As New SqlCommand(sql, SqlCon)
        Try
            ' An open connection is closed first because Open throws on an open connection. This
            ' also means a connection left open by an earlier failure does not block this call.
            If SqlCon.State = ConnectionState.Open Then
                SqlCon.Close()
            End If
            SqlCon.Open()
            cmd.ExecuteNonQuery()
            SqlCon.Close()
            Return 1
        Catch ex As Exception
            power.WriteErr(ex, sql)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' The query selects ValueField then DisplayField. A non-empty tj is appended after "where 1=1
    ''' and", and a non-empty orderby gets an " order by " prefix.
    ''' </summary>
    Public Sub initCombox(ByVal cbx As ComboBox, ByVal table As String, ByVal DisplayField As String, ByVal ValueField As String, ByVal tj As String, ByVal orderby As String, ByVal tip As String)
        If orderby <> "" Then
            orderby = " order by " & orderby
        End If
        
        Dim sql As String
        If tj = "" Then
            sql = "select " & ValueField & "," & DisplayField & " from " & table & orderby
        Else
            sql = "select " & ValueField & "," & DisplayField & " from " & table & " where 1=1 and " & tj & orderby
        End If
        Dim dt As DataTable = GetDataTable(sql)
        ' When rows came back, a row whose display text is tip is inserted at index 0. ValueField
        ' is made nullable because that row has no value. With no rows, no tip row is added.
        If dt.Rows.Count > 0 Then
            dt.Columns(ValueField).AllowDBNull = True
            Dim newrow As DataRow = dt.NewRow()
            newrow.Item(DisplayField) = tip
            dt.Rows.InsertAt(newrow, 0)
        End If
        cbx.DisplayMember = DisplayField
        cbx.ValueMember = ValueField
        cbx.DataSource = dt

    End Sub
    Public Sub setCombox(ByVal cbx As ComboBox, ByVal value As String)
        ' Compares each item with value using VB's loose equality and selects the first match.
        ' With no match, the selection is left as it was.
        For i As Integer = 0 To cbx.Items.Count - 1
            If cbx.Items(i) = value Then
                cbx.SelectedIndex = i
                Exit For
            End If
        Next

    End Sub


    Public Sub setCombox(ByVal cbx As ComboBox, ByVal ValueMember As String, ByVal value As String)
        ' An empty value selects index 0, which after initCombox is the tip row. The loop below
        ' can still move the selection to a row whose value equals "".
        If cbx.Items.Count > 0 And value = "" Then
            cbx.SelectedIndex = 0
        End If
        For i As Integer = 0 To cbx.Items.Count - 1
            ' Rows whose ValueMember is DBNull, such as the tip row, are skipped before comparing.
            If Not IsDBNull(cbx.Items(i)(ValueMember)) Then
                If cbx.Items(i)(ValueMember) = value Then
                    cbx.SelectedIndex = i
                    Exit For
                End If
            End If

        Next

    End Sub
    Public Sub outExcel(ByVal dg As DataGrid)
    
    End Sub
    ''' <summary>
    ''' Returns titleField from the first row whose valueField matches id with LIKE. Quotes in id
    ''' are doubled, but wildcards still act as patterns, so "A%" matches a row starting with A. An
    ''' empty id returns "" without a query.
    ''' </summary>
    Public Function getTableTitle(ByVal table As String, ByVal valueField As String, ByVal titleField As String, ByVal id As String) As String
        Dim sql As String = ""
        Dim dt As DataTable
        Try
            If id = "" Then Return ""
            sql = "select * from " & table & " where " & valueField & " like '" & id.Replace("'", "''") & "'"
            dt = GetDataTable(sql)
            If dt.Rows.Count > 0 Then
                ' Converting the field to String throws if it is DBNull. That exception is caught
                ' below, logged with the SQL, and "" is returned.
                Return dt.Rows(0).Item(titleField)
            End If
            Return ""
        Catch ex As Exception
            power.WriteErr(ex, sql)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as the overload above, with tj appended to the WHERE clause by " and " when
    ''' non-empty.
    ''' </summary>
    Public Function getTableTitle(ByVal table As String, ByVal valueField As String, ByVal titleField As String, ByVal id As String, ByVal tj As String) As String
        Dim sql As String = ""
        Dim dt As DataTable
        Try
            If id = "" Then Return ""
            sql = "select * from " & table & " where " & valueField & " like '" & id.Replace("'", "''") & "'"
            If tj <> "" Then sql = sql & " and " & tj
            dt = GetDataTable(sql)
            If dt.Rows.Count > 0 Then
                Return dt.Rows(0).Item(titleField)
            End If
            Return ""
        Catch ex As Exception
            power.WriteErr(ex, sql)
            Return ""
        End Try
    End Function
    Public Function createID(ByVal table As String, ByVal field As String, ByVal tag As String) As String
        ' The date comes from the database server, not the client. Style 112 yields yyyymmdd,
        ' which is split into year, month and day.
        Dim sql As String = "select CONVERT(varchar(100), GETDATE(), 112) as date"
        Dim dt As DataTable = GetDataTable(sql)
        Dim now As String = dt.Rows(0).Item("date")
        Dim year As String = now.Substring(0, 4)
        Dim month As String = now.Substring(4, 2)
        Dim day As String = now.Substring(6, 2)
        year = year.Replace(" ", "0")
        month = month.Replace(" ", "0")
        day = day.Replace(" ", "0")
        ' Takes the newest row by id whose field contains tag plus today's date. The text after
        ' its first hyphen is the last sequence number.
        sql = "select top 1 " & field & " from " & table & " where " & field & " like @no order by id desc"

        dt = New DataTable()
        Dim cmd As New SqlCommand(sql, SqlCon)
        cmd.Parameters.AddWithValue("@no", "%" & tag & year & month & day & "%")
        Dim da As New SqlDataAdapter(cmd)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MessageBox.Show("Operation Complete!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            power.WriteErr(ex, sql)
        End Try
        If dt.Rows.Count > 0 Then
            Dim old_No As String = dt.Rows(0).Item(field)
            Dim old_num As String = old_No.Substring(old_No.IndexOf("-") + 1, old_No.Length - old_No.IndexOf("-") - 1)
            ' The + turns old_num into a number and adds one before the concatenation. A stored
            ' number ending "-7" therefore yields one ending "-8", and with no match the suffix is
            ' "-1".
            Dim bgid As String = tag & year & month & day & "-" & old_num + 1
            Return bgid
        Else
            Dim bgid As String = tag & year & month & day & "-1"
            Return bgid
        End If

    End Function
    Public Function MyEncrypt(ByVal OriginStr As String) As String
        ' Uses mode 1 with the same two fixed strings that Decrypt passes with mode 0. Both
        ' methods must keep these arguments matching for values to round-trip.
        Dim class1 As New EncryptionClass(OriginStr, "QFJ", "DF", 1)
        Return class1.EncryptionString

    End Function
    Public Function Decrypt(ByVal NewString As String) As String
        Dim class1 As New EncryptionClass(NewString, "QFJ", "DF", 0)
        Return class1.DecryptionString
    End Function
    Public Function Round(ByVal nValue As Double, ByVal nDigits As Integer) As Double
        Dim nResult As Double
        ' Scales, adds 0.5, takes Int (floor) and scales back. Round(1.25,1) gives Int(13)/10 =
        ' 1.3, and Round(-1.25,1) gives Int(-12)/10 = -1.2.
        nResult = Int(nValue * 10 ^ nDigits + 0.5) / 10 ^ nDigits
        Return nResult
    End Function
    Public Sub AutoSizeTable(ByVal datagrid As DataGrid)

        Dim col As Integer

        ' Works only on the first table style, so the grid needs at least one TableStyle.
        For col = 0 To datagrid.TableStyles(0).GridColumnStyles.Count - 1

            AutoSizeCol(datagrid, col)

        Next

    End Sub


    Private Sub AutoSizeCol(ByVal datagrid As DataGrid, ByVal col As Integer)

        Dim row As Integer
        Dim middle As Integer

        Dim maxwidth As Single = 0
        middle = datagrid.VisibleRowCount

        Dim g As Graphics = Graphics.FromHwnd(datagrid.Handle)
        Dim s As SizeF
        Dim strings As New StringFormat(StringFormat.GenericTypographic)


        ' Only rows 0 through VisibleRowCount-1 are measured, whatever the scroll position. The
        ' layout width of 500 makes long text wrap, so the measured width stays near 500 at most.
        For row = 0 To middle - 1

            s = g.MeasureString(datagrid(row, col).ToString(), datagrid.Font, 500, strings)

            If s.Width > maxwidth Then

                maxwidth = s.Width

            End If

        Next


        ' Columns only ever widen, never shrink, and the column mapped to "id" is never resized.
        If maxwidth > datagrid.TableStyles(0).GridColumnStyles(col).Width And datagrid.TableStyles(0).GridColumnStyles(col).MappingName <> "id" Then

            datagrid.TableStyles(0).GridColumnStyles(col).Width = maxwidth

        End If

        g.Dispose()

    End Sub
End Class
''' <summary>
''' The connection fields are handed to all.InitSet when createDataset builds the schema set.
''' </summary>
Public Class clsAccess
    Public dt As DataTable
    Public ip As String
    Public port As String
    Public username As String
    Public password As String
    Public database As String
    Public codetype As String
    Public mulLanguage As Boolean
    ''' <summary>
    ''' Rows are filled into ds1 under tableName from the Jet file at database, and callers read
    ''' them from ds1. The returned dt_temp is the new table created here. After an error the
    ''' function ends without a Return, so it yields Nothing.
    ''' </summary>
    Public Function Query(ByVal ds1 As DataSet, ByVal sql As String, ByVal database As String, ByVal tableName As String) As DataTable
        Try
            Dim dt_temp As New DataTable, con As OleDb.OleDbConnection, da As OleDb.OleDbDataAdapter


            con = New OleDb.OleDbConnection
            con.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & database
            da = New OleDb.OleDbDataAdapter(sql, con)
            da.Fill(ds1, tableName)

            con.Close()

            Return dt_temp
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.StackTrace & vbNewLine & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    Public Sub getAllTablesFields(ByVal ds_tmp As DataSet)
        ' Reset clears ds_tmp. The table list from all.getAccessInfo is added first, then one
        ' field table for each listed name, in list order.
        ds_tmp.Reset()
        Dim dt As DataTable = all.getAccessInfo(Me.database, "Tables", "table")
        ds_tmp.Tables.Add(dt)
        Dim dt_temp As DataTable
        For i As Integer = 0 To dt.Rows.Count - 1
            dt_temp = all.getAccessInfo(Me.database, dt.Rows(i).Item(0), "field")
            ds_tmp.Tables.Add(dt_temp)
        Next
    End Sub
    Public Sub getAllViewsFields(ByVal ds_tmp As DataSet)
        ' Runs the same steps as getAllTablesFields, using the table list.
        ds_tmp.Reset()
        Dim dt As DataTable = all.getAccessInfo(Me.database, "Tables", "table")
        ds_tmp.Tables.Add(dt)
        Dim dt_temp As DataTable
        For i As Integer = 0 To dt.Rows.Count - 1
            dt_temp = all.getAccessInfo(Me.database, dt.Rows(i).Item(0), "field")
            ds_tmp.Tables.Add(dt_temp)
        Next
    End Sub
    Public Sub createDataset(ByVal ds_tmp As DataSet)
        Dim dc As New DataColumn
        Dim tableName As String
        ' This must run first so the table list exists in ds_tmp before InitSet and before the
        ' column changes below.
        getAllTablesFields(ds_tmp)
        all.InitSet(ds_tmp, "access", ip, port, username, password, database, mulLanguage, codetype)

        ds_tmp.Tables("Tables").Columns(0).ColumnName = "name"

        dc.ColumnName = "mulLanguage"
        dc.DataType = System.Type.GetType("System.Boolean")
        dc.DefaultValue = True

        ' Adding the column with DefaultValue True gives every existing table row mulLanguage =
        ' True.
        ds_tmp.Tables("Tables").Columns.Add(dc)
        ' Calls all.CreateFields once per table name, reading the name from the first column,
        ' which was renamed to "name" above.
        For i As Integer = 0 To ds_tmp.Tables("Tables").Rows.Count - 1
            tableName = ds_tmp.Tables("Tables").Rows(i).Item(0)
            all.CreateFields(ds_tmp, tableName)


        Next
    End Sub

End Class
