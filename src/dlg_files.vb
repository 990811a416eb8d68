' Implements a reusable dialog that lets the user pick a page from the site folder tree and build
' a link to it, optionally with a query string taken from a database row. Selecting a tree node
' turns its path into a site-relative path in select_path1. put_text then appends field=id pairs
' from the grid's current row, and ok_return copies TextBox1 into the caller's obj textbox.
' data_refresh loads the grid through Query, which picks a database provider from
' data_all._data_type, and stores the binding manager that put_text reads. Closing only hides the
' form, so the paths and querystring persist between showings, and a file watcher adds newly
' created files to the tree.
Imports System.Security
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Web
Public Class dlg_files
    Public Sub New()
        InitializeComponent()
        ' Load and Button2's Click have no Handles clause, so they are wired here after
        ' InitializeComponent has created the controls.
        AddHandler Me.Load, AddressOf dlg_links_Load
        AddHandler Button2.Click, AddressOf Button2_Click
    End Sub

    ''' <summary>
    ''' _data_type is matched case-sensitively (all lower case). Any
    ''' other value, or an error, returns Nothing after the message box.
    ''' </summary>
    Public Function Query(ByVal sql As String, ByVal tableName As String) As DataTable
        Try
            Dim ds As New DataTable
            ' Each branch builds a connection string from the shared data_all settings and lets
            ' the data adapter's Fill open the connection and load every row of the query into ds.
            If data_all._data_type = "mysql" Then

                Dim connetionString1 As String = "Persist Security Info=False;database=" & data_all._data_base & ";server=" & _
                        data_all._data_ip & ";user id=" & data_all._data_username & ";Password=" & data_all._data_password & ";Allow Zero Datetime=true"

                Dim connection1 As New MySqlConnection(connetionString1)

                Dim command As New MySqlDataAdapter(sql, connection1)
                command.Fill(ds)
                connection1.Close()
                Return ds

            ElseIf data_all._data_type = "mssql" Then
                Dim connetionString1 As String

                connetionString1 = "Data Source=" & data_all._data_ip & ";database=" & data_all._data_base & _
                    ";user id=" & data_all._data_username & ";pwd=" & data_all._data_password

                Dim connection1 As New SqlConnection(connetionString1)

                Dim command As New SqlDataAdapter(sql, connection1)
                command.Fill(ds)
                connection1.Close()
                Return ds

            ElseIf data_all._data_type = "sql2005" Then
                Dim connetionString1 As String

                connetionString1 = "Data Source=" & data_all._data_ip & ";database=" & data_all._data_base & _
                  ";user id=" & data_all._data_username & ";pwd=" & data_all._data_password

                Dim connection1 As New SqlConnection(connetionString1)
                Dim command As New SqlDataAdapter(sql, connection1)
                command.Fill(ds)
                connection1.Close()
                Return ds
            ElseIf data_all._data_type = "access" Then
                ' For "access", data_base holds the database file path rather than a server
                ' database name.
                Dim cnn As New System.Data.OleDb.OleDbConnection
                cnn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + data_all._data_base
                Dim command As New System.Data.OleDb.OleDbDataAdapter(sql, cnn)
                command.Fill(ds)
                cnn.Close()
                Return ds
            ElseIf data_all._data_type = "oracle" Then
                Dim connetionString1 As String
                ' For "oracle", data_base is used as the Data Source, and _data_ip is not used.
                connetionString1 = "Data Source=" & data_all._data_base & ";user id=" & _
                  data_all._data_username & ";password=" & data_all._data_password

                Dim connection1 As New Oracle.DataAccess.Client.OracleConnection(connetionString1)

                Dim command As New Oracle.DataAccess.Client.OracleDataAdapter(sql, connection1)
                command.Fill(ds)
                connection1.Close()
                Return ds
            End If

        Catch ex As Exception
            ' After the message box, control leaves the Try with no Return, so the function yields
            ' Nothing; data_refresh checks for that and leaves the grid unchanged.
            MessageBox.Show(ex.StackTrace & vbCrLf & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function
    '返回结果
    Public Sub ok_return()
        ' obj is the caller's textbox and receives the built link. If it was never set, the dialog
        ' only hides, and the caller can still read select_path.
        If Not (obj Is Nothing) Then
            obj.Text = TextBox1.Text
        End If
        Me.Hide()
    End Sub
    ''' <summary>
    ''' select_path holds the last path shown in TextBox1. select_path1 is the working path rebuilt
    ''' from the tree, and querystring collects field=id pairs across put_text calls until Button3
    ''' or a tree selection clears it.
    ''' </summary>
    Public dt As DataTable
    Public table_name As String
    ''' <summary>
    ''' Bind is the binding manager of the table currently in DataGrid3. data_refresh sets it, and
    ''' put_text reads its Current row; it is Nothing until the first successful refresh.
    ''' </summary>
    Dim Bind As BindingManagerBase
    Private sql As String
    Private querystring As String = ""
    Public select_path As String = ""
    Public select_path1 As String = ""
    Public obj As TextBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ok_return()
        Me.Hide()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click


        Me.Hide()
    End Sub

    Private Sub dlg_files_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
        ' Cancelling the close keeps this instance alive, so the tree, the grid and the path
        ' fields survive for the next time the dialog is shown.
        e.Cancel = True
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        querystring = ""
        If Not (TreeView1.SelectedNode Is Nothing) Then
            ' The root node, whose text equals power.site_path, gives no path; select_path1 then
            ' keeps its previous value. Example: root "C:\site", then "news", then "a.htm" joins
            ' to "C:\site\news\a.htm", strips "C:\site\" and becomes "news/a.htm".
            If TreeView1.SelectedNode.Text <> power.site_path Then
                select_path1 = (get_father_text(TreeView1.SelectedNode, TreeView1.SelectedNode.Text)).Replace(power.site_path & "\", "")
            End If
        End If
        If select_path1 <> "" Then select_path1 = select_path1.Replace("\", "/")

        TextBox1.Text = select_path1
        select_path = TextBox1.Text
    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        querystring = ""
        If Not (TreeView1.SelectedNode Is Nothing) Then
            If TreeView1.SelectedNode.Text <> power.site_path Then
                select_path1 = (get_father_text(TreeView1.SelectedNode, TreeView1.SelectedNode.Text)).Replace(power.site_path & "\", "")
            End If
        End If

        If select_path1 <> "" Then
            select_path1 = select_path1.Replace("\", "/")
        End If
        TextBox1.Text = select_path1
        select_path = TextBox1.Text
        ' A double-click does the same as a selection and then returns the result at once, as OK
        ' does.
        ok_return()
    End Sub

    ''' <summary>
    ''' The function walks up through the parents, prepending each parent's text and a backslash,
    ''' until it reaches a root node. For node "a.htm" under "news" under "C:\site", the call
    ''' get_father_text(node, "a.htm") returns "C:\site\news\a.htm".
    ''' </summary>
    Public Function get_father_text(ByVal node As TreeNode, ByVal tmp As String) As String
        If Not (node.Parent Is Nothing) Then
            Return get_father_text(node.Parent, node.Parent.Text & "\" & tmp)
        Else
            Return tmp
        End If
    End Function

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If data_all.ds_data.Tables.Count = 0 Then
            MessageBox.Show("Please open database design files/documents!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim dl As New dlg_table
        ' With And, both conditions are evaluated. Only a confirmed dialog with a non-empty table
        ' name reloads the field list from that table's "field" column.
        If dl.ShowDialog = Windows.Forms.DialogResult.OK And dl.table_name <> "" Then
            data_table.Text = dl.table_name
            template_item_field_id.Items.Clear()
            Dim dt As DataTable = data_all.ds_data.Tables(dl.table_name)
            For i As Integer = 0 To dt.Rows.Count - 1
                template_item_field_id.Items.Add(dt.Rows(i)("field"))
            Next
        End If
    End Sub

    Private Sub template_item_field_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles template_item_field_id.SelectedIndexChanged
        data_refresh()
    End Sub

    Private Sub DataGrid3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.DoubleClick
        put_text()
    End Sub

    Private Sub DataGrid3_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid3.Navigate

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        put_text()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clearing querystring makes the next put_text start a new query string instead of adding
        ' to the old one.
        querystring = ""
        TextBox1.Text = ""
    End Sub

    Public Sub put_text()
        Try
            If Not (TreeView1.SelectedNode Is Nothing) Then
                If TreeView1.SelectedNode.Text <> power.site_path Then
                    select_path1 = (get_father_text(TreeView1.SelectedNode, TreeView1.SelectedNode.Text)).Replace(power.site_path & "\", "")
                End If
            End If
            Try
                ' If no grid has been loaded (Bind is Nothing), or the current row has no "id"
                ' column, the exception lands in the inner Catch. querystring is then reset, and
                ' the path is still used without a query.
                Dim dv As System.Data.DataRowView = Bind.Current
                If querystring = "" Then
                    ' Each call adds one pair. With field "id" and current rows 12 and then 7,
                    ' successive calls give "id=12" and then "id=12&id=7". Example:
                    ' "news/show.asp" with "id=12" becomes "news/show.asp?id=12".
                    querystring = querystring & "" & template_item_field_id.Text & "=" & dv.Item("id")
                Else
                    querystring = querystring & "&" & template_item_field_id.Text & "=" & dv.Item("id")
                End If
                If querystring <> "" Then
                    select_path1 = select_path1 & "?" & querystring
                End If
            Catch ex As Exception
                querystring = ""
            End Try

            If select_path1 <> "" Then
                select_path1 = select_path1.Replace("\", "/")
                ' When the system setting path_is_absolute is "1", the link is rooted. For
                ' example, "news/show.asp?id=12" becomes "/news/show.asp?id=12".
                If power.dt_system_set.Rows(0)("path_is_absolute") = "1" Then
                    select_path1 = "/" & select_path1
                End If
                TextBox1.Text = select_path1
                select_path = TextBox1.Text
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub data_table_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_table.SelectedIndexChanged
        template_item_field_id.Items.Clear()
        Dim dt As DataTable = data_all.ds_data.Tables(data_table.Text)
        For i As Integer = 0 To dt.Rows.Count - 1
            template_item_field_id.Items.Add(dt.Rows(i)("field"))
        Next
        If dt.Rows.Count > 0 Then
            ' Moving from -1 to index 0 raises the field combo's SelectedIndexChanged, which also
            ' calls data_refresh, so the grid can be loaded twice here.
            template_item_field_id.SelectedIndex = 0
        End If
        data_refresh()
    End Sub
    Private Sub data_refresh()

        If data_all._data_view And data_table.Text <> "" Then
            ' The row index is the field combo's SelectedIndex, so the combo items must stay in
            ' the same order as this table's rows. A non-empty comboxTable makes the grid show
            ' that referenced table instead; with no field chosen the grid shows the table itself.
            If template_item_field_id.SelectedIndex <> -1 AndAlso data_all.ds_data.Tables(data_table.Text).Rows(template_item_field_id.SelectedIndex)("comboxTable") <> "" Then
                Dim comboxTable As String = data_all.ds_data.Tables(data_table.Text).Rows(template_item_field_id.SelectedIndex)("comboxTable")
                Dim key As String
                ' With a keyword, the WHERE clause starts false (1=2), and each char or text
                ' column of the design adds an OR LIKE term, with single quotes doubled. Example:
                ' columns title varchar and body text with keyword "a'b" give "where 1=2 or title
                ' like '%a''b%' or body like '%a''b%'". If no column qualifies, no rows are
                ' returned.
                If keyword.Text <> "" Then
                    key = ""
                    Dim dt_combox As DataTable = data_all.ds_data.Tables(comboxTable)
                    For i As Integer = 0 To dt_combox.Rows.Count - 1
                        If dt_combox.Rows(i)("type").ToString.ToLower.IndexOf("char") <> -1 Or dt_combox.Rows(i)("type").ToString.ToLower.IndexOf("text") <> -1 Then
                            key = key & " or " & dt_combox.Rows(i)("field") & " like '%" & keyword.Text.Replace("'", "''") & "%'"
                        End If
                    Next
                    sql = "select * from " & comboxTable & " where 1=2 " & key
                Else
                    sql = "select * from " & comboxTable
                End If
                Dim ds_con As DataTable = Query(sql, all.nowTable)
                If ds_con Is Nothing Then Exit Sub
                Me.DataGrid3.DataSource = ds_con
                ' The binding manager must be taken from the same table object bound to the grid,
                ' so that put_text reads the row the user has selected.
                Bind = Me.BindingContext(ds_con)
            Else
                ' With no field chosen, or a field without a comboxTable, the chosen table itself
                ' is searched using its own design rows.
                Dim tmp_table As String = data_table.Text
                Dim key As String
                If keyword.Text <> "" Then
                    key = ""
                    Dim dt_combox As DataTable = data_all.ds_data.Tables(tmp_table)
                    For i As Integer = 0 To dt_combox.Rows.Count - 1
                        If dt_combox.Rows(i)("type").ToString.ToLower.IndexOf("char") <> -1 Or dt_combox.Rows(i)("type").ToString.ToLower.IndexOf("text") <> -1 Then
                            key = key & " or " & dt_combox.Rows(i)("field") & " like '%" & keyword.Text.Replace("'", "''") & "%'"
                        End If
                    Next
                    sql = "select * from " & tmp_table & " where 1=2 " & key
                Else
                    sql = "select * from " & tmp_table
                End If
                Dim ds_con As DataTable = Query(sql, all.nowTable)
                If ds_con Is Nothing Then Exit Sub
                Me.DataGrid3.DataSource = ds_con
                Bind = Me.BindingContext(ds_con)
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        data_refresh()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Try
            TextBox1.Text = ListBox1.GetItemText(ListBox1.SelectedItem)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub keyword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles keyword.TextChanged
        ' The grid is requeried on every change to the keyword; Button5 clears it through this
        ' same handler.
        data_refresh()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        keyword.Text = ""
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim suffix_name As Object = power.dt_system_set.Rows(0)("file_ext")
        ' An empty file_ext inserts nothing. In static mode the placeholder is
        ' "{rs_link_<field>_<select_id>}". Otherwise, ASP gets "<%=rs_<div>("<field>")%>" and ASPX
        ' or ASCX gets "<%=dt_<div>.Rows[i_<div>]["<field>"]%>". For example, div "news" and field
        ' "title" give <%=rs_news("title")%>.
        If suffix_name = "" Then
        ElseIf suffix_name = ".asp" OrElse suffix_name = ".asp(Include)" Then
            If power.is_create_static Then
                power.InsertStr2Textbox("{rs_link_" & ComboBox1.Text & "_" & select_id.Text & "}", TextBox1)
            Else
                power.InsertStr2Textbox("<%=rs_" & lbl_up_data_div_name.Text & "(""" & ComboBox1.Text & """)%>", TextBox1)
            End If
        ElseIf suffix_name = ".aspx" OrElse suffix_name = ".ascx" Then
            If power.is_create_static Then
                power.InsertStr2Textbox("{rs_link_" & ComboBox1.Text & "_" & select_id.Text & "}", TextBox1)
            Else
                power.InsertStr2Textbox("<%=dt_" & lbl_up_data_div_name.Text & ".Rows[i_" & lbl_up_data_div_name.Text & "][""" & ComboBox1.Text & """]%>", TextBox1)
            End If
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim dl As New dlg_select_layer
        If dl.ShowDialog() = DialogResult.OK Then
            Dim layer As String = dl._select_names
            ' Only the first of the comma-separated layer names is used. With div_name "main" and
            ' the selection "box1,box2", "#main_box1" is inserted.
            Dim layer_arr() As String = layer.Split(",")
            power.InsertStr2Textbox("#" & power.div_name & "_" & layer_arr(0), TextBox1)
        End If
    End Sub

    Private Sub FileSystemWatcher1_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed

    End Sub
    Private Sub FileSystemWatcher1_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        Try
            Dim file_path As String = e.FullPath
            ' The parent directory is the text before the last "\" or "/". Example: "C:\site\news\a.htm"
            ' gives "C:\site\news", and the node text is "a.htm".
            Dim last_path As String = file_path.Substring(0, file_path.LastIndexOfAny("\/".ToCharArray()))
            ' A file created directly in the folder of the root node (whose ToolTipText holds a
            ' full path) is added under the root. Deeper files are placed by a search of the tree.
            ' Any error, such as an empty tree, is ignored.
            If TreeView1.Nodes(0).ToolTipText = last_path Then
                Dim tree_node As New TreeNode
                tree_node.Text = file_path.Substring(file_path.LastIndexOfAny("\/".ToCharArray()) + 1)
                tree_node.ToolTipText = file_path
                tree_node.Tag = "file"
                tree_node.ImageIndex = 1
                tree_node.SelectedImageIndex = 1
                TreeView1.Nodes(0).Nodes.Add(tree_node)
            Else
                seek_treeview_and_insert(TreeView1.Nodes(0), e.FullPath)

            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub seek_treeview_and_insert(ByVal node As TreeNode, ByVal filename As String)
        Dim file_path As String = filename
        Dim last_path As String = file_path.Substring(0, file_path.LastIndexOfAny("\/".ToCharArray()))
        ' The test inside this loop looks at node itself, not n. A match is therefore only found
        ' on a node that already has at least one child; the file node is then added under it and
        ' this call returns.
        For Each n As TreeNode In node.Nodes
            If node.ToolTipText = last_path Then
                Dim tree_node As New TreeNode
                tree_node.Text = filename.Substring(filename.LastIndexOfAny("\/".ToCharArray()) + 1)
                tree_node.ToolTipText = filename
                tree_node.Tag = "file"
                tree_node.ImageIndex = 1
                tree_node.SelectedImageIndex = 1
                node.Nodes.Add(tree_node)
                Exit Sub
            End If
        Next
        ' If there is no match, the search goes depth-first into each child, using the same
        ' parent-directory comparison.
        For Each n As TreeNode In node.Nodes
            seek_treeview_and_insert(n, filename)
        Next
    End Sub

    ''' <summary>
    ''' Fills the site-folder tree, watches site_path when it exists and lists the tables of the
    ''' data-source design.
    ''' </summary>
    Private Sub dlg_links_Load(ByVal sender As Object, ByVal e As EventArgs)
        power.fill_site_tree(TreeView1)
        ' The watcher only gets a path when the folder exists, because FileSystemWatcher.Path
        ' rejects a directory that does not exist.
        If power.site_path <> "" AndAlso Directory.Exists(power.site_path) Then FileSystemWatcher1.Path = power.site_path
        data_table.Items.Clear()
        If data_all.ds_data.Tables.Contains("tables") Then
            For Each r As DataRow In power.GetDataTableFromDataTable(data_all.ds_data.Tables("tables"), "", "name").Rows
                data_table.Items.Add(r("name"))
            Next
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The site tree is rebuilt from disk, which picks up changes the watcher does not add,
        ' such as deleted or renamed files.
        power.fill_site_tree(TreeView1)
    End Sub
End Class
