''' <summary>
''' Builds a string of SQL " and " conditions in TextBox1 from a chosen table and field.
''' data_structure_refresh fills the table and field lists from ds_data. Selecting a field runs
''' data_refresh, which loads rows into DataGrid3, optionally filtered by a keyword, and points Bind
''' at them. Button1 then appends a condition according to ComboBox2's mode: the value from the
''' current grid row, a request parameter, or a parent data source's row expression, written in the
''' syntax chosen by the file_ext setting. flag_init keeps ComboBox2's handler quiet while the lists
''' are rebuilt, and is_load stops Load from refreshing a second time.
''' </summary>
Public Class dlg_data_tj
    ''' <summary>
    ''' Currency manager of the DataTable most recently bound to DataGrid3. Button1 and the
    ''' double-click handler read Bind.Current. It stays Nothing until a grid load happens, so an
    ''' earlier read throws, and that is reported as "no rows selected".
    ''' </summary>
    Dim Bind As BindingManagerBase
    ''' <summary>
    ''' False while data_structure_refresh rebuilds the lists, so ComboBox2_SelectedIndexChanged
    ''' ignores index changes made by code.
    ''' </summary>
    Dim flag_init As Boolean = False
    ''' <summary>
    ''' Set at the end of data_structure_refresh so that Load skips the refresh if a caller already
    ''' ran it before showing the form.
    ''' </summary>
    Public is_load As Boolean = False
    ''' <summary>
    ''' upid, up_datatable and up_datatable_divname are filled by ComboBox2 mode 2. The divname
    ''' becomes part of generated variable names such as dt_&lt;divname&gt;, $r_&lt;divname&gt; and
    ''' rs_&lt;divname&gt;.
    ''' </summary>
    Public upid As String = ""
    Public up_datatable As String = ""
    Public up_datatable_divname As String = ""
    Private Sub dlg_data_tj_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''' <summary>
    ''' Order matters here. Setting data_table.SelectedIndex raises data_table_SelectedIndexChanged,
    ''' which fills the field list, and its SelectedIndex change in turn runs data_refresh. The
    ''' field list is then cleared and rebuilt here together with ComboBox3.
    ''' </summary>
    Public Sub data_structure_refresh()
        flag_init = False
        ' With no tables loaded there is nothing to choose from, so the dialog closes at once.
        If ds_data.Tables.Count = 0 Then
            MessageBox.Show("Please open database design files/documents!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Exit Sub
        End If
        Dim dt_table As DataTable = ds_data.Tables("tables")
        dt_table = GetDataTableFromDataTable(dt_table, "", "name")
        data_table.Items.Clear()
        For i As Integer = 0 To dt_table.Rows.Count - 1
            data_table.Items.Add(dt_table.Rows(i)("name"))
        Next
        data_table.SelectedIndex = 0
        ' ComboBox1 holds the operator text, which is concatenated directly after the field name,
        ' e.g. "=" or "like".
        ComboBox1.SelectedIndex = 0
        template_item_field_id.Items.Clear()
        ComboBox3.Items.Clear()
        ' ds_data holds one DataTable per table name. Its rows describe fields through the
        ' "field", "type" and "comboxTable" columns used throughout this class.
        dt_table = ds_data.Tables(data_table.Text)
        For i As Integer = 0 To dt_table.Rows.Count - 1
            template_item_field_id.Items.Add(dt_table.Rows(i)("field"))
            ComboBox3.Items.Add(dt_table.Rows(i)("field"))
        Next

        If dt_table.Rows.Count > 0 Then
            template_item_field_id.SelectedIndex = 0
        End If

        ' A table with no field rows never sets a field index, so data_refresh does not run; its
        ' data is loaded directly here instead.
        If _data_view = True AndAlso dt_table.Rows.Count = 0 Then
            Dim sql As String
            If _data_type = "oracle" Then
                sql = "select * from SCOTT." & data_table.Text
            Else
                sql = "select * from " & data_table.Text
            End If

            Dim Ds As DataTable = data_all.GetDataTable(sql)

            DataGrid3.DataSource = Ds
            Bind = BindingContext(Ds)

        End If

        ' Reset to mode 0 while flag_init is still False, so the handler does not rebuild
        ' ComboBox3 or disable the grid during initialisation.
        ComboBox2.SelectedIndex = 0

        ' From here on, changes to ComboBox2 take effect.
        flag_init = True
        is_load = True
    End Sub

    Private Sub dlg_data_tj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If is_load = False Then
            data_structure_refresh()
        End If


    End Sub
    ''' <summary>
    ''' Each field change reloads the grid, because the new field may name a lookup table in
    ''' comboxTable.
    ''' </summary>
    Private Sub template_item_field_id_SelectedIndexChanged(sender As Object, e As EventArgs) Handles template_item_field_id.SelectedIndexChanged
        data_refresh()
    End Sub

    Private Sub DataGrid3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid3.Click


    End Sub

    Private Sub DataGrid3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid3.DoubleClick
        Try
            ' Appends the field, the operator and the current row's "id" value unquoted, e.g. "
            ' and dept_id=5". A missing id column or a Nothing Bind throws and shows the message
            ' below.
            Dim dr As DataRowView = Bind.Current
            TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & dr("id")
        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try


    End Sub

    Private Sub DataGrid3_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid3.Navigate


    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult closes a modal dialog with that result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Discards every condition gathered so far.
        TextBox1.Text = ""

    End Sub

    ''' <summary>
    ''' ComboBox2 selects one of three value sources: 0 takes the grid row, 1 takes a request
    ''' parameter, and 2 takes the parent data source's current row. Each pass appends exactly one "
    ''' and " clause.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            ' In the like branch the grid value is wrapped in %...% as-is, e.g. " and name like
            ' '%Smith%'".
            If ComboBox2.SelectedIndex = 0 Then
                If ComboBox1.Text = "like" Then
                    Dim dr As DataRowView = Bind.Current
                    TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & dr(template_item_field_id.Text) & "%'"
                Else
                    ' The type lookup uses the field list index as a row index. This holds only
                    ' while the list order matches the row order of the table in ds_data, which
                    ' both fill loops keep.
                    Dim dr As DataRowView = Bind.Current
                    ' The value comes from the grid column that has the same name as the selected
                    ' field. Char and text values are quoted; others are appended unquoted. For
                    ' example: and age>30
                    Dim ftype As String = ds_data.Tables(data_table.Text).Rows(template_item_field_id.SelectedIndex)("type").ToString.ToLower()
                    If ftype.IndexOf("char") <> -1 Or ftype.IndexOf("text") <> -1 Then
                        ' Doubling single quotes keeps a value such as O'Brien inside the literal
                        ' as 'O''Brien'.
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & "'" & dr(template_item_field_id.Text).ToString.Replace("'", "''") & "'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & dr(template_item_field_id.Text)
                    End If
                End If
            End If


            ' Emits a fragment for the target page language: it closes the string literal,
            ' concatenates the parameter named in ComboBox3 and reopens the literal. For .aspx
            ' with field id, operator = and parameter id, the result is: and
            ' id="+Request.QueryString["id"]+".
            If ComboBox2.SelectedIndex = 1 Then
                ' file_ext is read from the first row of dt_system_set as an Object, so the
                ' comparisons below are late-bound.
                Dim extstr As Object = dt_system_set.Rows(0)("file_ext")
                If extstr = ".aspx" Or extstr = ".ascx" Then
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & "+Request.QueryString[" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]+" & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & "+Request.QueryString[" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]+" & Chr(34)
                    End If
                ElseIf extstr = ".php" Or extstr = ".php(Include)" Then
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & ".$_REQUEST[" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]." & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & ".$_REQUEST[" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]." & Chr(34)
                    End If

                ElseIf extstr = ".jsp" Or extstr = ".jsp(Include)" Then
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & "+request.getParameter(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")+" & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & "+request.getParameter(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")+" & Chr(34)
                    End If
                Else
                    ' Any extension not matched above, including none, gets the parenthesised
                    ' Request.QueryString("...") form joined with +.
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & "+Request.QueryString(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")+" & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & "+Request.QueryString(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")+" & Chr(34)
                    End If
                End If
            End If

            ' References the loop variable of the parent data source named by
            ' up_datatable_divname, which ComboBox2 mode 2 must have set first. For PHP with
            ' divname list and field id, the result is: and id=".$r_list["id"]." . The .htm/.html
            ' branch, and any other extension, append nothing.
            If ComboBox2.SelectedIndex = 2 Then
                Dim extstr As Object = dt_system_set.Rows(0)("file_ext")
                If extstr = ".aspx" Or extstr = ".ascx" Then
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & "+dt_" & up_datatable_divname & ".Rows[i_" & up_datatable_divname & "][" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]+" & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & "+dt_" & up_datatable_divname & ".Rows[i_" & up_datatable_divname & "][" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]+" & Chr(34)
                    End If
                ElseIf extstr = ".php" Or extstr = ".php(Include)" Then
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & ".$r_" & up_datatable_divname & "[" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]." & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & ".$r_" & up_datatable_divname & "[" & Chr(34) & "" & ComboBox3.Text & Chr(34) & "]." & Chr(34)
                    End If

                ElseIf extstr = ".jsp" Or extstr = ".jsp(Include)" Then
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & "+rs_" & up_datatable_divname & ".getString(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")+" & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & "+rs_" & up_datatable_divname & ".getString(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")+" & Chr(34)
                    End If

                ElseIf extstr = ".asp" Or extstr = ".asp(Include)" Then
                    ' The ASP form joins with & instead of +, matching VBScript concatenation.
                    If ComboBox1.Text = "like" Then
                        TextBox1.Text &= " and " & template_item_field_id.Text & " like '%" & Chr(34) & "&rs_" & up_datatable_divname & "(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")&" & Chr(34) & "%'"
                    Else
                        TextBox1.Text &= " and " & template_item_field_id.Text & ComboBox1.Text & Chr(34) & "&rs_" & up_datatable_divname & "(" & Chr(34) & "" & ComboBox3.Text & Chr(34) & ")&" & Chr(34)
                    End If

                ElseIf extstr = ".htm" Or extstr = ".html" Then

                End If

            End If
            

        Catch ex As Exception
            ' Every failure in the three modes lands here, not only a missing row: an unset Bind,
            ' a missing column, or no row in dt_system_set.
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        data_refresh()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged


    End Sub


    ''' <summary>
    ''' Rebuilds only the field list. ComboBox3 keeps whatever data_structure_refresh or ComboBox2
    ''' last put there.
    ''' </summary>
    Private Sub data_table_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles data_table.SelectedIndexChanged
        template_item_field_id.Items.Clear()
        Dim dt_table As DataTable = ds_data.Tables(data_table.Text)
        For i As Integer = 0 To dt_table.Rows.Count - 1
            template_item_field_id.Items.Add(dt_table.Rows(i)("field"))
        Next

        If dt_table.Rows.Count > 0 Then
            template_item_field_id.SelectedIndex = 0
        End If

        ' When the table has fields, setting SelectedIndex above already ran data_refresh.
        If _data_view = True AndAlso dt_table.Rows.Count = 0 Then
            Dim sql As String
            If _data_type = "oracle" Then
                sql = "select * from  SCOTT." & data_table.Text
            Else
                sql = "select * from  " & data_table.Text
            End If
            Dim Ds As DataTable = data_all.GetDataTable(sql)
            DataGrid3.DataSource = Ds
            Bind = BindingContext(Ds)

        End If


    End Sub
    ''' <summary>
    ''' When the selected field names a lookup table in comboxTable, that table is shown; otherwise
    ''' the current table is. A keyword becomes an OR chain of LIKE tests over every column whose
    ''' type contains char or text. Any exception is swallowed, so the grid keeps its previous
    ''' contents.
    ''' </summary>
    Public Sub data_refresh()

        Try
            If ds_data.Tables(data_table.Text).Rows(template_item_field_id.SelectedIndex)("comboxTable") <> "" Then
                If _data_view = True Then

                    Dim ds_table As String = ds_data.Tables(data_table.Text).Rows(template_item_field_id.SelectedIndex)("comboxTable")
                    Dim sql As String
                    If keyword.Text <> "" Then
                        Dim temp As String = ""
                        Dim dt_temp As DataTable = ds_data.Tables(ds_table)
                        For i As Integer = 0 To dt_temp.Rows.Count - 1
                            If dt_temp.Rows(i)("type").ToString.ToLower().IndexOf("char") <> -1 Or dt_temp.Rows(i)("type").ToString.ToLower().IndexOf("text") <> -1 Then
                                temp &= " or " & dt_temp.Rows(i)("field") & " like '%" & keyword.Text.Replace("'", "''") & "%'"
                            End If
                        Next

                        ' "where 1=2" makes the OR chain start from false. For keyword ab with
                        ' fields name (varchar) and age (int), the result is "where 1=2  or name
                        ' like '%ab%'". A lookup table with no char or text columns therefore
                        ' returns no rows.
                        sql = "select * from " & If(_data_type = "oracle", "SCOTT.", "") & ds_table & " where 1=2 " & temp

                    Else
                        sql = "select * from " & If(_data_type = "oracle", "SCOTT.", "") & ds_table
                    End If

                    Dim Ds As DataTable = data_all.GetDataTable(sql)
                    DataGrid3.DataSource = Ds
                    Bind = BindingContext(Ds)
                End If
            Else
                If _data_view = True Then
                    '增加关键字
                    Dim temp As String = ""
                    Dim ds_table As String = data_table.Text
                    If keyword.Text <> "" Then
                        Dim dt_temp As DataTable = ds_data.Tables(ds_table)
                        For i As Integer = 0 To dt_temp.Rows.Count - 1
                            If dt_temp.Rows(i)("type").ToString.ToLower().IndexOf("char") <> -1 Or dt_temp.Rows(i)("type").ToString.ToLower().IndexOf("text") <> -1 Then
                                temp &= " or " & dt_temp.Rows(i)("field") & " like '%" & keyword.Text.Replace("'", "''") & "%'"
                            End If
                        Next
                    End If

                    ' Unlike the lookup branch, this path falls back to "where 1=1" and returns
                    ' all rows when the keyword is empty or no text-typed columns exist.
                    If temp <> "" Then
                        temp = " where 1=2 " & temp
                    Else
                        temp = " where 1=1 " & temp
                    End If

                    Dim sql As String
                    If _data_type = "oracle" Then
                        sql = "select * from SCOTT." & ds_table & temp
                    Else
                        sql = "select * from " & ds_table & temp
                    End If

                    Dim Ds As DataTable = data_all.GetDataTable(sql)
                    DataGrid3.DataSource = Ds
                    Bind = BindingContext(Ds)
                End If
            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Requeries on every keystroke.
    ''' </summary>
    Private Sub keyword_TextChanged(sender As Object, e As EventArgs) Handles keyword.TextChanged
        data_refresh()
    End Sub

    ''' <summary>
    ''' Both controls are disabled first, then only the one that the mode uses is enabled: the grid
    ''' for 0, ComboBox3 for 1 and 2.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If flag_init = False Then
            Exit Sub
        End If
        ComboBox3.Enabled = False
        DataGrid3.Enabled = False
        If ComboBox2.SelectedIndex = 0 Then
            DataGrid3.Enabled = True
        End If

        If ComboBox2.SelectedIndex = 1 Then
            ComboBox3.Items.Clear()
            For i As Integer = 0 To ds_data.Tables(data_table.Text).Rows.Count - 1
                ComboBox3.Items.Add(ds_data.Tables(data_table.Text).Rows(i)("field"))
            Next
            ComboBox3.Enabled = True
        End If

        If ComboBox2.SelectedIndex = 2 Then
            ' Only the first entry of the comma-separated flag_select_id is used. An empty first
            ' entry means nothing is selected.
            Dim arytemp() As String = flag_select_id.Split(",")
            If arytemp(0).Trim = "" Then
                MessageBox.Show("Sorry, please select operations section!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' The upid found for that id must match a row id in dt; otherwise the user is
                ' asked to choose a section again.
                upid = getSubject(dt, "upid", "id=" & arytemp(0))
                Dim dt_temp As DataTable = GetDataTableFromDataTable(dt, "id=" & upid, "")
                If dt_temp.Rows.Count = 0 Then
                    MessageBox.Show("Sorry, please select operations section!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' An empty name from get_data_source_name means no parent layer has a data source,
                ' so mode 2 cannot build references.
                up_datatable_divname = get_data_source_name(dt, dt_temp.Rows(0))
                If up_datatable_divname = "" Then
                    MessageBox.Show("对不起，当前选择的切片没有上级数据源!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                ' The row named up_datatable_divname supplies the data_table whose fields fill
                ' ComboBox3 for the parent-row expressions.
                dt_temp = GetDataTableFromDataTable(dt, "name='" & up_datatable_divname & "'", "")
                up_datatable = dt_temp.Rows(0)("data_table")
                ComboBox3.Items.Clear()
                For i As Integer = 0 To ds_data.Tables(up_datatable).Rows.Count - 1
                    ComboBox3.Items.Add(ds_data.Tables(up_datatable).Rows(i)("field"))
                Next
                ' Shows the parent layer and its data table so the user can see which source the
                ' generated references point to.
                Label7.Text = "上一级的有数据源的层是:" & up_datatable_divname & " 数据源:" & up_datatable

                ComboBox3.Enabled = True
            End If

        End If


    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Clearing the keyword raises TextChanged, which runs data_refresh and reloads the
        ' unfiltered rows.
        keyword.Text = ""
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Re-runs the full rebuild. ComboBox2 returns to mode 0 when its index is not already 0.
        data_structure_refresh()
    End Sub


End Class
