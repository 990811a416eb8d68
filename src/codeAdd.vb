''' <summary>
''' A dialog that either adds a new row to the code table or edits an existing one, depending on
''' flag ("add" or "mod"). On load it fills the category combo from code_cata. In "add" mode it
''' preselects init_cataid when one is given; in "mod" mode it reads row id and fills the fields.
''' Save validates the fields, builds an insert or update statement, and closes with DialogResult OK
''' only when the statement succeeds. The caller must set flag, id and init_cataid before the form
''' loads.
''' </summary>
Public Class codeAdd

    ''' <summary>
    ''' With any value other than "add" or "mod", Load only fills the categories and Save writes
    ''' nothing, even after validation passes.
    ''' </summary>
    Public flag As String
    Public id As Integer
    Dim sql As String
    Dim dt As DataTable
    ''' <summary>
    ''' An empty value leaves the combo on its default first item.
    ''' </summary>
    Public init_cataid As String
    Private Sub codeAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The members are set before DataSource, so SelectedValue gives the category id rather
            ' than the subject.
            cataid.DisplayMember = "subject" : cataid.ValueMember = "id"
            cataid.DataSource = welvidor.data_all.GetDataTable("select id,subject from code_cata order by id")
            If flag = "add" And init_cataid <> "" Then
                welvidor.power.setCombox(cataid, "id", init_cataid)
            End If
            If flag = "mod" Then
                ' dt.Rows(0) expects the row to exist; if it does not, the exception goes to the
                ' Catch and the fields stay blank.
                sql = "select * from code where id=" & id
                dt = welvidor.data_all.GetDataTable(sql)
                welvidor.power.setCombox(cataid, "id", CStr(dt.Rows(0)("cataid")))
                code.Text = dt.Rows(0)("code")
                subject.Text = dt.Rows(0)("subject")
                sortid.Text = dt.Rows(0)("sortid")
            End If
        Catch ex As Exception
            welvidor.power.WriteErr(ex, "")
        End Try
    End Sub

    Private Sub bt_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cancel.Click
        Me.Close()
    End Sub

    Private Sub bt_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Save.Click
        Dim cata_id As String = ""
        ' A DBNull selection leaves cata_id empty, so the empty check below rejects it.
        If Not IsDBNull(cataid.SelectedValue) Then
            cata_id = cataid.SelectedValue
        End If
        Dim code_ As String = power.filterHtml(code.Text.Trim)

        Dim subject_ As String = power.filterHtml(subject.Text.Trim)
        Dim sortid_ As String = power.filterHtml(sortid.Text.Trim)
        ' The checks run in field order and stop at the first failure, focusing the control that
        ' failed.
        If cata_id = "" Then
            MessageBox.Show("类型不能为空!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cataid.Focus()
            Exit Sub
        End If
        If Not IsNumeric(cata_id) Then
            MessageBox.Show("类型只能输入数值!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cataid.Focus()
            Exit Sub
        End If
        If code_ = "" Then
            MessageBox.Show("代码不能为空!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            code.Focus()
            Exit Sub
        End If
        If subject_ = "" Then
            MessageBox.Show("说明不能为空!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            subject.Focus()
            Exit Sub
        End If
        If sortid_ = "" Then
            MessageBox.Show("排序不能为空!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sortid.Focus()
            Exit Sub
        End If
        If Not IsNumeric(sortid_) Then
            MessageBox.Show("排序只能输入数值!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sortid.Focus()
            Exit Sub
        End If
        ' For example, "007.50" becomes 7.5 and then "7.5"; invariant culture always gives a "."
        ' decimal separator in the SQL, whatever the locale.
        sortid_ = CDbl(sortid_).ToString("R", Globalization.CultureInfo.InvariantCulture)
        Dim sql As String
        If flag = "add" Then
            ' Doubling single quotes keeps the text inside the SQL string literals, while cata_id
            ' and sortid_ go in unquoted as numbers already checked.
            sql = "insert into code (cataid,code,subject,sortid) values (" & cata_id & ",'" & code_.Replace("'", "''") & "','" & subject_.Replace("'", "''") & "'," & sortid_ & ")"
            ' If ExecuteSql does not return True, the form stays open with the input kept.
            If data_all.ExecuteSql(sql) Then
                MessageBox.Show("添加成功!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
        If flag = "mod" Then
            ' Uses the same quoting as the insert and targets the row that Load read by id.
            sql = "update code set cataid=" + cata_id + ",code='" + code_.Replace("'", "''") + "',subject='" + subject_.Replace("'", "''") + "',sortid=" + sortid_ + " where id=" & CStr(id)
            If data_all.ExecuteSql(sql) Then

                MessageBox.Show("修改成功!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
End Class
