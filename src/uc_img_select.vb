''' <summary>
''' Image path field: the path box and a button that opens the picture chooser (power.picDialog),
''' which writes the site-relative path of the chosen picture into the box.
''' </summary>
Public Class uc_img_select
    Public Event imgSelected(ByVal sender As Object, ByVal e As EventArgs)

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
        RaiseEvent imgSelected(Me, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        power.picDialog.obj = TextBox1
        power.picDialog.flag = ""
        power.picDialog.Show()
        power.picDialog.Activate()
    End Sub
End Class
