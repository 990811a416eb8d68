Partial Public Class frm_main
    ''' <summary>
    ''' Database ▸ Generate data code. For one ds_data table and the code type picked in dlg_connet
    ''' (_data_codeType) it writes the table's data pages into a folder the user picks:
    ''' asp: &lt;table&gt;_list.asp, _add.asp (add and edit), _view.asp; php: _list.php, _add.php;
    ''' jsp: _list.jsp, _gl_list.jsp, _add.jsp (list and add/edit); caspnet: _list, _add, _view as
    ''' .aspx with .aspx.cs (clsCsharp writes these itself, gb2312). The other pages are written in
    ''' UTF-8 without BOM (WriteAllText), the charset their templates declare. The generators read
    ''' their templates from the program folder (asp\, php\, jsp\, C#-asp.net\).
    ''' </summary>
    Private Sub generate_data_code(ByVal table As String)
        If ds_data.Tables(table) Is Nothing Then Exit Sub
        FolderBrowserDialog1.SelectedPath = site_path
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim folder As String = FolderBrowserDialog1.SelectedPath
        Dim save As Action(Of String, String) = Sub(name, text)
                                                    If text <> "" Then IO.File.WriteAllText(folder & "\" & table & name, text)
                                                End Sub
        Try
            Select Case _data_codeType
                Case "asp"
                    Dim c As New clsAsp With {.dt = ds_data.Tables(table), .databaseType = _data_type}
                    save("_list.asp", c.createDataList(table & "_list.asp", table & "_add.asp"))
                    save("_add.asp", c.createAddEditCode() & c.CreateJS() & c.createForm(True))
                    save("_view.asp", c.createViewRecord())
                Case "php"
                    Dim c As New clsPhp With {.dt = ds_data.Tables(table), .databaseType = _data_type}
                    save("_list.php", c.createDataListGL(table & "_list.php", table & "_add.php"))
                    save("_add.php", c.createAddEditCode() & c.CreateJS() & c.createForm(True))
                Case "jsp"
                    Dim c As New clsJsp With {.dt = ds_data.Tables(table), .databaseType = _data_type}
                    save("_list.jsp", c.create_list(table & "_list.jsp", table & "_add.jsp"))
                    save("_gl_list.jsp", c.create_gl_list(table & "_gl_list.jsp", table & "_add.jsp"))
                    save("_add.jsp", c.create_gl_list_add())
                Case "caspnet"
                    Dim c As New clsCsharp With {.dt = ds_data.Tables(table), .databaseType = _data_type, .path = folder}
                    c.createDataList(table & "_list", table & "_add")
                    c.createFormWeb2master(table & "_add")
                    c.createViewRecord(table & "_view")
                Case Else
                    Exit Sub
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        MessageBox.Show("The data code of " & table & " is in " & folder, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Database ▸ Field settings: the field rows of one ds_data table (caption, add/edit/view,
    ''' orderby, seekby, dataListShow, EditType, js*, …) in a grid bound to that table, so that the
    ''' edits are what Save data design writes and the generators read.
    ''' </summary>
    Private Sub field_settings(ByVal table As String)
        If ds_data.Tables(table) Is Nothing Then Exit Sub
        Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .DataSource = ds_data.Tables(table)}
        Dim f As New Form With {.Text = "Field settings: " & table, .Size = New Size(900, 500)}
        f.Controls.Add(grid)
        f.ShowDialog()
        grid.EndEdit()
    End Sub
End Class
