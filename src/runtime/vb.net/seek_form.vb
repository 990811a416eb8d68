Public Class seek_{tablename}

    Public tj As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btn_ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        tj = ""
{data}
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
