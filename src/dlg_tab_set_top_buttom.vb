''' <summary>
''' Dialog whose OK and Cancel buttons each set the matching DialogResult and close the form, so
''' code that showed it can read the choice.
''' </summary>
Public Class dlg_tab_set_top_buttom

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The result is set before closing so the caller sees OK, not the Cancel result a plain
        ' close would give.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
