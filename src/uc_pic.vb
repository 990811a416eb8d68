''' <summary>
''' Thumbnail of one picture in dlg_pic_select. RadioButton1 and PictureBox1 carry the full path
''' in Tag; selectedChange is raised, with RadioButton1 as sender, when the radio button is checked.
''' </summary>
Public Class uc_pic
    Public filename As String = ""
    Public Event selectedChange(ByVal sender As Object, ByVal e As EventArgs)

    ' The bytes are read into memory first, so the picture file is not kept open.
    Public Sub loadPic(ByVal fullPath As String, ByVal name As String)
        filename = fullPath
        RadioButton1.Text = name
        RadioButton1.Tag = fullPath
        PictureBox1.Tag = fullPath
        ToolTip1.SetToolTip(PictureBox1, name)
        Try
            PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(fullPath)))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then RaiseEvent selectedChange(RadioButton1, e)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox1.Click
        RadioButton1.Checked = True
    End Sub
End Class
