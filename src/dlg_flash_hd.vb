''' <summary>
''' Shows picture files as checkbox-captioned thumbnail tiles in Panel1 and passes the list to and
''' from the caller through the comma-separated filenames field. Load builds tiles from filenames,
''' Button1 adds one picked file, Button2 deletes checked tiles and re-lays out the rest, and OK
''' rebuilds filenames from the tile captions in panel order. pic_left and pic_top hold the next
''' free slot and are shared by every handler that places tiles. Every control in Panel1 is assumed
''' to be a uc_pic_list.
''' </summary>
Public Class dlg_flash_hd
    Dim pic_left As Integer
    Dim pic_top As Integer
    ''' <summary>
    ''' Set before the dialog is shown and read back after OK; empty entries are skipped on load.
    ''' </summary>
    Public filenames As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        filenames = ""
        For i As Integer = 0 To Panel1.Controls.Count - 1
            Dim uc_pic As uc_pic_list = Panel1.Controls(i)
            ' Each entry gets a leading comma, so tiles a.jpg and b.jpg give ",a.jpg,b.jpg"; Load
            ' then skips the empty first entry.
            filenames = filenames + "," + uc_pic.CheckBox1.Text
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The file is read into memory and closed before decoding, so it is not held open. The
            ' MemoryStream is kept because Image.FromStream needs its stream for as long as the
            ' image lives.
            Dim fs As IO.FileStream = New IO.FileStream(OpenFileDialog1.FileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim mylen As Integer = CType(fs.Length, Integer)
            Dim myData As [Byte]() = New [Byte](mylen - 1) {}
            fs.Read(myData, 0, mylen)
            fs.Close()
            Dim abt() As Byte = myData
            Dim MS As IO.MemoryStream = New IO.MemoryStream(abt)
            Dim img As Image = Image.FromStream(MS)

            Dim uc_pic As uc_pic_list = New uc_pic_list
            uc_pic.PictureBox1.Image = img
            uc_pic.CheckBox1.Text = OpenFileDialog1.FileName
            Panel1.Controls.Add(uc_pic)
            ' With a 300-pixel panel and 100-pixel tiles, the first two tiles go at x 0 and 110.
            ' For the third, 220+100 exceeds 300, so it wraps to x 0 on a row one tile height plus
            ' 10 lower.
            If pic_left + uc_pic.Width > Panel1.Width Then
                pic_left = 0
                pic_top = pic_top + uc_pic.Height + 10
            End If
            ' AutoScrollPosition is zero or negative, so adding it maps the logical slot to the
            ' scrolled client position.
            uc_pic.Left = pic_left + Panel1.AutoScrollPosition.X
            uc_pic.Top = pic_top + Panel1.AutoScrollPosition.Y
            pic_left = pic_left + uc_pic.Width + 10

        End If
    End Sub

    Private Sub dlg_flash_hd_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        pic_left = 0
        pic_top = 0
        If filenames <> "" Then
            Dim arrs() As String = filenames.Split(",")
            For i As Integer = 0 To arrs.Length - 1
                If arrs(i) <> "" Then
                    Dim uc_pic As uc_pic_list = New uc_pic_list
                    ' A missing file still gets a tile, just without an image, so its path is kept
                    ' in filenames on OK.
                    If IO.File.Exists(arrs(i)) Then
                    Dim fs As IO.FileStream = New IO.FileStream(arrs(i), IO.FileMode.Open, IO.FileAccess.Read)
                    Dim mylen As Integer = CType(fs.Length, Integer)
                    Dim myData As [Byte]() = New [Byte](mylen - 1) {}
                    fs.Read(myData, 0, mylen)
                    fs.Close()
                    Dim abt() As Byte = myData
                    Dim MS As IO.MemoryStream = New IO.MemoryStream(abt)
                    Dim img As Image = Image.FromStream(MS)
                    uc_pic.PictureBox1.Image = img
                    End If
                    uc_pic.CheckBox1.Text = arrs(i)
                    Panel1.Controls.Add(uc_pic)
                    If pic_left + uc_pic.Width > Panel1.Width Then
                        pic_left = 0
                        pic_top = pic_top + uc_pic.Height + 10
                    End If
                    uc_pic.Left = pic_left
                    uc_pic.Top = pic_top
                    pic_left = pic_left + uc_pic.Width + 10
                End If
            Next
        End If
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        pic_left = 0
        pic_top = 0
        Dim boo As Boolean = True
        ' Each pass removes one checked tile and then rescans from the start, because RemoveAt
        ' shifts later indices. The loop ends after a pass that finds no checked tile.
        While boo = True
            boo = False

            For i As Integer = 0 To Panel1.Controls.Count - 1
                Dim uc_pic As uc_pic_list = Panel1.Controls(i)
                If uc_pic.CheckBox1.Checked = True Then
                    boo = True
                    Panel1.Controls.RemoveAt(i)
                    Dim old_img As Image = uc_pic.PictureBox1.Image
                    uc_pic.Dispose()
                    If old_img IsNot Nothing Then old_img.Dispose()
                    Exit For
                End If
            Next
        End While
        ' The remaining tiles are placed again from the origin in panel order, which closes the
        ' gaps left by removed tiles.
        For i As Integer = 0 To Panel1.Controls.Count - 1
            Dim uc_pic As uc_pic_list = Panel1.Controls(i)
            If pic_left + uc_pic.Width > Panel1.Width Then
                pic_left = 0
                pic_top = pic_top + uc_pic.Height + 10
            End If
            uc_pic.Left = pic_left + Panel1.AutoScrollPosition.X
            uc_pic.Top = pic_top + Panel1.AutoScrollPosition.Y
            pic_left = pic_left + uc_pic.Width + 10
        Next
    End Sub

    Private Sub TabPage1常规_Click(sender As System.Object, e As System.EventArgs) Handles TabPage1常规.Click

    End Sub
End Class
