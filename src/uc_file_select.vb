''' <summary>
''' File or link field: TextBox1 and a button that opens the site file chooser power._dlg_files on
''' it. The chooser only sets TextBox1.Text, so fileSelected comes from TextBox1.TextChanged.
''' </summary>
Public Class uc_file_select
    Public Event fileSelected(ByVal sender As Object, ByVal e As EventArgs)

    Public Overrides Property Text() As String
        Get
            Return TextBox1.Text
        End Get
        Set(ByVal value As String)
            TextBox1.Text = value
        End Set
    End Property

    ' The host's Size is kept (the designers set AutoSize with sizes of their own).
    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        Return Me.Size
    End Function

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        RaiseEvent fileSelected(Me, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        power._dlg_files.select_path = ""
        power._dlg_files.obj = TextBox1
        power._dlg_files.Show()
    End Sub
End Class
