''' <summary>
''' A dialog that adds a row to code_cata or changes one row's subject, picking its mode from the
''' public flag field ("add" or "mod") and, for "mod", the row from id, so callers must set both
''' before the form loads. In "mod" mode, loading reads the current subject into the text box.
''' Saving trims the text, passes it through power.filterHtml and builds an insert or update,
''' closing with DialogResult.OK only when data_all.ExecuteSql reports success.
''' </summary>
Public Class code_cataAdd
    Public flag As String
    Public id As Integer

    Private sql As String
    Private dt As DataTable

    Private Sub code_cataAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If flag = "mod" Then
                sql = "select * from code_cata where id=" & id
                dt = data_all.GetDataTable(sql)
                ' Rows(0) throws when no row has this id; the Catch logs it and the box stays
                ' empty.
                subject.Text = dt.Rows(0).Item("subject")
            End If
        Catch ex As Exception
            power.WriteErr(ex, "")
        End Try
    End Sub

    Private Sub bt_cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_cancel.Click
        Me.Close()
    End Sub

    Private Sub bt_save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bt_Save.Click
        Dim t_subject As String = power.filterHtml(subject.Text.Trim)
        ' An empty value after trimming and filtering blocks saving and returns focus to the box.
        If t_subject = "" Then
            MessageBox.Show("Can not be empty!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            subject.Focus()
            Exit Sub
        End If
        Dim tsql As String
        If flag = "add" Then
            ' Doubling single quotes keeps the subject inside the SQL string literal, so O'Brien
            ' is sent as O''Brien.
            tsql = "insert into code_cata (subject) values ('" & t_subject.Replace("'", "''") & "')"
            ' When ExecuteSql returns False, the form stays open and shows no message.
            If data_all.ExecuteSql(tsql) Then
                MessageBox.Show("Added successfully!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If

        If flag = "mod" Then
            tsql = "update code_cata set subject='" & t_subject.Replace("'", "''") & "' where id=" & id
            If data_all.ExecuteSql(tsql) Then
                MessageBox.Show("Modified successfully!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

End Class
