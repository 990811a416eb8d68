''' <summary>
''' Appends the editor's text to the "word" column of every power.dt row indexed in the
''' comma-separated power.flag_select_index, confirms with dlg_tip_ok, then closes with OK; Cancel
''' closes unchanged.
''' </summary>
Public Class dlg_add_text
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A lone comma means nothing is selected, and the dialog stays open.
        If power.flag_select_index = "," Then
            Exit Sub
        End If
        For Each i As String In power.flag_select_index.Split(","c)
            ' Splitting "2,5," yields a trailing empty piece, which is skipped here.
            If i.Trim = "" Then
                Continue For
            End If
            power.dt.Rows(CInt(i))("word") = power.dt.Rows(CInt(i))("word") & TextEditorControl1.Text
        Next
        Dim tip As New dlg_tip_ok
        tip.ShowDialog()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg_add_text_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
