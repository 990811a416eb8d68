''' <summary>
''' The database jobs on the loopback MariaDB set up by tests/mysql_setup.sql (welvidor_test: news,
''' users, code_cata, code), through the program's own forms.
''' </summary>
Public Class DatabaseTests
    Private Const Db As String = "welvidor_test"

    ''' <summary>
    ''' Database ▸ Connect… as a user fills it (MySQL, c#+asp.net) and clicks button. With pick the
    ''' database is chosen from the list the box loads when clicked; else it is typed. Every other
    ''' dialog that opens is answered Yes/OK. Returns the texts of the dialogs seen.
    ''' </summary>
    Private Shared Function ConnectDialog(ByVal button As String, Optional ByVal pwd As String = "welvidor", Optional ByVal pick As Boolean = True, Optional ByVal fill As Boolean = True, Optional ByVal code As String = "caspnet") As List(Of String)
        Return WithDialogs(Sub() Command(MainWindow(), "Database", "Connect..."),
            Sub(f)
                Dim d = TryCast(f, dlg_connet)
                If d Is Nothing Then Click(f, "Yes", "OK") : Exit Sub
                If fill Then
                    d.mysql.Checked = True : Field(Of RadioButton)(d, code).Checked = True
                    d.ip.Text = "127.0.0.1" : d.username.Text = "welvidor" : d.password.Text = pwd
                    If pick Then
                        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(d.database, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                        d.database.SelectedValue = Db
                    Else
                        d.database.Text = Db
                    End If
                End If
                d.BeginInvoke(Sub() Click(d, button))
            End Sub)
    End Function

    ''' <summary>A fresh connection to the test database, with its news table picked in the main window, which is returned.</summary>
    Private Shared Function NewsAfterConnect(Optional ByVal code As String = "caspnet") As frm_main
        data_all.ds_data = New DataSet
        ConnectDialog("Connect", code:=code)
        Dim w = MainWindow()
        Field(Of ToolStripComboBox)(w, "data_table_pick").Text = "news"
        Return w
    End Function

    ''' <summary>
    ''' Database ▸ Field settings… with edit applied to its grid, then Generate data code… into a
    ''' fresh folder of that name under the temp folder, which becomes the site path.
    ''' </summary>
    Private Shared Sub FieldSettingsThenGenerate(ByVal w As frm_main, ByVal folder As String, ByVal edit As Action(Of DataGridView))
        WithDialogs(Sub() Command(w, "Database", "Field settings..."),
                    Sub(f)
                        edit(AllControls(f).OfType(Of DataGridView).First())
                        f.Close()
                    End Sub)
        power.site_path = IO.Path.Combine(IO.Path.GetTempPath(), folder)
        If IO.Directory.Exists(power.site_path) Then IO.Directory.Delete(power.site_path, True)
        IO.Directory.CreateDirectory(power.site_path)
        WithDialogs(Sub() Command(w, "Database", "Generate data code..."), Sub(f) Click(f, "OK"))
    End Sub

    Private Shared Function Fields(ByVal t As DataTable) As String
        Return String.Join(",", t.Rows.Cast(Of DataRow).Select(Function(r) r("Field").ToString))
    End Function

    <Fact>
    Public Sub Connect_loads_the_tables_and_fields_of_the_picked_database()
        data_all.ds_data = New DataSet
        ConnectDialog("Connect")
        Dim ds = data_all.ds_data
        Assert.Equal("id,title,content,addtime", Fields(ds.Tables("news")))
        Assert.Equal("id,username,email", Fields(ds.Tables("users")))
        Assert.Contains("users", ds.Tables("Tables").Rows.Cast(Of DataRow).Select(Function(r) r("name").ToString))
        Assert.Equal(Db, ds.Tables("DataSet").Rows(0)("database"))
        Assert.Equal("Title", ds.Tables("news").Rows(1)("caption"))
        ' The c# dsInit: a text field is multi-line, the key is not on the form; update_maxlen.
        Assert.True(ds.Tables("news").Rows(2)("multi"))
        Assert.False(ds.Tables("news").Rows(0)("FormShow"))
        Assert.Equal(30, CInt(ds.Tables("users").Rows(1)("maxLen")))
        ' A typed name, not picked from the list, is the database connected as well.
        data_all.ds_data = New DataSet
        ConnectDialog("Connect", pick:=False)
        Assert.Equal("id,title,content,addtime", Fields(data_all.ds_data.Tables("news")))
    End Sub

    <Fact>
    Public Sub Generate_data_code_writes_the_table_pages_of_the_connected_code_type()
        Dim w = NewsAfterConnect()
        power.site_path = IO.Path.Combine(IO.Path.GetTempPath(), "welvidor_code")
        IO.Directory.CreateDirectory(power.site_path)
        WithDialogs(Sub() Command(w, "Database", "Generate data code..."), Sub(f) Click(f, "OK"))
        Dim page As String = IO.File.ReadAllText(IO.Path.Combine(power.site_path, "news_add.aspx"), Text.Encoding.GetEncoding("gb2312"))
        Assert.Contains("title", page)
        Assert.DoesNotContain("{tablename}", page)
        Assert.True(IO.File.Exists(IO.Path.Combine(power.site_path, "news_view.aspx.cs")))
        power.site_path = ""
    End Sub

    ' Database ▸ Field settings: title marked searchable and id sortable in the grid give a php list
    ' page whose cells print the rows; the add page's form validates on submit.
    <Fact>
    Public Sub Php_list_page_from_fields_marked_in_the_field_settings()
        Dim w = NewsAfterConnect("php")
        FieldSettingsThenGenerate(w, "welvidor_php",
            Sub(grid)
                grid.Rows(1).Cells("seekby").Value = True
                grid.Rows(0).Cells("orderby").Value = True
                ' Title and id checked for repeats; content a combo box of inline values,
                ' listed by its text; addtime only shown.
                grid.Rows(1).Cells("addCheckExist").Value = True
                grid.Rows(0).Cells("addCheckExist").Value = True
                grid.Rows(2).Cells("EditType").Value = "combox"
                grid.Rows(2).Cells("comboxValue").Value = "1|One"
                grid.Rows(2).Cells("dataListShow").Value = True
                grid.Rows(3).Cells("EditType").Value = "showValue"
                grid.Rows(3).Cells("FormShow").Value = True
            End Sub)
        Dim list As String = IO.File.ReadAllText(IO.Path.Combine(power.site_path, "news_list.php"))
        Assert.Contains("<option value='title'", list)
        Assert.Contains(" order by id desc", list)
        Assert.Contains("while ($r = mysql_fetch_array($result))", list)
        Assert.Contains("echo $r['title']", list)
        Assert.Contains("<? echo get_content($r[""content""])?>", list)
        Dim add As String = IO.File.ReadAllText(IO.Path.Combine(power.site_path, "news_add.php"))
        Assert.Contains("onsubmit='return saveIt();'", add)
        Assert.Contains("$sql=""select count(*) as num from news where title='"".$title.""'"";", add)
        Assert.Contains("$sql=""select count(*) as num from news where id="".$id;", add)
        ' Posted and requested values reach the SQL escaped or as numbers, the return url as a
        ' script string, a shown value encoded.
        Assert.Contains("$title=addslashes($_POST['title']);", add)
        Assert.Contains("$id=intval($_REQUEST['id']);", add)
        Assert.Contains("location.href="".json_encode($url)."";", add)
        Assert.Contains("<?=htmlspecialchars($addtime)?>", add)
        power.site_path = ""
    End Sub

    ' The php add/edit page: a list box of fixed values marks the stored item, and one of a list
    ' table gets its options from it.
    <Fact>
    Public Sub Php_form_list_boxes_mark_the_stored_item_and_read_their_list_table()
        Dim w = NewsAfterConnect("php")
        FieldSettingsThenGenerate(w, "welvidor_php_list",
            Sub(grid)
                For Each i As Integer In {1, 2}
                    grid.Rows(i).Cells("EditType").Value = "listbox"
                    grid.Rows(i).Cells("FormShow").Value = True
                Next
                grid.Rows(1).Cells("listValue").Value = "1|One"
                grid.Rows(2).Cells("listTable").Value = "code_cata"
            End Sub)
        Dim add As String = IO.File.ReadAllText(IO.Path.Combine(power.site_path, "news_add.php"))
        Assert.Contains("<option value='1' <? if($title==""1""){echo ' selected';}?>>One</option>", add)
        Assert.Contains("<?=createCombox(""code_cata"",", add)
        power.site_path = ""
    End Sub

    ' The asp add/edit page: a shown value is HTML-encoded, and a list box of fixed values marks
    ' the stored one.
    <Fact>
    Public Sub Asp_add_page_encodes_a_shown_value_and_selects_the_stored_list_item()
        Dim w = NewsAfterConnect("asp")
        FieldSettingsThenGenerate(w, "welvidor_asp",
            Sub(grid)
                grid.Rows(1).Cells("EditType").Value = "showValue"
                grid.Rows(1).Cells("FormShow").Value = True
                grid.Rows(2).Cells("EditType").Value = "listbox"
                grid.Rows(2).Cells("listValue").Value = "1|One"
                grid.Rows(2).Cells("FormShow").Value = True
                ' A list box of a list table gets its options from it.
                grid.Rows(3).Cells("EditType").Value = "listbox"
                grid.Rows(3).Cells("listTable").Value = "code_cata"
                grid.Rows(3).Cells("FormShow").Value = True
            End Sub)
        Dim add As String = IO.File.ReadAllText(IO.Path.Combine(power.site_path, "news_add.asp"))
        Assert.Contains("<%=Server.HTMLEncode(title & """")%>", add)
        Assert.Contains("<option value='1' <% if content=""1"" then response.write "" selected""%>>One</option>", add)
        Assert.Contains("<%=createCombox(""code_cata"",", add)
        power.site_path = ""
    End Sub

    ' The file dialog's data tab: a keyword typed before any field is chosen searches the table.
    <Fact>
    Public Sub File_dialog_keyword_before_a_field_searches_the_picked_table()
        NewsAfterConnect()
        data_all._data_view = True
        Using d As New dlg_files
            d.data_table.Text = "news"
            d.keyword.Text = "Fir"
            Assert.Equal("First", CType(d.DataGrid3.DataSource, DataTable).Rows(0)("title"))
            ' A query that can't run leaves the grid as it was.
            Dim type As String = data_all._data_type
            data_all._data_type = "none"
            d.keyword.Text = "Sec"
            data_all._data_type = type
            Assert.Equal(1, CType(d.DataGrid3.DataSource, DataTable).Rows.Count)
        End Using
        data_all._data_view = False
    End Sub

    <Fact>
    Public Sub Jsp_list_add_page_after_Connect_holds_the_table_code()
        Dim w = NewsAfterConnect("jsp")
        Dim ext As ToolStripComboBox = Field(Of ToolStripComboBox)(w, "file_ext")
        Dim old As String = ext.Text
        ext.Text = ".jsp"
        Dim seen = WithDialogs(Sub() Command(w, "Generate", "JSP list / add page"), Sub(f) Click(f, "No", "OK"))
        ext.Text = old
        Assert.DoesNotContain(seen, Function(s) s.Contains("js_condition"))
        Dim code As String = Field(Of ScintillaNet.Scintilla)(w, "TextBox1").Text
        Assert.Contains("f_title=cls_db.filterHtml(request.getParameter(""txt_title""));", code)
    End Sub

    ' The jsp list page deletes the requested row in Java, its key read as a number; the add page's
    ' list box of a list table gets its options from it.
    <Fact>
    Public Sub Jsp_data_code_list_deletes_the_requested_row()
        Dim w = NewsAfterConnect("jsp")
        FieldSettingsThenGenerate(w, "welvidor_jsp",
            Sub(grid)
                grid.Rows(1).Cells("seekby").Value = True
                ' A list box of a list table gets its options from it.
                grid.Rows(2).Cells("EditType").Value = "listbox"
                grid.Rows(2).Cells("listTable").Value = "code_cata"
                grid.Rows(2).Cells("FormShow").Value = True
            End Sub)
        Dim list As String = IO.File.ReadAllText(IO.Path.Combine(power.site_path, "news_list.jsp"))
        Assert.Contains("sql = ""select  * from SCOTT.news where id=""+Long.parseLong(id);", list)
        Assert.Contains("cls_db.ExecSql(""delete"" + sql.substring(sql.indexOf("" from "")));", list)
        Assert.Contains("<%=cls_db.createCombox(""SCOTT.code_cata"",", IO.File.ReadAllText(IO.Path.Combine(power.site_path, "news_add.jsp")))
        power.site_path = ""
    End Sub

    <Fact>
    Public Sub Connect_with_a_wrong_password_shows_the_server_message()
        Dim seen = ConnectDialog("Connect", "wrong", False)
        Assert.Contains(seen, Function(s) s.Contains("Access denied for user 'welvidor'"))
        Assert.False(data_all.ds_data.Tables.Contains("news"))
    End Sub

    <Fact>
    Public Sub Compare_and_update_adds_a_new_column_and_drops_a_removed_one()
        ConnectDialog("Connect")
        data_all.ExecuteSql("alter table users add phone varchar(20)")
        Try
            Dim news = data_all.ds_data.Tables("news")
            news.Rows.RemoveAt(3)
            Dim r = news.NewRow() : r("Field") = "gone" : news.Rows.Add(r)
            Dim seen = ConnectDialog("Contrast Update Data", fill:=False)
            Assert.Contains(seen, Function(s) s.Contains("对比完成"))
            Assert.Equal("id,username,email,phone", Fields(data_all.ds_data.Tables("users")))
            Assert.Equal("id,title,content,addtime", Fields(data_all.ds_data.Tables("news")))
        Finally
            data_all.ExecuteSql("alter table users drop phone")
        End Try
    End Sub

    <Fact>
    Public Sub Code_library_adds_lists_and_deletes_a_snippet()
        ConnectDialog("Confirm", pick:=False)
        Dim cata = "cata " & Guid.NewGuid.ToString("N")
        Dim catas As New code_catas
        catas.Show()
        WithDialogs(Sub() catas.bt_add.PerformClick(), Sub(f)
                                                          If TypeOf f Is code_cataAdd Then CType(f, code_cataAdd).subject.Text = cata
                                                          f.BeginInvoke(Sub() Click(f, "Save", "OK"))
                                                      End Sub)
        catas.Close()
        Dim id = data_all.GetDataTable("select id from code_cata where subject='" & cata & "'").Rows(0)("id")
        Dim list As New codes
        list.Show()
        list.cataid.SelectedValue = id
        WithDialogs(Sub() list.bt_add.PerformClick(), Sub(f)
                                                         Dim a = TryCast(f, codeAdd)
                                                         If a IsNot Nothing Then a.code.Text = "now()" : a.subject.Text = "time now" : a.sortid.Text = "3"
                                                         f.BeginInvoke(Sub() Click(f, "保存", "OK"))
                                                     End Sub)
        Dim grid As DataTable = list.DataGrid1.DataSource
        Assert.Equal(1, grid.Rows.Count)
        Assert.Equal("time now", grid.Rows(0)("subject"))
        list.DataGrid1.Select(0)
        WithDialogs(Sub() list.bt_del.PerformClick(), Sub(f) Click(f, "Yes", "OK"))
        Assert.Equal(0, CType(list.DataGrid1.DataSource, DataTable).Rows.Count)
        list.Close()
        data_all.ExecuteSql("delete from code_cata where id=" & id)
    End Sub

    <Fact>
    Public Sub Code_list_pages_by_25_and_searches()
        ConnectDialog("Confirm", pick:=False)
        data_all.ExecuteSql("insert into code_cata (subject) values ('paging')")
        Dim id = data_all.GetDataTable("select max(id) as id from code_cata").Rows(0)("id")
        For i = 1 To 26
            data_all.ExecuteSql("insert into code (cataid,code,subject,sortid) values (" & id & ",'c','s" & i & "'," & i & ")")
        Next
        Try
            Dim list As New codes
            list.Show()
            list.cataid.SelectedValue = id
            Assert.Equal("共26条 第1/2页 ", list.lbl_total.Text)
            Assert.Equal(25, CType(list.DataGrid1.DataSource, DataTable).Rows.Count)
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list.lk_next, {New LinkLabelLinkClickedEventArgs(list.lk_next.Links(0))})
            Dim page2 As DataTable = list.DataGrid1.DataSource
            Assert.Equal("s26", page2.Rows(0)("subject"))
            Assert.Equal(26L, page2.Rows(0)("xh"))
            list.txt_keywords.Text = "s2"
            Assert.Equal("共8条 第1/1页 ", list.lbl_total.Text)
            list.Close()
        Finally
            data_all.ExecuteSql("delete from code where cataid=" & id)
            data_all.ExecuteSql("delete from code_cata where id=" & id)
        End Try
    End Sub

    <Fact>
    Public Sub Saved_data_design_opens_with_its_connection_and_tables()
        ConnectDialog("Connect")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "welvidor_design_" & Guid.NewGuid.ToString("N") & ".xml")
        all.dsfile = file
        power.autoSave()
        data_all.ds_data = New DataSet : data_all._data_base = "" : data_all._data_type = ""
        WithDialogs(Sub() Command(MainWindow(), "Database", "Open data design..."),
                    Sub(f) ChooseFile(f, file))
        Assert.Equal("mysql", data_all._data_type)
        Assert.Equal(Db, data_all._data_base)
        Assert.Equal("id,username,email", Fields(data_all.ds_data.Tables("users")))
        IO.File.Delete(file)
    End Sub
End Class
