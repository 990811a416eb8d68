''' <summary>
''' Error viewer of power.WriteErr: TextBox1 holds the SQL and the exception text.
''' </summary>
Public Class dlg_error

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
