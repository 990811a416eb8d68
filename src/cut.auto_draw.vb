' Cuts a page image into rectangular regions wherever ink, meaning any pixel that is not pure
' white, is separated by blank rows or columns. Each region is registered through power.add, read
' back from power.dt by the id in the second '|' field of the returned string, and cropped out of
' old_bmp with the stored x, y, w and h. autoDraw1 reads pixels itself and can recurse on each
' saved crop. autoDraw2 and add_div call each other, each band becoming a black-and-white crop
' that autoDraw2 splits again. autoDrawSubDiv registers three stacked regions tagged with
' background flags.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports ICSharpCode.TextEditor
Imports ICSharpCode.TextEditor.Document
Imports ICSharpCode.TextEditor.Actions
Imports System.ComponentModel
Imports System.Math
Partial Public Module cut

    ''' <summary>
    ''' 自动划分
    ''' </summary>
    Public Sub autoDraw1(ByVal Ctl_cut1 As ctl_cut, ByVal old_bmp As Bitmap, ByVal bmp As Bitmap, ByVal old_x As Integer, ByVal old_y As Integer, ByVal is_Nested As Boolean)

        ' Splits bmp first into horizontal bands and, only if none was made, into vertical bands,
        ' where ink is any pixel whose B+G+R sum is below 765. Offsets inside bmp are shifted by
        ' old_x/old_y and by Ctl_cut1._x/_y before registering. x_min starts at the width so that
        ' any ink column is smaller.
        Dim x_min As Integer = bmp.Width
        Dim x_max As Integer = 0
        Dim y_min As Integer = 0
        Dim y_max As Integer = 0
        Dim is_colorExists As Boolean = False
        Dim is_draw As Boolean = False
        Dim is_y_min As Boolean = False
        Dim is_y_min_Exists As Boolean = False
        ' Locking as 24bpp RGB gives three bytes per pixel, stored blue, green, red, whatever
        ' bmp's own format is. The whole buffer, row padding included, is copied out so the bitmap
        ' can be unlocked before the slow scan.
        Dim re1 As Rectangle = New Rectangle(0, 0, bmp.Width, bmp.Height)
        Dim bmpData As BitmapData = bmp.LockBits(re1, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        Dim ptr1 As IntPtr = bmpData.Scan0
        Dim bytes As Integer = (Math.Abs(bmpData.Stride) * bmp.Height)
        Dim rgbValues(bytes - 1) As Byte
        Marshal.Copy(ptr1, rgbValues, 0, bytes)
        Dim integral_sum As Integer = 0
        Dim r As Int16
        Dim g As Int16
        Dim b As Int16
        ' The brightness table has one Int16 column per pixel column and one row per pixel row.
        ' Each cell holds B+G+R in the range 0 to 765, and 765 only for pure white. Every cell is
        ' written, so the default of 255 is never read.
        Dim bm_rows As New DataTable
        For i = 0 To bmpData.Width - 1
            Dim col1 As DataColumn = New DataColumn
            col1.ColumnName = "pic_col_" & i
            col1.DataType = System.Type.GetType("System.Int16")
            col1.DefaultValue = 255
            bm_rows.Columns.Add(col1)
        Next
        Dim bm_cols As Integer = 0
        Dim t1 As DateTime = Now
        For bm_rows_index = 0 To bmpData.Height - 1
            bm_cols = 0
            Dim dr1 As DataRow = bm_rows.NewRow
            ' The loop counter steps over byte offsets only to run Width times. integral_sum is
            ' the real buffer index and bm_cols the pixel column.
            For bm_cols_index = 0 To bmpData.Width * 3 - 1 Step 3
                b = rgbValues(integral_sum)
                g = rgbValues(integral_sum + 1)
                r = rgbValues(integral_sum + 2)
                dr1(bm_cols) = b + g + r
                bm_cols += 1
                integral_sum += 3
            Next
            bm_rows.Rows.Add(dr1)
            ' Skips the row padding so the next row starts at a multiple of Stride. For example,
            ' width 5 uses 15 bytes, so with Stride 16 one byte is skipped.
            integral_sum += bmpData.Stride - (bmpData.Width * 3)
        Next
        bmp.UnlockBits(bmpData)
        Dim is_hengxiang_exists As Boolean = False
        Dim is_colorExists_hengxiang As Boolean = False
        Dim is_colorExists_hengxiang_first As Boolean = False
        ' Row pass: the first ink pixel after a reset opens a region and sets x_min and y_min.
        ' Later ink widens x_min, x_max and y_max. is_colorExists_hengxiang records whether the
        ' current row has any ink.
        For bm_rows_index = 0 To bm_rows.Rows.Count - 1
            is_colorExists_hengxiang = False
            For bm_cols_index = 0 To bm_rows.Columns.Count - 1
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then
                    is_colorExists_hengxiang = True
                End If
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 AndAlso Not is_colorExists_hengxiang_first Then
                    x_min = bm_cols_index
                    y_min = bm_rows_index
                    is_colorExists_hengxiang_first = True
                End If
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_cols_index < x_min Then
                    x_min = bm_cols_index
                End If
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_cols_index > x_max Then
                    x_max = bm_cols_index
                End If
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_rows_index < y_min Then
                    y_min = bm_rows_index
                End If
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_rows_index > y_max Then
                    y_max = bm_rows_index
                End If
            Next
            ' A region closes on the first blank row after it opens, or on the last row if that
            ' row has ink. It is kept only if it is not the whole of bmp and is wider and taller
            ' than one pixel. If kept, recursion on the crop cannot repeat the same rectangle
            ' forever. Example: on a 100x50 image, ink in rows 5 to 9 and columns 10 to 39 closes
            ' at row 10 as x 10, y 5, w 30, h 5. A rejected region stays open and merges with the
            ' next band.
            If ((Not is_colorExists_hengxiang And is_colorExists_hengxiang_first) Or (is_colorExists_hengxiang And bm_rows_index = bm_rows.Rows.Count - 1)) AndAlso ((Not ((x_max + 1 - x_min) = bmp.Width) Or Not ((y_max + 1 - y_min) = bmp.Height)) And (x_max + 1 - x_min > 1) And (y_max + 1 - y_min > 1)) Then
                ' The position passed is the offset in bmp plus old_x/old_y plus Ctl_cut1._x/_y.
                ' The id returned in the second '|' field selects the stored row in power.dt.
                Dim id_new As String = power.add(Ctl_cut1, x_min + old_x + Ctl_cut1._x, y_min + old_y + Ctl_cut1._y, x_max + 1 - x_min, y_max + 1 - y_min, False, "", "")
                Dim id_new_arr() As String = id_new.Split("|"c)
                Dim dt As DataTable = GetDataTableFromDataTable(power.dt, "id=" & id_new_arr(1), "")

                Dim Bitmap1 As Bitmap = New Bitmap(x_max + 1 - x_min, y_max + 1 - y_min)
                Dim g1 As Graphics = Graphics.FromImage(Bitmap1)
                Dim re1_1 As Rectangle = New Rectangle(0, 0, x_max + 1 - x_min, y_max + 1 - y_min)
                ' The source rectangle in old_bmp comes from the row power.add stored, not from
                ' the local offsets. So the crop matches whatever position was actually
                ' registered.
                Dim re1_2 As Rectangle = New Rectangle(dt.Rows(0)("x"), dt.Rows(0)("y"), dt.Rows(0)("w"), dt.Rows(0)("h"))
                g1.DrawImage(old_bmp, re1_1, re1_2, GraphicsUnit.Pixel)

                Dim Bitmap2 As New Bitmap(Bitmap1.Width, Bitmap1.Height)
                Bitmap2 = CType(Bitmap1.Clone, Bitmap)

                ' Now.Ticks makes the file name under the startup folder. The path goes through
                ' os_path before saving.
                Dim img_path_new As String = Application.StartupPath & "\" & Now.Ticks & ".tif"
                Bitmap2.Save(os_path(img_path_new))
                ' With is_Nested, the crop is split again using its stored x and y as the new
                ' origin. The whole nested split finishes before this row scan goes on.
                If is_Nested Then autoDraw1(Ctl_cut1, old_bmp, Bitmap2, dt.Rows(0)("x"), dt.Rows(0)("y"), is_Nested)
                ' Setting this flag stops the column pass below for this bmp.
                is_hengxiang_exists = True

                ' Only the x bounds and the open flag are reset. y_min is set again by the next
                ' opening pixel, and y_max only grows, so later rows overwrite it.
                x_min = bmp.Width

                x_max = 0

                is_colorExists_hengxiang_first = False
                is_y_min = False
            End If
        Next
        x_min = bmp.Width
        x_max = 0
        y_min = 0
        y_max = 0
        Dim max_count As Integer = 0
        Dim refresh = False

        ' The column pass runs only when no row band was kept, for example when ink fills one band
        ' spanning the image's full height.
        If Not is_hengxiang_exists Then

            ' Column pass: the same bounds logic, scanning each column top to bottom and moving
            ' left to right.
            For bm_cols_index = 0 To bm_rows.Columns.Count - 1
                is_colorExists_hengxiang = False
                For bm_rows_index = 0 To bm_rows.Rows.Count - 1
                    If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then
                        is_colorExists_hengxiang = True
                    End If
                    If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 AndAlso Not is_colorExists_hengxiang_first Then
                        x_min = bm_cols_index
                        y_min = bm_rows_index
                        ' max_count holds the first column of the most recent run of ink inside
                        ' the open group. Its width is measured below.
                        max_count = x_min
                        is_colorExists_hengxiang_first = True
                    End If
                    If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_cols_index <= x_min Then
                        x_min = bm_cols_index
                    End If
                    If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_cols_index >= x_max Then
                        x_max = bm_cols_index
                    End If
                    If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_rows_index < y_min Then
                        y_min = bm_rows_index
                    End If
                    If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And bm_rows_index > y_max Then
                        y_max = bm_rows_index
                    End If
                    ' After a gap is allowed to merge, the first ink pixel seen sets max_count to
                    ' the column where the new run starts.
                    If refresh And bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then
                        max_count = bm_cols_index
                        refresh = False
                    End If
                Next
                ' A group closes on a blank column after it opens, or on the last column when that
                ' column has ink. A blank last column also takes the first branch below.
                If ((Not is_colorExists_hengxiang And is_colorExists_hengxiang_first) Or (is_colorExists_hengxiang And bm_cols_index = bm_rows.Columns.Count - 1)) Then
                    If bm_cols_index = bm_rows.Columns.Count - 1 Then
                        ' On the last column the same tests as the row pass apply: not the whole
                        ' bmp, and more than one pixel in each direction.
                        If ((Not (x_max + 1 - x_min = bmp.Width) Or Not (y_max + 1 - y_min = bmp.Height)) And (x_max + 1 - x_min > 1) And (y_max + 1 - y_min > 1)) Then
                            Dim id_new As String = power.add(Ctl_cut1, x_min + old_x + Ctl_cut1._x, y_min + old_y + Ctl_cut1._y, x_max + 1 - x_min, y_max + 1 - y_min, False, "", "")
                            Dim id_new_arr() As String = id_new.Split("|"c)
                            Dim dt As DataTable = GetDataTableFromDataTable(power.dt, "id=" & id_new_arr(1), "")

                            Dim Bitmap1 As Bitmap = New Bitmap(x_max + 1 - x_min, y_max + 1 - y_min)
                            Dim g1 As Graphics = Graphics.FromImage(Bitmap1)
                            Dim re1_1 As Rectangle = New Rectangle(0, 0, x_max + 1 - x_min, y_max + 1 - y_min)
                            Dim re1_2 As Rectangle = New Rectangle(dt.Rows(0)("x"), dt.Rows(0)("y"), dt.Rows(0)("w"), dt.Rows(0)("h"))
                            g1.DrawImage(old_bmp, re1_1, re1_2, GraphicsUnit.Pixel)

                            Dim Bitmap2 As New Bitmap(Bitmap1.Width, Bitmap1.Height)
                            Bitmap2 = CType(Bitmap1.Clone, Bitmap)

                            Dim img_path_new As String = Application.StartupPath & "\" & Now.Ticks & ".tif"
                            Bitmap2.Save(os_path(img_path_new))
                            If is_Nested Then autoDraw1(Ctl_cut1, old_bmp, Bitmap2, dt.Rows(0)("x"), dt.Rows(0)("y"), is_Nested)

                            is_hengxiang_exists = True
                            x_min = bmp.Width

                            x_max = 0
                            y_min = 0
                            y_max = 0
                            is_colorExists_hengxiang_first = False
                            is_y_min = False
                        End If

                    Else

                        ' w2 is the width of the latest run and c1 is how many columns past its
                        ' end the scan is. Runs narrower than 15 columns stay open for up to 9
                        ' blank columns, so they merge with a run that starts within that gap.
                        ' Example: an 8-column run with a 3-column gap joins the next run. A
                        ' 20-column run closes at its first blank column.
                        Dim w1 As Integer = x_max + 1 - x_min
                        Dim h1 As Integer = y_max + 1 - y_min
                        Dim w2 As Integer = x_max + 1 - max_count
                        Dim c1 As Integer = bm_cols_index - x_max
                        If w2 < 15 And c1 < 10 Then
                            refresh = True
                        Else
                            refresh = False
                        End If
                        If refresh Then Continue For
                        ' This branch only rejects a group that covers the whole bmp. It has no
                        ' one-pixel size test.
                        If ((Not (w1 = bmp.Width) Or Not (h1 = bmp.Height))) Then


                            Dim id_new As String = power.add(Ctl_cut1, x_min + old_x + Ctl_cut1._x, y_min + old_y + Ctl_cut1._y, x_max + 1 - x_min, y_max + 1 - y_min, False, "", "")
                            Dim id_new_arr() As String = id_new.Split("|"c)
                            Dim dt As DataTable = GetDataTableFromDataTable(power.dt, "id=" & id_new_arr(1), "")

                            Dim Bitmap1 As Bitmap = New Bitmap(x_max + 1 - x_min, y_max + 1 - y_min)
                            Dim g1 As Graphics = Graphics.FromImage(Bitmap1)
                            Dim re1_1 As Rectangle = New Rectangle(0, 0, x_max + 1 - x_min, y_max + 1 - y_min)
                            Dim re1_2 As Rectangle = New Rectangle(dt.Rows(0)("x"), dt.Rows(0)("y"), dt.Rows(0)("w"), dt.Rows(0)("h"))
                            g1.DrawImage(old_bmp, re1_1, re1_2, GraphicsUnit.Pixel)

                            Dim Bitmap2 As New Bitmap(Bitmap1.Width, Bitmap1.Height)
                            Bitmap2 = CType(Bitmap1.Clone, Bitmap)

                            Dim img_path_new As String = Application.StartupPath & "\" & Now.Ticks & ".tif"
                            Bitmap2.Save(os_path(img_path_new))
                            If is_Nested Then autoDraw1(Ctl_cut1, old_bmp, Bitmap2, dt.Rows(0)("x"), dt.Rows(0)("y"), is_Nested)

                            is_hengxiang_exists = True
                            x_min = bmp.Width

                            x_max = 0
                            y_min = 0
                            y_max = 0
                            is_colorExists_hengxiang_first = False
                            is_y_min = False
                            refresh = False
                        End If
                    End If
                End If
            Next
        End If
        Dim t2 As DateTime = Now
        Dim span As System.TimeSpan = t2.Subtract(t1)
    End Sub
    ''' <summary>
    ''' Splits bmp into bands using pic_Distinguish's per-row and per-column flags, trying rows
    ''' first and columns only if no row band was made. Each band goes to add_div, which crops it
    ''' and calls this method again on the crop. Recursion ends when a piece yields no band.
    ''' </summary>
    Public Sub autoDraw2(ByVal Ctl_cut1 As ctl_cut, ByVal old_bmp As Bitmap, ByVal bmp As Bitmap, ByVal old_x As Integer, ByVal old_y As Integer)
        Dim is_draw_hengxiang As Boolean
        Dim is_draw_shuxiang As Boolean
        Dim hang_start As Boolean = False
        Dim shu_start As Boolean = False
        Dim i As Integer

        ' bmp must be set before init, because the flag arrays read below come from init.
        Dim pic_Dis_handel1 As New pic_Distinguish
        pic_Dis_handel1.bmp = bmp
        pic_Dis_handel1.init()

        Dim p1, p2 As Point
        Dim a1 As Boolean = False
        Dim hang1 As Boolean = False
        Dim v1 As Boolean = False
        Dim hang_exists As Boolean = False
        Dim is_break As Boolean


        Dim hang_first As Boolean = False
        Dim hang_second As Boolean = False
        hang_first = False
        hang_second = False
        is_draw_hengxiang = False
        Dim is_continue As Boolean = True
        ' Skips the row pass when no row is flagged 1, since then no row band can close; the
        ' column pass below still splits such an image.
        For i = 0 To pic_Dis_handel1.white_rows.Length - 1
            If pic_Dis_handel1.white_rows(i) = 1 Then

                is_continue = False
            End If
        Next
        If Not is_continue Then
            For i = 0 To pic_Dis_handel1.white_rows.Length - 1
                ' A band opens at the first row flagged 0, with p1.X set to the first column
                ' flagged 0 (0 if none). It closes at the next row flagged 1, or after the last
                ' row, with p2.X set one past the last column flagged 0 (the width if none). A
                ' closing row flagged 1 is left out of the height.
                If pic_Dis_handel1.white_rows(i) = 0 And Not hang_first Then
                    hang_first = True
                    p1.Y = i
                    is_break = False
                    For indx = 0 To pic_Dis_handel1.white_columns.Length - 1
                        If pic_Dis_handel1.white_columns(indx) = 0 Then
                            p1.X = indx
                            is_break = True
                            Exit For
                        End If
                    Next
                    If Not is_break Then p1.X = 0
                End If
                ' When the first row flagged 0 is also the last row, the band opens and closes in
                ' the same pass with height 1, as p2.Y is i+1.
                If hang_first And Not hang_second AndAlso (pic_Dis_handel1.white_rows(i) = 1 OrElse i = pic_Dis_handel1.white_rows.Length - 1) Then
                    hang_second = True
                    p2.Y = If(pic_Dis_handel1.white_rows(i) = 1, i, i + 1)
                    is_break = False
                    For indx_2 = pic_Dis_handel1.white_columns.Length - 1 To 0 Step -1
                        If pic_Dis_handel1.white_columns(indx_2) = 0 Then
                            p2.X = indx_2 + 1
                            is_break = True
                            Exit For
                        End If
                    Next
                    If Not is_break Then p2.X = bmp.Width
                End If

                If hang_first And hang_second Then

                    ' p1 and p2 are offsets in bmp, with p2 exclusive. The X extent comes from the
                    ' whole image's column flags, so every row band has the same left and right
                    ' edges.
                    add_div(p1, p2, Ctl_cut1, old_bmp, bmp, old_x, old_y, True)

                    ' Any row band made here skips the column pass.
                    is_draw_hengxiang = True
                    hang_first = False
                    hang_second = False
                End If
            Next
        End If
        Dim p1_1, p2_1, p1_2, p2_2, p1_3, p2_3 As Point
        p1_1.X = 0
        p1_1.Y = 0
        p2_1.X = 0
        p2_1.Y = 0
        p1_2.X = 0
        p1_2.Y = 0
        p1_3.X = 0
        p1_3.Y = 0
        p2_3.X = 0
        p2_3.Y = 0

        hang_first = False
        hang_second = False
        v1 = False


        ' The column pass mirrors the row pass, with p1_1.Y and p2_1.Y taken from the whole
        ' image's row flags.
        If Not is_draw_hengxiang Then
            is_continue = True
            For i = 0 To pic_Dis_handel1.white_columns.Length - 1
                If pic_Dis_handel1.white_columns(i) = 1 Then
                    is_continue = False
                End If
            Next
            ' With no column flagged 1 there is no place to split, so the method ends without
            ' registering anything.
            If is_continue Then Return
            ' States: hang_first means a run is open. hang_second means it hit a column flagged 1,
            ' which is excluded from the width. v1 means the next column flagged 0 was found, with
            ' its index in p1_2.X. The decision to cut or merge is made on the column after v1 is
            ' set.
            For i = 0 To pic_Dis_handel1.white_columns.Length - 1
                If pic_Dis_handel1.white_columns(i) = 0 And Not hang_first Then
                    hang_first = True
                    p1_1.X = i
                    is_break = False
                    For indx = 0 To pic_Dis_handel1.white_rows.Length - 1
                        If pic_Dis_handel1.white_rows(indx) = 0 Then

                            p1_1.Y = indx
                            is_break = True
                            Exit For
                        End If
                    Next
                    If Not is_break Then p1_1.Y = 0
                ElseIf hang_first And Not hang_second AndAlso pic_Dis_handel1.white_columns(i) = 1 Then
                    hang_second = True
                    p2_1.X = i
                    is_break = False
                    For indx_2 = pic_Dis_handel1.white_rows.Length - 1 To 0 Step -1
                        If pic_Dis_handel1.white_rows(indx_2) = 0 Then

                            p2_1.Y = indx_2 + 1
                            is_break = True
                            Exit For
                        End If
                    Next
                    If Not is_break Then p2_1.Y = bmp.Height
                ElseIf hang_first And hang_second And Not v1 AndAlso pic_Dis_handel1.white_columns(i) = 0 Then
                    v1 = True
                    p1_2.X = i
                ElseIf hang_first And hang_second And v1 Then
                    ' Example: columns 0 to 19 are flagged 0, 20 to 34 flagged 1, and 35 on
                    ' flagged 0. p2_1.X is 20 and p1_2.X is 35, and a gap of 15 emits a region 20
                    ' wide. A gap of 10 or less clears hang_second, so the run continues to the
                    ' next closing column.
                    If p1_2.X - p2_1.X > 10 Then

                        add_div(p1_1, p2_1, Ctl_cut1, old_bmp, bmp, old_x, old_y, True)

                        hang_first = False
                        hang_second = False
                        v1 = False
                    Else
                        hang_second = False
                        v1 = False
                    End If
                ElseIf i = pic_Dis_handel1.white_columns.Length - 1 Then
                    ' A run still open at the last column is closed with p2_1.X = i, so the last
                    ' column is not inside the width.
                    If hang_first Then
                        '如果开启
                        '关闭
                        p2_1.X = i
                        a1 = False
                        For indx_2 = pic_Dis_handel1.white_rows.Length - 1 To 0 Step -1
                            If pic_Dis_handel1.white_rows(indx_2) = 0 Then
                                p2_1.Y = indx_2 + 1
                                a1 = True
                                Exit For
                            End If
                        Next
                        If Not a1 Then p2_1.Y = bmp.Height
                        add_div(p1_1, p2_1, Ctl_cut1, old_bmp, bmp, old_x, old_y, True)
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Turns two offsets in bmp, p1 inclusive and p2 exclusive, into a registered region. It crops
    ''' that region from old_bmp, converts it to black and white, and passes the crop to autoDraw2
    ''' with its stored x and y. Example: p1 (10,5), p2 (40,20), old_x 100, old_y 0 and _x, _y 0
    ''' give x 110, y 5, w 30, h 15.
    ''' </summary>
    Public Sub add_div(ByVal p1 As Point, ByVal p2 As Point, ByVal Ctl_cut1 As ctl_cut, ByVal old_bmp As Bitmap, ByVal bmp As Bitmap, ByVal old_x As Integer, ByVal old_y As Integer, ByVal is_Nested As Boolean)

        Dim x_new As Integer = p1.X + old_x + Ctl_cut1._x
        Dim y_new As Integer = p1.Y + old_y + Ctl_cut1._y
        Dim w_new As Integer = p2.X - p1.X
        Dim h_new As Integer = p2.Y - p1.Y
        ' Empty or inverted rectangles return before anything is registered. New Bitmap would
        ' throw on a zero size.
        If w_new <= 0 Then Return
        If h_new <= 0 Then Return
        Dim id_new As String = power.add(Ctl_cut1, x_new, y_new, w_new, h_new, False, "", "")
        Dim id_new_arr() As String = id_new.Split("|"c)
        Dim dt As DataTable = GetDataTableFromDataTable(power.dt, "id=" & id_new_arr(1), "")

        Dim Bitmap1 As Bitmap = New Bitmap(w_new, h_new)
        Dim g1 As Graphics = Graphics.FromImage(Bitmap1)
        Dim re1_1 As Rectangle = New Rectangle(0, 0, w_new, h_new)
        ' The crop uses the stored row, so the pixels match the registered position even if
        ' power.add adjusted it.
        Dim re1_2 As Rectangle = New Rectangle(dt.Rows(0)("x"), dt.Rows(0)("y"), dt.Rows(0)("w"), dt.Rows(0)("h"))
        g1.DrawImage(old_bmp, re1_1, re1_2, GraphicsUnit.Pixel)
        Dim Bitmap2 As New Bitmap(Bitmap1.Width, Bitmap1.Height)
        Bitmap2 = CType(Bitmap1.Clone, Bitmap)
        ' The recursive split in autoDraw2 works on the black-and-white copy. The crops that later
        ' recursion cuts are taken from old_bmp, so they keep the original colours.
        Bitmap2 = SetBitMapToBlackAndWhite(Bitmap2)
        ' This call closes the loop with autoDraw2. Each band found in the crop comes back here.
        autoDraw2(Ctl_cut1, old_bmp, Bitmap2, dt.Rows(0)("x"), dt.Rows(0)("y"))

    End Sub
    ''' <summary>
    ''' Finds the ink bounds in bmp and registers three regions stacked vertically with the same
    ''' left and right edges. It reads the same B+G+R table as autoDraw1, where values below 765
    ''' count as ink.
    ''' </summary>
    Public Sub autoDrawSubDiv(ByVal Ctl_cut1 As ctl_cut, ByVal bmp As Bitmap, ByVal old_x As Integer, ByVal old_y As Integer)
        Dim x As Integer = 0
        Dim x_min As Integer = 0
        Dim x_max As Integer = 0
        Dim y_min As Integer = 0
        Dim y_max As Integer = 0
        Dim y_min_next As Integer = 0
        Dim y_min_1 As Integer = 0
        Dim y_max_1 As Integer = 0
        Dim y_max_next As Integer = 0
        Dim x_max_1 As Integer = 0
        Dim x_left_1 As Integer = 0
        Dim x_left_2 As Integer = 0
        Dim x_left_3 As Integer = 0
        Dim x_right_1 As Integer = 0
        Dim x_right_2 As Integer = 0
        Dim x_right_3 As Integer = 0
        Dim is_colorExists As Boolean = False
        Dim is_draw As Boolean = False
        Dim is_color_666 As Boolean = False
        Dim is_color_666_first As Boolean = False
        Dim re1 As Rectangle = New Rectangle(0, 0, bmp.Width, bmp.Height)
        Dim bmpData As BitmapData = bmp.LockBits(re1, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        Dim ptr1 As IntPtr = bmpData.Scan0
        Dim bytes As Integer = (Math.Abs(bmpData.Stride) * bmp.Height)
        Dim rgbValues(bytes - 1) As Byte
        System.Runtime.InteropServices.Marshal.Copy(ptr1, rgbValues, 0, bytes)
        Dim integral_sum As Integer = 0
        Dim r As Int16
        Dim g As Int16
        Dim b As Int16
        Dim bm_rows As New DataTable
        For i = 0 To bmpData.Width - 1
            Dim col1 As DataColumn = New DataColumn
            col1.ColumnName = "pic_col_" & i
            col1.DataType = System.Type.GetType("System.Int16")
            col1.DefaultValue = 255
            bm_rows.Columns.Add(col1)
        Next
        Dim bm_cols As Integer = 0
        Dim t1 As DateTime = Now
        For bm_rows_index = 0 To bmpData.Height - 1
            bm_cols = 0
            Dim dr1 As DataRow = bm_rows.NewRow
            For bm_cols_index = 0 To bmpData.Width * 3 - 1 Step 3
                b = rgbValues(integral_sum)
                g = rgbValues(integral_sum + 1)
                r = rgbValues(integral_sum + 2)
                dr1(bm_cols) = b + g + r
                bm_cols += 1
                integral_sum += 3
            Next
            bm_rows.Rows.Add(dr1)
            integral_sum += bmpData.Stride - (bmpData.Width * 3)
        Next
        bmp.UnlockBits(bmpData)
        Dim is_hengxiang_exists As Boolean = False
        Dim is_colorExists_hengxiang As Boolean = False
        Dim is_colorExists_hengxiang_first As Boolean = False
        x_min = bmp.Width
        ' x_min is the first column from the left that has any ink. It stays at the width if there
        ' is none.
        For bm_cols_index = 0 To bm_rows.Columns.Count - 1
            is_colorExists_hengxiang = False
            For bm_rows_index = 0 To bm_rows.Rows.Count - 1
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then
                    x_min = bm_cols_index
                    is_colorExists_hengxiang = True
                    Exit For
                End If
            Next
            If is_colorExists_hengxiang Then Exit For
        Next
        x_max = 0
        ' x_max is the last column from the right that has any ink, or 0 if there is none.
        For bm_cols_index = bm_rows.Columns.Count - 1 To 0 Step -1
            is_colorExists_hengxiang = False
            For bm_rows_index = 0 To bm_rows.Rows.Count - 1
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then
                    x_max = bm_cols_index
                    is_colorExists_hengxiang = True
                    Exit For
                End If
            Next
            If is_colorExists_hengxiang Then Exit For
        Next
        y_min = 0
        ' y_min is the first row from the top with ink.
        For bm_rows_index = 0 To bm_rows.Rows.Count - 1
            is_colorExists_hengxiang = False
            For bm_cols_index = 0 To bm_rows.Columns.Count - 1
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then
                    y_min = bm_rows_index
                    is_colorExists_hengxiang = True
                    Exit For
                End If
            Next
            If is_colorExists_hengxiang Then Exit For
        Next
        y_min_1 = 0
        ' Only rows more than 10 below y_min count. Within a row, a white cell sets the flag and a
        ' later ink cell clears it. So the search stops at the first such row whose cell at column
        ' x_max-3 is pure white. Three columns at each edge are skipped, and if x_max-3 is less
        ' than x_min+3 no cell is read.
        For bm_rows_index = y_min To bm_rows.Rows.Count - 1
            is_colorExists_hengxiang = False
            For bm_cols_index = x_min + 3 To x_max - 3
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) = 765 And bm_rows_index - y_min > 10 Then
                    y_min_1 = bm_rows_index
                    is_colorExists_hengxiang = True
                End If
                If bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 And is_colorExists_hengxiang And bm_rows_index - y_min > 10 Then
                    y_min_1 = bm_rows_index
                    is_colorExists_hengxiang = False
                End If
            Next
            If is_colorExists_hengxiang Then Exit For
        Next
        y_max = 0
        ' y_max_1 is still 0 here. Each inner loop reads only column x_max-3 before leaving, so
        ' y_max becomes the lowest row with ink in that column.
        For bm_rows_index = bm_rows.Rows.Count - 1 To y_max_1 Step -1
            is_colorExists_hengxiang = False
            For bm_cols_index = x_max - 3 To x_min + 3 Step -1
                If Not bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then Exit For
                y_max = bm_rows_index
                is_colorExists_hengxiang = True
                Exit For
            Next
            If is_colorExists_hengxiang Then Exit For
        Next

        x_max_1 = 0
        ' The search starts at y_max, which already has ink at x_max-3 when the previous search
        ' found one. It stops on that row, so the value is a row index equal to y_max.
        For bm_rows_index = y_max To y_min_1 Step -1
            is_colorExists_hengxiang = False
            For bm_cols_index = x_max - 3 To x_min + 3 Step -1
                If Not bm_rows.Rows(bm_rows_index)(bm_cols_index) < 765 Then Exit For
                x_max_1 = bm_rows_index
                is_colorExists_hengxiang = True
                Exit For
            Next
            If is_colorExists_hengxiang Then Exit For
        Next
        ' All three left edges are x_min and all three right edges are x_max, so the regions share
        ' one width of x_max - x_min + 1.
        x_left_1 = x_min
        x_left_2 = x_min
        x_left_3 = x_min
        x_right_1 = x_max
        x_right_2 = x_max
        x_right_3 = x_max
        x_max_1 = x_max_1 - 4

        y_min_next = y_min_1

        y_max_1 = x_max_1
        y_max_next = y_max

        ' Each region gets one extra name and value pair. The Boolean True is stored in the String
        ' array as the text "True".
        Dim str_id_s(0) As String
        Dim str_node_s(0) As String
        str_id_s(0) = "is_bg_out"
        str_node_s(0) = True
        ' Top region: from y_min down to, but not including, y_min_1.
        power.add(Ctl_cut1, x_min + old_x + Ctl_cut1._x, y_min + old_y + Ctl_cut1._y, x_right_1 - x_min + 1, y_min_next - y_min, False, "", "", str_id_s, str_node_s)
        str_id_s(0) = "is_bg_repert_y"
        str_node_s(0) = True
        ' Middle region: from y_min_1 down to four rows above y_max. Example: y_min 0, y_min_1 20
        ' and y_max 200 give x_max_1 196, so the middle is y 20, h 176, and the top is y 0, h 20.
        power.add(Ctl_cut1, x_left_1 + old_x + Ctl_cut1._x, y_min_1 + old_y + Ctl_cut1._y, x_right_2 - x_left_1 + 1, x_max_1 - y_min_1, False, "", "", str_id_s, str_node_s)
        str_id_s(0) = "is_bg_out"
        str_node_s(0) = True
        ' Bottom region: from y_max_1 through y_max inclusive, which is 5 rows when x_max_1 came
        ' from y_max. In the example above that is y 196, h 5.
        power.add(Ctl_cut1, x_left_2 + old_x + Ctl_cut1._x, y_max_1 + old_y + Ctl_cut1._y, x_right_3 - x_left_2 + 1, y_max - y_max_1 + 1, False, "", "", str_id_s, str_node_s)

        Dim t2 As DateTime = Now
        Dim span As System.TimeSpan = t2.Subtract(t1)

    End Sub

End Module
