''' <summary>
''' Replaces text in the shared table power.dt, either in every string-typed column or only in its
''' "word" column, over the rows listed in power.flag_select_index or over all rows. OK applies each
''' checked scope and field option, counts the matching cells, shows the count and hides the dialog.
''' Cancel and the close box only hide it, so its inputs stay set for the next use.
''' </summary>
Public Class dlg_find_replace
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i, j As Integer
        Dim replace_num As Integer = 0
        ' An empty search string ends the handler before any cell is read or changed.
        If TextBox1.Text = "" Then Exit Sub
        If selected_cut.Checked = True Then
            replace_num = 0
            ' The selection is a comma-separated list of row indexes, and a lone comma counts as
            ' no selection.
            If power.flag_select_index = "," Then Exit Sub
            Dim numbers As String() = power.flag_select_index.Split(","c)
            For i = 0 To (numbers.Length - 1)
                ' Blank pieces from trailing or doubled commas are skipped, so "3,5," visits rows
                ' 3 and 5.
                If numbers(i).Trim() = "" Then Continue For
                If replace_all.Checked = True Then
                    For j = 0 To (power.dt.Columns.Count - 1)
                        ' Only columns whose data type name contains System.String are searched.
                        If power.dt.Columns(j).DataType.ToString().IndexOf("System.String") <> -1 Then
                            ' Only cells that contain the search text add to the total.
                            If power.dt.Rows(CInt(numbers(i)))(j).ToString().Contains(TextBox1.Text) Then replace_num += 1
                            power.dt.Rows(CInt(numbers(i)))(j) = power.dt.Rows(CInt(numbers(i)))(j).ToString().Replace(TextBox1.Text, TextBox2.Text)
                        End If
                    Next
                End If

                ' This check is separate from replace_all, so both can apply to the same row.
                If replace_word.Checked = True Then
                    If power.dt.Rows(CInt(numbers(i)))("word").ToString().Contains(TextBox1.Text) Then replace_num += 1
                    power.dt.Rows(CInt(numbers(i)))("word") = power.dt.Rows(CInt(numbers(i)))("word").ToString().Replace(TextBox1.Text, TextBox2.Text)
                End If
            Next
            ' The total counts cells, not occurrences: a cell "aa" searched for "a" adds 1 though
            ' both letters are replaced.
            MessageBox.Show("Find and Replace " & CStr(replace_num) & " Div!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If all_cut.Checked = True Then
            replace_num = 0
            For i = 0 To (power.dt.Rows.Count - 1)
                If replace_all.Checked = True Then
                    For j = 0 To (power.dt.Columns.Count - 1)
                        If power.dt.Columns(j).DataType.ToString().IndexOf("System.String") <> -1 Then
                            If power.dt.Rows(i)(j).ToString().Contains(TextBox1.Text) Then replace_num += 1
                            power.dt.Rows(i)(j) = power.dt.Rows(i)(j).ToString().Replace(TextBox1.Text, TextBox2.Text)
                        End If
                    Next
                End If

                If replace_word.Checked = True Then
                    If power.dt.Rows(i)("word").ToString().Contains(TextBox1.Text) Then replace_num += 1
                    power.dt.Rows(i)("word") = power.dt.Rows(i)("word").ToString().Replace(TextBox1.Text, TextBox2.Text)
                End If

            Next
            MessageBox.Show("Find and Replace " & CStr(replace_num) & " Div!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Visible = False
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Visible = False
    End Sub

    Private Sub replace_word_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles replace_word.CheckedChanged

    End Sub

    Private Sub dlg_find_replace_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close and hiding the form keeps this instance alive to be shown again.
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub dlg_find_replace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
