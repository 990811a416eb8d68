''' <summary>
''' "Done" notice. Callers show it both modeless (Show) and modal (ShowDialog).
''' </summary>
Public Class dlg_tip_ok

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
