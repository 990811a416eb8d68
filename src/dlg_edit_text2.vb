''' <summary>
''' Edits one JavaScript action: TextEditorControl1 its description (item Text), TextEditorControl2
''' its value (item Tag). The caller fills both and reads them back on OK.
''' </summary>
Public Class dlg_edit_text2

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
