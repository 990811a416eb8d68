''' <summary>
''' Modeless status window of the text recognition: callers Show it, write Label1 and Hide it again,
''' many times over, so closing only hides it.
''' </summary>
Public Class dlg_jingdu

    Private Sub dlg_jingdu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' The callers work on in the UI thread between updates, so the new text is painted at once.
    ''' </summary>
    Private Sub Label1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
        Label1.Refresh()
    End Sub
End Class
