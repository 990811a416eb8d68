''' <summary>Picture jobs of the canvas and the slice menu: PSD import and text recognition.</summary>
Public Class PictureTests
    ' A 2 x 1 RGB PSD (8 bits, raw image data): a red and a blue pixel.
    Private Shared Function TinyPsd() As String
        ' The file is written to a fixed temp path and replaced on every call.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "tiny.psd")
        Using w As New IO.BinaryWriter(IO.File.Create(path))
            ' be writes the low n bytes of v with the most significant byte first. For example,
            ' be(2, 4) writes 0, 0, 0, 2 by shifting right by 24, 16, 8 and 0 bits and masking
            ' each result to one byte.
            Dim be = Sub(v As Integer, n As Integer)
                         For k As Integer = n - 1 To 0 Step -1 : w.Write(CByte((v >> (8 * k)) And 255)) : Next
                     End Sub
            ' The order of these writes is the file's layout, so moving any of them changes what
            ' the reader sees.
            w.Write(Text.Encoding.ASCII.GetBytes("8BPS")) : be(1, 2) : w.Write(New Byte(5) {})
            be(3, 2) : be(1, 4) : be(2, 4) : be(8, 2) : be(3, 2)
            be(0, 4) : be(0, 4) : be(0, 4)
            be(0, 2)
            w.Write(New Byte() {255, 0, 0, 0, 0, 255})
        End Using
        Return path
    End Function

    <Fact>
    Public Sub Psd_picture_is_brought_into_the_canvas()
        Dim cut1 = DivEdit().Ctl_cut1
        Command(MainWindow(), "File", "New")
        ' import_pic reports success as a Boolean, and here it must be True for the PSD.
        Assert.True(cut1.import_pic(TinyPsd(), cut1))
        Dim b As New Bitmap(power.newImage)
        Assert.Equal(2, b.Width)
        ' The colours are compared by ToArgb, because Color equality also compares names and a
        ' named colour would not equal one built from numbers.
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, b.GetPixel(0, 0).ToArgb)
        Assert.Equal(Color.FromArgb(0, 0, 255).ToArgb, b.GetPixel(1, 0).ToArgb)
    End Sub

    <Fact>
    Public Sub Text_of_a_slice_is_recognised_into_its_word()
        Dim pic As String = IO.Path.Combine(IO.Path.GetTempPath(), "text.png")
        ' Text drawn with one bit per pixel and grid fitting has hard black edges on white, with
        ' no grey smoothing around the letters.
        Using b As New Bitmap(400, 100), g As Graphics = Graphics.FromImage(b), f As New Font(FontFamily.GenericSansSerif, 36)
            g.Clear(Color.White)
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString("WELCOME 2026", f, Brushes.Black, 10, 20)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Command(MainWindow(), "File", "New")
        DivEdit().Ctl_cut1.import_pic(pic, DivEdit().Ctl_cut1)
        ' The slice is given the picture's full 400 × 100 size at cut1._x, cut1._y, so the whole
        ' drawn text lies inside it.
        power.add(DivEdit().Ctl_cut1, DivEdit().Ctl_cut1._x, DivEdit().Ctl_cut1._y, 400, 100, "0", "", "")
        DivEdit().refresh_tree()
        SelectRow(0)
        WithDialogs(Sub() DivEdit().文字识别ToolStripMenuItem.PerformClick(), Sub(f) Click(f, "OK"))
        Assert.Contains("WELCOME 2026", power.dt.Rows(0)("word").ToString)
    End Sub

    ''' <summary>The canvas's Export with one slice selected, saved under a .png name while Options says JPG.</summary>
    <Fact>
    Public Sub One_slice_exports_as_png_under_the_jpg_setting()
        Dim cut1 = DivEdit().Ctl_cut1
        Command(MainWindow(), "File", "New")
        cut1.import_pic(TinyPsd(), cut1)
        power.add(cut1, cut1._x, cut1._y, 2, 1, "0", "", "")
        DivEdit().refresh_tree()
        SelectRow(0)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "one_slice.png")
        ' An earlier run's file is removed first, so the Bitmap below can only read what this
        ' export writes. File.Delete does nothing when the file is missing.
        IO.File.Delete(file)
        Dim format As String = cut.out_format
        ' With "jpg" set, the exact red check on the first pixel shows the file was written
        ' losslessly under its .png name, because JPEG would alter pixel values.
        cut.out_format = "jpg"
        WithDialogs(Sub() cut1.ToolStripButton3.PerformClick(), Sub(f) ChooseFile(f, file))
        ' The format is put back right after the export, before the file is read and checked.
        cut.out_format = format
        Using b As New Bitmap(file)
            Assert.Equal(2, b.Width)
            Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb, b.GetPixel(0, 0).ToArgb)
        End Using
    End Sub
End Class
