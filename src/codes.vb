''' <summary>
''' Lists rows of the code table one page at a time in a grid, filtered by a keyword and by a
''' category picked from code_cata, and opens the codeAdd dialog to add or edit a row. Every filter
''' change, paging link, page pick and accepted dialog goes through data_refresh. It recounts the
''' matches, clamps currentPage into range, rebuilds the page list and loads that page. The init
''' flag is set during Load and keeps the filter handlers from refreshing before then. The init_dg
''' flag stays False while data_refresh runs, so its own changes to the page box do not re-enter it.
''' Deletion joins the ids of the selected grid rows into one delete statement.
''' </summary>
Public Class codes

    Private sql As String
    Private tj As String
    Private order_by As String
    Private totalNum As Integer
    Private pageSize As Integer = 25
    ''' <summary>
    ''' totalPages and currentPage are 1-based, and data_refresh keeps currentPage between 1 and
    ''' totalPages.
    ''' </summary>
    Private totalPages As Integer = 0
    Private currentPage As Integer = 1
    Dim init As Boolean
    Dim init_dg As Boolean
    ''' <summary>
    ''' Binding manager of the current page table; edit reads its Current row and delete scans its
    ''' Count rows.
    ''' </summary>
    Private Bind As BindingManagerBase
    Private dt As DataTable
    Private dt_excel As DataTable
    Private Sub data_refresh()
        ' False while cb_page is cleared and refilled below, so setting its items and
        ' SelectedIndex does not start another refresh through the page box handlers.
        init_dg = False
        tj = ""

        ' The keyword matches code or subject anywhere in the text, and single quotes are doubled
        ' to keep the SQL literal closed.
        If txt_keywords.Text.Trim <> "" Then
            tj = tj & " and ( code like '%" & txt_keywords.Text.Trim.Replace("'", "''") & "%' or  subject like '%" & txt_keywords.Text.Trim.Replace("'", "''") & "%' )"
        End If
        ' The blank first item of the category list has a DBNull value, so choosing it adds no
        ' category filter.
        If IsDBNull(cataid.SelectedValue) = False Then
            tj += " and cataid=" & cataid.SelectedValue
        End If
        order_by = ""
        sql = "select count(*) as num from code where 1=1" & tj
        dt = data_all.GetDataTable(sql)
        totalNum = dt.Rows(0).Item("num")


        ' Rounds up: 51 matches at 25 per page give 2 full pages plus 1, so 3 pages; 0 matches
        ' give 0 pages, which is raised to 1 below.
        If totalNum Mod pageSize > 0 Then
            totalPages = (totalNum \ pageSize) + 1
        Else
            totalPages = (totalNum \ pageSize)
        End If
        If totalPages <= 0 Then
            totalPages = 1
        End If
        ' currentPage is kept across filter changes and clamped here, so a link or a typed page
        ' past either end lands on the first or last page; with 2 pages, next from page 2 asks for
        ' 3 and shows 2.
        If currentPage >= totalPages Then
            currentPage = totalPages
        End If
        If currentPage <= 1 Then
            currentPage = 1
        End If
        cb_page.Items.Clear()
        For k As Integer = 1 To totalPages Step 1
            cb_page.Items.Add(k)
        Next
        cb_page.SelectedIndex = currentPage - 1
        lbl_total.Text = "共" & totalNum & "条 第" & currentPage & "/" & totalPages & "页 "

        sql = "select * from code where 1=1" & tj & order_by
        ' Loads only the current page, passing the row offset (page 3 starts at 50) and the page
        ' size.
        dt = data_all.GetDataTable("code", sql, (currentPage - 1) * pageSize, pageSize)
        dt_excel = data_all.GetDataTable(sql)


        ' xh numbers the rows across pages, so the first row of page 3 shows 51.
        Dim myColumn As DataColumn = New DataColumn()
        myColumn.ColumnName = "xh"
        myColumn.DataType = System.Type.GetType("System.Int64")
        myColumn.DefaultValue = 0
        dt.Columns.Add(myColumn)
        For k As Integer = 1 To dt.Rows.Count Step 1
            dt.Rows(k - 1).Item("xh") = (currentPage - 1) * pageSize + k
        Next
        DataGrid1.DataSource = dt
        ' Bind must follow each new table, because edit and delete read the current row and the
        ' row count from it.
        Bind = Me.BindingContext(dt)

        init_dg = True
    End Sub
    Private Sub departs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The category list; item 0 (no id) shows the codes of every category.
        Dim t As DataTable = data_all.GetDataTable("select id,subject from code_cata order by id")
        t.Rows.InsertAt(t.NewRow(), 0)
        cataid.DisplayMember = "subject" : cataid.ValueMember = "id" : cataid.DataSource = t
        init = False
        init = True
        ' Index 1 is the first real category; init is already True, so this change also raises
        ' SelectedValueChanged and refreshes.
        cataid.SelectedIndex = 1
        data_refresh()
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_refresh.Click
        data_refresh()
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        Dim f As codeAdd = New codeAdd()
        f.flag = "add"
        ' DBNull is checked first so the comparison with 0 never sees it; only a real category is
        ' preset in the dialog.
        If IsDBNull(cataid.SelectedValue) = False Then
            If cataid.SelectedValue <> 0 Then
                f.init_cataid = cataid.SelectedValue
            End If
        End If
        ' The grid is reloaded only when the dialog returns OK.
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            data_refresh()
        End If
    End Sub

    Private Sub bt_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_edit.Click
        ' A failure to read the current row is reported as "no row selected", including when no
        ' current row exists.
        Dim f As codeAdd
        Try
            Dim row As DataRowView
            row = Me.Bind.Current
            f = New codeAdd
            f.id = row.Item("id")
            f.flag = "mod"
        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End Try
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            data_refresh()
        End If
    End Sub

    Private Sub lk_first_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lk_first.LinkClicked
        currentPage = 1
        data_refresh()
    End Sub

    Private Sub lk_previous_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lk_previous.LinkClicked
        currentPage = currentPage - 1
        data_refresh()
    End Sub

    Private Sub lk_next_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lk_next.LinkClicked
        currentPage = currentPage + 1
        data_refresh()
    End Sub

    Private Sub lk_last_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lk_last.LinkClicked
        currentPage = totalPages
        data_refresh()
    End Sub

    Private Sub cb_page_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_page.SelectedIndexChanged
        If init And init_dg Then
            ' Page box items start at 1, so index 0 is page 1.
            currentPage = cb_page.SelectedIndex + 1
            data_refresh()
        End If

    End Sub

    Private Sub cb_page_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb_page.TextChanged

        If init And init_dg Then
            ' A typed number goes through the same clamping, so 99 shows the last page; any other
            ' text only shows a message asking for a number.
            If IsNumeric(cb_page.Text.Trim) Then
                currentPage = CInt(cb_page.Text.Trim)
                data_refresh()
            Else
                MessageBox.Show("请输入数值！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim f As codeAdd
        ' Same lookup as the edit button: the id comes from the binding manager's current row, and
        ' any failure is reported as no selection.
        Try
            Dim row As DataRowView
            row = Me.Bind.Current
            f = New codeAdd
            f.id = row.Item("id")
            f.flag = "mod"

        Catch ex As Exception
            MessageBox.Show("You did not select any rows!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End Try
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            data_refresh()
        End If
    End Sub

    Private Sub bt_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_del.Click
        Dim j As Integer
        Dim str_del As String = ""
        For j = 0 To Me.Bind.Count - 1
            If DataGrid1.IsSelected(j) = True Then
                ' Column 1 is the hidden, zero-width id column from the table style, and every row
                ' on the page is scanned.
                str_del = str_del & DataGrid1(j, 1) & ","
            End If
        Next

        ' AndAlso asks for confirmation only when at least one row was selected.
        If str_del <> "" AndAlso MessageBox.Show("是否真的要删除吗？", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            ' Drops the trailing comma: ids 7 and 9 give "7,9," and then "7,9".
            str_del = str_del.Substring(0, str_del.Length - 1)
            sql = "delete from code where id in (" & str_del & ")"
            data_all.ExecuteSql(sql)
            MessageBox.Show("删除成功！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            data_refresh()
        End If
    End Sub

    Private Sub bt_out_excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_out_excel.Click

    End Sub

    Private Sub bt_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_print.Click

    End Sub

    Private Sub bt_seek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub bt_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_search.Click
        data_refresh()
    End Sub

    Private Sub cataid_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cataid.SelectedValueChanged
        ' A category change refreshes at once and keeps the current page number, which
        ' data_refresh clamps to the new range.
        If init Then
            data_refresh()
        End If

    End Sub

    Private Sub txt_keywords_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_keywords.TextChanged
        ' Refreshes on each keystroke, so the count and the page are recomputed for every partial
        ' keyword.
        If init Then
            data_refresh()
        End If
    End Sub
End Class
