''' <summary>
''' Modal dialog whose OK button closes it with a DialogResult of OK, so the caller can test that
''' result.
''' </summary>
Public Class dlg_Paste

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlg_Paste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
