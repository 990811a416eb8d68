' Lets the user choose a database provider (Access, MySQL, SQL Server, SQL Server 2005 or Oracle),
' a target code language and connection settings, then either loads a schema into the shared
' design dataset or merges a live database's schema into it. Settings pass both ways through
' data_all: the Load handler copies them into the controls, and the connect, save and compare
' handlers write them back, the last one only the type strings. 连接_Click hands data_all.ds_data to
' the provider class picked by the checked box and then to the chosen language class's dsInit.
' 对比更新数据_Click reads the live schema into a fresh DataSet and reconciles data_all.ds_data against
' it row by row, logging changes into the code box. The two Query overloads, used by the database
' list's MouseDown, build a provider-specific connection string from the form fields on every
' call.
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Public Class dlg_connet
    ''' <summary>
    ''' Loads the chosen database's schema into the shared dataset and closes the dialog with OK. An
    ''' empty database box exits before anything is written, so data_all keeps its previous
    ''' settings.
    ''' </summary>
    Private Sub 连接_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 连接.Click
        If database.Text = "" Then
            Return
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim i As Integer = 0
        Dim col As DataColumn = New DataColumn()
        Dim sql As String = ""

        ' SelectedValue is set only when an item is picked from the bound list, so the box text
        ' is stored; it holds either a typed name or the picked item.
        data_all._data_base = CStr(database.Text)
        ' Connection fields are trimmed before they are stored, but the database text is kept as
        ' typed, so a name or path with surrounding spaces is stored unchanged.
        data_all._data_ip = ip.Text.Trim()
        data_all._data_password = password.Text.Trim()
        data_all._data_port = port.Text.Trim()
        data_all._data_username = username.Text.Trim()

        ' _data_view follows the checkbox in both directions, so unchecking it clears a previously
        ' saved True.
        If cb_database_veiw.Checked = True Then
            data_all._data_view = True
        Else
            data_all._data_view = False
        End If


        ' Each provider block is a separate If rather than ElseIf, so if several provider boxes
        ' were checked, each matching block would run in turn against the same dataset and
        ' _data_type would end as the last one tested.
        If access.Checked Then
            data_all._data_type = "access"
            Dim clsdb As New clsAccess
            ' The language checks run in the order php, asp, jsp, caspnet, so a later checked box
            ' overrides an earlier one; with none checked, this code leaves codetype unset.
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            ' createDataset is handed the shared DataSet reference itself, so the language step
            ' below works on the same data_all.ds_data object unless a dsInit returns a different
            ' one.
            clsdb.createDataset(data_all.ds_data)
        End If


        If mysql.Checked Then
            data_all._data_type = "mysql"
            Dim clsdb As New clsMysql
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.createDataset(data_all.ds_data)
        End If
        If mssql.Checked Then
            data_all._data_type = "mssql"

            Dim clsdb As New clsMssql
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.createDataset(data_all.ds_data)
        End If

        If sql2005.Checked Then
            data_all._data_type = "sql2005"

            Dim clsdb As New clsMssql2005
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.createDataset(data_all.ds_data)
        End If

        If oracle.Checked Then
            data_all._data_type = "oracle"

            Dim clsdb As New clsOracle
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.createDataset(data_all.ds_data)
        End If

        ' php only records the code type string; asp, caspnet and jsp also pass the dataset
        ' through their class's dsInit and store the returned dataset back into data_all.ds_data,
        ' so later code sees whichever instance dsInit returns.
        If php.Checked Then data_all._data_codeType = "php"
        If asp.Checked Then
            data_all._data_codeType = "asp"
            Dim clsasp As New clsAsp
            data_all.ds_data = clsasp.dsInit(data_all.ds_data)
        End If
        If caspnet.Checked Then
            data_all._data_codeType = "caspnet"
            Dim clsasp As New clsCsharp
            data_all.ds_data = clsasp.dsInit(data_all.ds_data)
        End If
        If jsp.Checked Then
            data_all._data_codeType = "jsp"

            Dim clsasp As New clsJsp
            data_all.ds_data = clsasp.dsInit(data_all.ds_data)
        End If


        ' Runs once, after both the schema load and any language dsInit, as Open data design does.
        all.compareFields(data_all.ds_data)
        all.update_maxlen()
        Me.Cursor = Cursors.Default
        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller; the save and cancel buttons only call Close, so the caller sees Cancel there.
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Checking either SQL Server option fills in the SQL Server defaults sa and 1433.
    ''' CheckedChanged fires on uncheck as well as on check, so these values are also written when
    ''' the box loses its check.
    ''' </summary>
    Private Sub sql2005_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sql2005.CheckedChanged
        username.Text = "sa"
        port.Text = "1433"
    End Sub
    Private Sub mssql_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mssql.CheckedChanged
        username.Text = "sa"
        port.Text = "1433"
    End Sub
    ''' <summary>
    ''' Returns the provider string of the last checked box in the order mysql, mssql, access,
    ''' sql2005, or "" when none of these is checked, so an Oracle selection yields "" here.
    ''' </summary>
    Private Function getDatabaseType() As String
        getDatabaseType = ""
        If mysql.Checked = True Then getDatabaseType = "mysql"
        If mssql.Checked = True Then getDatabaseType = "mssql"
        If access.Checked = True Then getDatabaseType = "access"
        If sql2005.Checked = True Then getDatabaseType = "sql2005"
    End Function
    ''' <summary>
    ''' Runs sql with the provider of the checked box and returns the filled table. The database
    ''' argument is a database name for MySQL and SQL Server, a file path for Access and a data
    ''' source for Oracle, while host, user and password are read from the form fields on each call.
    ''' On an exception the message is shown and, since no Return is reached, the function yields
    ''' Nothing; it does the same when no provider box is checked.
    ''' </summary>
    Public Function Query(ByVal sql As String, ByVal database As String, ByVal tableName As String) As DataTable
        Try
            Dim tableTemp As New DataTable
            If mysql.Checked Then
                Dim conn As New MySqlConnection("Persist Security Info=False;" & _
                                         "database=" & database & ";" & _
                                         "server=" & ip.Text.Trim() & ";" & _
                                         "user id=" & username.Text.Trim() & ";" & _
                                         "Password=" & password.Text.Trim())
                ' DataAdapter.Fill opens a closed connection itself and closes it again
                ' afterwards, so no explicit Open is needed before it.
                Dim da As New MySqlDataAdapter(sql, conn)
                da.Fill(tableTemp)
                conn.Close()
                Return tableTemp
            End If
            If mssql.Checked Then

                ' The SQL Server string uses Data Source for the host and pwd for the password;
                ' the port field is not part of it.
                Dim conn As New SqlConnection("Data Source=" & ip.Text.Trim() & _
                                         ";database=" & database & ";" & _
                                         "user id=" & username.Text.Trim() & ";" & _
                                         "pwd=" & password.Text.Trim())
                Dim da As New SqlDataAdapter(sql, conn)
                da.Fill(tableTemp)
                conn.Close()
                Return tableTemp
            End If
            If sql2005.Checked Then

                Dim conn As New SqlConnection("Data Source=" & ip.Text.Trim() & _
                                         ";database=" & database & ";" & _
                                         "user id=" & username.Text.Trim() & ";" & _
                                         "pwd=" & password.Text.Trim())
                Dim da As New SqlDataAdapter(sql, conn)
                da.Fill(tableTemp)
                conn.Close()
                Return tableTemp
            End If
            If access.Checked Then

                Dim Myconn As OleDbConnection = New OleDbConnection
                ' Jet 4.0 opens the .mdb file named by database directly; the ip, user and
                ' password fields play no part in this connection.
                Myconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + database
                Dim da As New OleDbDataAdapter(sql, Myconn)
                da.Fill(tableTemp)
                Myconn.Close()
                Return tableTemp
            End If
            If oracle.Checked Then
                ' For Oracle the database argument itself is the data source, so the ip field is
                ' not read in this branch.
                Dim conn As New OracleConnection("Data Source=" & database & ";" & _
                                         "user id=" & username.Text.Trim() & ";" & _
                                         "password=" & password.Text.Trim())
                Dim da As New OracleDataAdapter(sql, conn)
                da.Fill(tableTemp)
                conn.Close()
                Return tableTemp
            End If

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Information", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' Fills the caller's DataSet under tableName and returns that table from ds1, so repeated
    ''' calls with the same name add rows to one table instead of creating a new one. Unlike the
    ''' overload above it has no Oracle branch, so an Oracle selection yields Nothing.
    ''' </summary>
    Public Function Query(ByVal ds1 As DataSet, ByVal sql As String, ByVal database As String, ByVal tableName As String) As DataTable
        Try
            Dim tableTemp As New DataTable
            If mysql.Checked Then
                Dim conn As New MySqlConnection("Persist Security Info=False;" & _
                                         "database=" & database & ";" & _
                                         "server=" & ip.Text.Trim() & ";" & _
                                         "user id=" & username.Text.Trim() & ";" & _
                                         "Password=" & password.Text.Trim())
                Dim da As New MySqlDataAdapter(sql, conn)
                ' Fill creates the table named tableName in ds1 when it is absent; the empty table
                ' first assigned to tableTemp is then replaced by ds1's table.
                da.Fill(ds1, tableName)
                tableTemp = ds1.Tables(tableName)
                conn.Close()
                Return tableTemp
            End If
            If mssql.Checked Then

                Dim conn As New SqlConnection("Data Source=" & ip.Text.Trim() & _
                                         ";database=" & database & ";" & _
                                         "user id=" & username.Text.Trim() & ";" & _
                                         "pwd=" & password.Text.Trim())
                Dim da As New SqlDataAdapter(sql, conn)
                da.Fill(ds1, tableName)
                tableTemp = ds1.Tables(tableName)
                conn.Close()
                Return tableTemp
            End If
            If sql2005.Checked Then

                Dim conn As New SqlConnection("Data Source=" & ip.Text.Trim() & _
                                         ";database=" & database & ";" & _
                                         "user id=" & username.Text.Trim() & ";" & _
                                         "pwd=" & password.Text.Trim())
                Dim da As New SqlDataAdapter(sql, conn)
                da.Fill(ds1, tableName)
                tableTemp = ds1.Tables(tableName)
                conn.Close()
                Return tableTemp
            End If
            If access.Checked Then
                Dim Myconn As OleDbConnection = New OleDbConnection
                Myconn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + database
                Dim da As New OleDbDataAdapter(sql, Myconn)
                da.Fill(ds1, tableName)
                tableTemp = ds1.Tables(tableName)
                Myconn.Close()
                Return tableTemp
            End If
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "Information", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Fills the database list on the first click only: once the box has items, later clicks return
    ''' at once, so switching provider afterwards keeps the list that was already loaded.
    ''' </summary>
    Private Sub database_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles database.MouseDown
        If database.Items.Count > 0 Then
            Return
        End If
        If mysql.Checked = True Then
            Dim sSql As String = "SHOW DATABASES"
            ' SHOW DATABASES is run while connected to the mysql system database and returns a
            ' single column named Database, which serves as both the shown text and the value.
            Dim dt As DataTable = Query(sSql, "mysql", "mysql")
            ' If Query failed and returned Nothing, the list stays unbound and empty, so the next
            ' click tries again.
            database.DataSource = dt
            database.DisplayMember = "Database"
            database.ValueMember = "Database"

        End If
        If mssql.Checked = True Then
            ' sp_helpdb with no argument returns one row per database with a name column; running
            ' it in master means the listing does not need the target database to exist.
            Dim sSql As String = "sp_helpdb"
            Dim dt As DataTable = Query(sSql, "master", "master")
            database.DataSource = dt
            database.DisplayMember = "name"
            database.ValueMember = "name"
        End If
        If sql2005.Checked = True Then
            Dim sSql As String = "sp_helpdb"
            Dim dt As DataTable = Query(sSql, "master", "master")
            database.DataSource = dt
            database.DisplayMember = "name"
            database.ValueMember = "name"
        End If
        If oracle.Checked = True Then
        End If
        ' Access has no server to list, so the file picked in the dialog becomes a one-row table
        ' with a name column, bound the same way as the SQL Server lists; an empty FileName leaves
        ' the list unbound.
        If access.Checked = True Then
            OpenFileDialog2.ShowDialog()
            If OpenFileDialog2.FileName = "" Then
                Return
            End If
            Dim dt As New DataTable
            Dim col As New DataColumn
            col.ColumnName = "name"
            col.DataType = System.Type.GetType("System.String")
            col.DefaultValue = ""
            dt.Columns.Add(col)

            Dim newrow As DataRow = dt.NewRow
            newrow("name") = OpenFileDialog2.FileName
            dt.Rows.Add(newrow)

            database.DataSource = dt
            database.DisplayMember = "name"
            database.ValueMember = "name"
        End If

    End Sub

    Private Sub database_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles database.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Checking MySQL fills in the MySQL defaults root and 3306.
    ''' </summary>
    Private Sub mysql_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mysql.CheckedChanged
        username.Text = "root"
        port.Text = "3306"
    End Sub

    ''' <summary>
    ''' Restores the dialog from data_all. Setting a provider's Checked raises its CheckedChanged
    ''' handler, which writes a default user and port; the stored values assigned at the end then
    ''' overwrite those defaults, so the stored fields must be assigned after the provider box. An
    ''' unknown or empty _data_type leaves the provider boxes in their designer state.
    ''' </summary>
    Private Sub dlg_connet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If data_all._data_type = "mysql" Then mysql.Checked = True
        If data_all._data_type = "mssql" Then mssql.Checked = True
        If data_all._data_type = "sql2005" Then sql2005.Checked = True
        If data_all._data_type = "access" Then access.Checked = True
        If data_all._data_type = "oracle" Then oracle.Checked = True


        If data_all._data_codeType = "php" Then php.Checked = True
        If data_all._data_codeType = "asp" Then asp.Checked = True
        If data_all._data_codeType = "caspnet" Then caspnet.Checked = True
        If data_all._data_codeType = "jsp" Then jsp.Checked = True

        ' Only True is applied here; False leaves the checkbox in its designer state.
        If data_all._data_view = True Then cb_database_veiw.Checked = True

        database.Text = data_all._data_base
        ip.Text = data_all._data_ip
        port.Text = data_all._data_port
        username.Text = data_all._data_username
        password.Text = data_all._data_password

    End Sub

    ''' <summary>
    ''' Saves the current settings into data_all and closes without loading a schema or touching
    ''' ds_data. The provider and language strings change only for a checked box, so with none
    ''' checked the previous strings remain.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        data_all._data_base = database.Text
        data_all._data_ip = ip.Text.Trim()
        data_all._data_password = password.Text.Trim()
        data_all._data_port = port.Text.Trim()
        data_all._data_username = username.Text.Trim()
        If cb_database_veiw.Checked = True Then
            data_all._data_view = True
        Else
            data_all._data_view = False
        End If

        If php.Checked Then data_all._data_codeType = "php"
        If asp.Checked Then data_all._data_codeType = "asp"
        If caspnet.Checked Then data_all._data_codeType = "caspnet"
        If jsp.Checked Then data_all._data_codeType = "jsp"

        If access.Checked = True Then
            data_all._data_type = "access"
        End If
        If mysql.Checked = True Then
            data_all._data_type = "mysql"
        End If
        If mssql.Checked = True Then
            data_all._data_type = "mssql"
        End If
        If sql2005.Checked = True Then
            data_all._data_type = "sql2005"
        End If
        If oracle.Checked = True Then
            data_all._data_type = "oracle"
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything back to data_all.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Merges the live database's schema into the open design dataset. The provider class reads the
    ''' live tables into a fresh ds1; design tables are then matched by name, and their field rows
    ''' are updated, added or removed to agree with ds1, while tables missing from the design are
    ''' copied in. Each change is logged into the code box, and caption differences can ask for
    ''' confirmation one field at a time.
    ''' </summary>
    Private Sub 对比更新数据_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 对比更新数据.Click
        Dim ds1 As New DataSet
        ' A design dataset with no tables means no design file is open, so there is nothing to
        ' merge into.
        If data_all.ds_data.Tables.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("Please open the database design files!", "Information", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
            Return
        End If
        If database.Text = "" Then
            System.Windows.Forms.MessageBox.Show("Please select a database!", "Information", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
            database.Focus()
            Return
        End If
        If database.Text = "" Then
            Return
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Unlike the connect handler, each branch here fills the local ds1 rather than
        ' data_all.ds_data, so the design dataset changes only through the merge loop below.
        If access.Checked Then
            data_all._data_type = "access"
            Dim clsdb As New clsAccess
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"

            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            ' getAllTablesFields receives the empty ds1; the merge loop reads Field, Type,
            ' caption, Len and Key from every row of its tables, and the design tables are
            ' expected to carry the same columns.
            clsdb.getAllTablesFields(ds1)
        End If


        If mysql.Checked Then
            data_all._data_type = "mysql"
            Dim clsdb As New clsMysql
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"

            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.getAllTablesFields(ds1)
        End If
        If mssql.Checked Then

            data_all._data_type = "mssql"
            Dim clsdb As New clsMssql
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            If caspnet.Checked Then clsdb.codetype = "caspnet"
            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.getAllTablesFields(ds1)
        End If

        If sql2005.Checked Then
            data_all._data_type = "sql2005"
            Dim clsdb As New clsMssql2005
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"

            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.getAllTablesFields(ds1)
        End If

        If oracle.Checked Then
            data_all._data_type = "oracle"
            Dim clsdb As New clsOracle
            If php.Checked Then clsdb.codetype = "php"
            If asp.Checked Then clsdb.codetype = "asp"
            If jsp.Checked Then clsdb.codetype = "jsp"
            clsdb.database = CStr(database.Text)
            clsdb.ip = ip.Text.Trim()
            clsdb.password = password.Text.Trim()
            clsdb.port = port.Text.Trim()
            clsdb.username = username.Text.Trim()
            clsdb.getAllTablesFields(ds1)

        End If
        ' The code type strings are stored after loading, as in the connect handler; no dsInit
        ' runs here except after a new table is added.
        If php.Checked Then data_all._data_codeType = "php"
        If asp.Checked Then data_all._data_codeType = "asp"
        If caspnet.Checked Then data_all._data_codeType = "caspnet"
        If jsp.Checked Then data_all._data_codeType = "jsp"

        Dim i As Integer = 0
        Dim j As Integer
        Dim field As Integer
        Dim tablename As String
        '现在循环数据库数据集中的表
        For i = 0 To ds1.Tables.Count - 1
            '是否是已有的表
            If data_all.ds_data.Tables.Contains(ds1.Tables(i).TableName) Then
                ' Tables found in both datasets are logged, including the Tables and Dataset ones
                ' that the name test below then leaves untouched.
                code.Text &= "设计文件中包含" & ds1.Tables(i).TableName & " Table" & vbCrLf
                tablename = ds1.Tables(i).TableName
                '不是原有的表，表Tables不用比较！

                If tablename <> "Tables" And tablename <> "Dataset" Then
                    '循环设数据库访问出的数据集的行数，比较每一个字段，取出字段名如果已经有则比较不同
                    For j = 0 To ds1.Tables(i).Rows.Count - 1
                        ' For each live field row j, the design table is scanned for the first row
                        ' with the same Field value; on a match, its Type, caption, Len and Key
                        ' are brought in line and the scan stops.
                        Dim findField As Boolean = False
                        '循环数据集中的每一个字段
                        For field = 0 To CInt(data_all.ds_data.Tables(tablename).Rows.Count - 1)
                            '存在同样的字段
                            If ds1.Tables(tablename).Rows(j)("Field") = data_all.ds_data.Tables(tablename).Rows(field)("Field") Then
                                findField = True

                                ' A changed type overwrites the design value and logs the new
                                ' type.
                                If ds1.Tables(tablename).Rows(j)("Type") <> data_all.ds_data.Tables(tablename).Rows(field)("Type") Then
                                    code.Text += "+++++>字段类型" + ds1.Tables(tablename).Rows(j)("Type") + "类型已修改" + vbCrLf
                                    data_all.ds_data.Tables(tablename).Rows(field)("Type") = ds1.Tables(tablename).Rows(j)("Type")
                                End If
                                '比较说明1 如果表中字段为空，而设计的字段有值，询问是否要更新设计的字段
                                If chkCheckCaption.Checked = True Then
                                    ' Caption checks run only while the caption checkbox is
                                    ' ticked, and every caption difference asks a Yes/No question
                                    ' before writing; in this first case a Yes clears the design
                                    ' caption to DBNull.
                                    If IsDBNull(ds1.Tables(tablename).Rows(j)("caption")) And Not IsDBNull(data_all.ds_data.Tables(tablename).Rows(field)("caption")) Then
                                        If System.Windows.Forms.MessageBox.Show("""" & tablename & """" & "表的""" & data_all.ds_data.Tables(tablename).Rows(field)("caption") & """字段名称有变动，是否更新？", "Information", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                            data_all.ds_data.Tables(tablename).Rows(field)("caption") = DBNull.Value
                                            code.Text += "+++++>字段""" + ds1.Tables(tablename).Rows(j)("Field") + """的名称已修改为""" + ds1.Tables(tablename).Rows(j)("caption") + """" + vbCrLf
                                        End If
                                    End If


                                    '比较说明2 如果设计的字段为空，而表中字段有值，询问是否要更新表中的字段
                                    If Not IsDBNull(ds1.Tables(tablename).Rows(j)("caption")) And IsDBNull(data_all.ds_data.Tables(tablename).Rows(field)("caption")) Then
                                        If System.Windows.Forms.MessageBox.Show("""" & tablename & """" & "表的""" & data_all.ds_data.Tables(tablename).Rows(field)("caption") & """字段名称有变动，是否更新？", "Information", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                            data_all.ds_data.Tables(tablename).Rows(field)("caption") = ds1.Tables(tablename).Rows(j)("caption")
                                            code.Text += "+++++>字段""" + ds1.Tables(tablename).Rows(j)("Field") + """的名称已修改为""" + ds1.Tables(tablename).Rows(j)("caption") + """" + vbCrLf
                                        End If
                                    End If

                                    '比较说明3 两边都有值 不相等
                                    If Not IsDBNull(ds1.Tables(tablename).Rows(j)("caption")) And Not IsDBNull(data_all.ds_data.Tables(tablename).Rows(field)("caption")) Then

                                        If ds1.Tables(tablename).Rows(j)("caption") <> data_all.ds_data.Tables(tablename).Rows(field)("caption") Then
                                            If System.Windows.Forms.MessageBox.Show("""" & tablename & """" & "表的""" & data_all.ds_data.Tables(tablename).Rows(field)("caption") & """字段名称有变动，是否更新？", "Information", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                                                code.Text += "+++++>字段""" + ds1.Tables(tablename).Rows(j)("Field") + """的名称已修改为""" + ds1.Tables(tablename).Rows(j)("caption") + """" + vbCrLf
                                                data_all.ds_data.Tables(tablename).Rows(field)("caption") = ds1.Tables(tablename).Rows(j)("caption")
                                            End If
                                        End If
                                    End If

                                End If

                                '比较长度
                                If Not IsDBNull(ds1.Tables(tablename).Rows(j)("Len")) Then
                                    ' A non-null live length replaces a differing design length or
                                    ' fills a missing one, while a null live length clears the
                                    ' design value without writing a log line.
                                    If Not IsDBNull(data_all.ds_data.Tables(tablename).Rows(field)("Len")) Then
                                        If ds1.Tables(tablename).Rows(j)("Len") <> data_all.ds_data.Tables(tablename).Rows(field)("Len") Then
                                            code.Text += "+++++>字段长度" & ds1.Tables(tablename).Rows(j)("Len") & "长度已修改" & vbCrLf
                                            data_all.ds_data.Tables(tablename).Rows(field)("Len") = ds1.Tables(tablename).Rows(j)("Len")

                                        End If
                                    Else
                                        code.Text += "+++++>字段长度" & ds1.Tables(tablename).Rows(j)("Len") & "长度已修改" & vbCrLf
                                        data_all.ds_data.Tables(tablename).Rows(field)("Len") = ds1.Tables(tablename).Rows(j)("Len")

                                    End If
                                Else
                                    data_all.ds_data.Tables(tablename).Rows(field)("Len") = DBNull.Value

                                End If

                                '比较关键字
                                If Not IsDBNull(ds1.Tables(tablename).Rows(j)("Key")) And Not IsDBNull(data_all.ds_data.Tables(tablename).Rows(field)("Key")) Then

                                    ' Keys are compared only when both sides have one, so a key
                                    ' that appears or disappears in the database leaves the design
                                    ' value unchanged.
                                    If ds1.Tables(tablename).Rows(j)("Key") <> data_all.ds_data.Tables(tablename).Rows(field)("Key") Then
                                        code.Text += "+++++>字段关键字" + ds1.Tables(tablename).Rows(j)("Key") + "关键字已修改" + vbCrLf
                                        data_all.ds_data.Tables(tablename).Rows(field)("Key") = ds1.Tables(tablename).Rows(j)("Key")

                                    End If

                                End If


                                ' Exit For keeps field at the matched index and stops later design
                                ' rows with the same Field from being compared as well.
                                Exit For

                            Else
                                findField = False
                            End If

                        Next
                        '如果是新的行，在数据集中插入一行
                        If Not findField Then

                            ' No match means the inner loop ran to completion, leaving field one
                            ' past the last design index, so InsertAt appends: with 3 design rows
                            ' the loop ends with field = 3 and the row goes to index 3, and with
                            ' an empty design table the loop body never runs and field stays 0.
                            Dim rowTemp As DataRow
                            rowTemp = data_all.ds_data.Tables(tablename).NewRow()
                            rowTemp("Field") = ds1.Tables(i).Rows(j)("Field")
                            rowTemp("Type") = ds1.Tables(i).Rows(j)("Type")
                            rowTemp("caption") = ds1.Tables(i).Rows(j)("caption")
                            rowTemp("Len") = ds1.Tables(i).Rows(j)("Len")
                            ' DBNull's ToString is empty, so a null live length gives maxLen the
                            ' fallback of 300; otherwise maxLen starts equal to the live length.
                            If ds1.Tables(i).Rows(j)("Len").ToString() <> "" Then
                                rowTemp("maxLen") = ds1.Tables(i).Rows(j)("Len")
                            Else
                                rowTemp("maxLen") = 300
                            End If

                            rowTemp("Key") = ds1.Tables(i).Rows(j)("Key")
                            data_all.ds_data.Tables(tablename).Rows.InsertAt(rowTemp, field)
                            code.Text += "+++++>新字段" + ds1.Tables(i).Rows(j)("Field") + "已添加" + vbCrLf
                        End If

                    Next
                    '设计文件中有、数据库中没有的字段进行删除！
                    Dim delFields As String = ""
                    ' This second pass walks the design rows, including any just inserted, and
                    ' collects every Field with no match in ds1 into a |-separated list; removal
                    ' waits until the scan ends so that the indexes being walked do not shift.
                    For j = 0 To CInt(data_all.ds_data.Tables(tablename).Rows.Count - 1)
                        '找到同样的字段进行比较
                        Dim findField As Boolean = False
                        '循环数据集中的每一个字段
                        For field = 0 To ds1.Tables(tablename).Rows.Count - 1
                            '存在同样的字段！
                            If ds1.Tables(tablename).Rows(field)("Field") = data_all.ds_data.Tables(tablename).Rows(j)("Field") Then
                                findField = True
                                Exit For
                            Else
                                findField = False
                            End If

                        Next
                        If Not findField Then
                            delFields += data_all.ds_data.Tables(tablename).Rows(j)("Field") + "|"

                        End If

                    Next
                    If delFields.Length > 0 Then
                        ' Each name is followed by |, so the split ends with an empty element that
                        ' the loop skips by stopping at Length - 2: "a|b|" gives three elements
                        ' and j runs over 0 and 1.
                        Dim delArr As System.Array = delFields.Split("|")

                        For j = 0 To CInt(delArr.Length - 2)


                            ' Each list entry removes only the first design row with that name,
                            ' and Exit For leaves the scan as soon as the collection has shifted;
                            ' a name listed twice removes two rows.
                            For field = 0 To CInt(data_all.ds_data.Tables(tablename).Rows.Count - 1)
                                If delArr(j) = data_all.ds_data.Tables(tablename).Rows(field)("Field") Then
                                    data_all.ds_data.Tables(tablename).Rows.Remove(data_all.ds_data.Tables(tablename).Rows(field))
                                    Exit For
                                End If

                            Next
                        Next
                    End If

                End If
            Else
                '如果设计数据文件中不存在
                Dim tableNew As DataTable
                ' A copy is needed because a DataTable that already belongs to ds1 cannot be added
                ' to a second DataSet. The new table keeps the live columns and rows, and a row
                ' naming it, with mulLanguage set to True, is added to the Tables table, which
                ' must already exist in the design dataset.
                tableNew = ds1.Tables(i).Copy
                data_all.ds_data.Tables.Add(tableNew)
                all.CreateFields(data_all.ds_data, tableNew.TableName)

                Dim rowNew As DataRow = data_all.ds_data.Tables("Tables").NewRow
                rowNew("name") = tableNew.TableName
                rowNew("mulLanguage") = True

                data_all.ds_data.Tables("Tables").Rows.Add(rowNew)
                code.Text &= "+++++>已经播入新表" & ds1.Tables(i).TableName & "到设计文件中去了,并进行了初始化操作" & vbCrLf
                ' For asp and jsp, the whole design dataset is passed through dsInit again after
                ' each new table, and the returned dataset replaces data_all.ds_data for the rest
                ' of the loop.
                If asp.Checked Then
                    Dim clsasp2 As New clsAsp
                    data_all.ds_data = clsasp2.dsInit(data_all.ds_data)
                End If
                If jsp.Checked Then
                    Dim clsjsp2 As New clsJsp
                    data_all.ds_data = clsjsp2.dsInit(data_all.ds_data)
                End If

            End If

        Next
        '最后更新一个最大的字段长度
        all.update_maxlen()
        code.Text &= "------------------------------------------------------------------------------------" & vbCrLf

        ' SeekColorRow is called with each log prefix, a color and the code box; every change line
        ' written above starts with +++++>.
        power.SeekColorRow("+++++>", System.Drawing.Color.Red, code)
        power.SeekColorRow("----->", System.Drawing.Color.Blue, code)

        ' The completion message appears before the cursor is reset and before DialogResult closes
        ' the dialog with OK.
        System.Windows.Forms.MessageBox.Show("对比完成！", "Information", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Me.Cursor = Cursors.Default
        DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Checking Oracle fills in the defaults system and 1521.
    ''' </summary>
    Private Sub oracle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oracle.CheckedChanged
        username.Text = "system"
        port.Text = "1521"
    End Sub

    Private Sub access_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles access.CheckedChanged

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub
End Class
