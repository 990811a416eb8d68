''' <summary>
''' Lists rows of the code_cata table one page at a time in DataGrid1, leaving out system rows and
''' optionally filtering the subject by keyword. data_refresh rebuilds everything: it recounts the
''' matching rows, recomputes totalPages, clamps currentPage, refills the page combo and the total
''' label, loads the current page and adds a running row number. The navigation links, page combo,
''' search box, add and edit dialogs and delete each change currentPage or the data, then call
''' data_refresh. The init and init_dg flags keep the page combo's change events from starting
''' another refresh while data_refresh is refilling it.
''' </summary>
Public Class code_catas
    Dim sql, tj, order_by As String
    Dim totalNum As Integer '总记录数 
    Dim pageSize As Integer = 25 '每页多少记录 
    Dim totalPages As Integer = 0 '总页数 
    Dim currentPage As Integer = 1 '当前页 
    Dim init As Boolean
    Dim init_dg As Boolean
    ''' <summary>
    ''' Currency manager of the current page table, rebound on every refresh; edit reads the
    ''' selected row from it and delete uses its row count.
    ''' </summary>
    Dim Bind As BindingManagerBase
    Dim dt, dt_excel As DataTable

    Private Sub data_refresh()
        init_dg = False
        ' The isSystem filter is always applied; single quotes in the keyword are doubled so the
        ' SQL string literal stays closed.
        tj = " and isSystem=0"
        If txt_keywords.Text.Trim <> "" Then
            tj = tj & " and subject like '%" & txt_keywords.Text.Trim.Replace("'", "''") & "%'"
        End If
        order_by = ""

        '总记录数量
        sql = "select count(*) as num from code_cata where 1=1" & tj
        ' The count uses the same condition as the page query, so the page count matches the rows
        ' that can be shown.
        Dim dt_tmp As DataTable = data_all.GetDataTable(sql)
        totalNum = dt_tmp.Rows(0)("num")

        ' Rounds the page count up: 51 rows give 51 \ 25 + 1 = 3 pages, 50 rows give 2, and 0 rows
        ' give 0, which the next line raises to 1.
        If totalNum Mod pageSize > 0 Then '有余数 
            totalPages = totalNum \ pageSize + 1
        Else
            totalPages = totalNum \ pageSize
        End If

        If totalPages <= 0 Then totalPages = 1
        ' Clamps any page set by the links or typed into the combo, e.g. page 0 becomes 1 and page
        ' 9 of 3 becomes 3.
        If currentPage >= totalPages Then currentPage = totalPages
        If currentPage <= 1 Then currentPage = 1
        '动态添加总页数到下拉列表中 
        cb_page.Items.Clear()
        ' The combo is refilled while init_dg is False, so the change events raised by Clear, Add
        ' and SelectedIndex do not refresh again.
        For i As Integer = 1 To totalPages
            cb_page.Items.Add(i)
        Next
        '设置当前页 
        cb_page.SelectedIndex = currentPage - 1
        '总记录数／页码 
        lbl_total.Text = "共" & totalNum & "条 第" & currentPage & "/" & totalPages & "页 "

        sql = "select * from code_cata where 1=1" & tj & order_by
        ' Page 3 skips (3 - 1) * 25 = 50 rows and takes the next 25; dt_excel gets the whole
        ' unpaged result.
        dt = data_all.GetDataTable("code_cata", sql, (currentPage - 1) * pageSize, pageSize)
        dt_excel = data_all.GetDataTable(sql)

        Dim column As DataColumn = New DataColumn()
        column.ColumnName = "xh"
        column.DataType = System.Type.GetType("System.Int64")
        column.DefaultValue = 0
        dt.Columns.Add(column)

        ' xh continues across pages, so the first row of page 2 is numbered 26.
        For i As Integer = 1 To dt.Rows.Count
            dt.Rows(i - 1)("xh") = (currentPage - 1) * pageSize + i
        Next

        ' Must be rebound to the new table, or edit and delete would read rows of the previous
        ' page.
        Bind = Me.BindingContext(dt)
        DataGrid1.DataSource = dt

        init_dg = True
    End Sub

    ''' <summary>
    ''' init is set before the first refresh, so the combo handlers respond once that refresh has
    ''' set init_dg.
    ''' </summary>
    Private Sub departs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init = False
        init = True
        data_refresh()
    End Sub

    Private Sub bt_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_close.Click
        Me.Close()
    End Sub

    Private Sub bt_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_refresh.Click
        data_refresh()
    End Sub

    Private Sub bt_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add.Click
        Dim f As New code_cataAdd()
        f.flag = "add"
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            data_refresh()
        End If
    End Sub

    Private Sub bt_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_edit.Click
        Dim f As code_cataAdd
        Try
            ' Any exception here, such as no current row in an empty grid, is reported as no
            ' selection and the dialog is not opened.
            Dim row As DataRowView = Bind.Current
            f = New code_cataAdd()
            f.id = row("id")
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
        ' No lower bound is checked here; data_refresh clamps page 0 back to 1.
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

    Private Sub cb_page_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_page.SelectedIndexChanged
        If init And init_dg Then
            ' Combo items start at page 1, so index 0 is page 1.
            currentPage = cb_page.SelectedIndex + 1
            data_refresh()
        End If
    End Sub

    Private Sub cb_page_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_page.TextChanged
        If init And init_dg Then
            If IsNumeric(cb_page.Text.Trim) Then
                ' The text is converted to an Integer implicitly, and data_refresh clamps it to
                ' the valid pages.
                currentPage = cb_page.Text.Trim
                data_refresh()
            Else
                MessageBox.Show("请输入数值！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub DataGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.DoubleClick
        Dim f As code_cataAdd
        Try
            ' Same flow as the edit button: the current row's id opens the dialog in "mod" mode.
            Dim row As DataRowView = Bind.Current
            f = New code_cataAdd()
            f.id = row("id")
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
        Dim ids As String = ""
        For i As Integer = 0 To Bind.Count - 1
            '获得鼠标所选择的行  
            If DataGrid1.IsSelected(i) Then
                ' Collects the value in grid column 1 of each selected row, comma-separated, e.g.
                ' "3,8,".
                ids += DataGrid1.Item(i, 1) & ","
            End If
        Next
        ' AndAlso means the confirmation is asked only when at least one row was selected.
        If ids <> "" AndAlso MessageBox.Show("是否删除当前选择？", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            ' Drops the trailing comma, so "3,8," becomes "3,8" for the IN list.
            ids = ids.Substring(0, ids.Length - 1)
            sql = "delete from code_cata where id in (" & ids & ")"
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

    Private Sub txt_keywords_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_keywords.TextChanged
        ' Every keystroke re-queries; currentPage is kept and then clamped to the new page count.
        data_refresh()
    End Sub
End Class
