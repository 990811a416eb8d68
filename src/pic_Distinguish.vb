' Turns a bitmap into tables of per-pixel brightness, finds the ruling lines of a table grid in
' them, and reads the text of each grid cell by OCR. Each table cell holds the sum of a pixel's
' three channel bytes, from 0 (black) to 765 (white). init must run first: it builds the two-color
' image, applies the cut cleanup, fills pic_dt and pic_dt_2_color, and sets the white row and
' column flags that the later scans read. get_lines turns runs of black longer than 15 pixels into
' rows and columns, pairs neighbouring ones into cells, crops each cell for word_ocr, and shows
' the result in a modal dialog. The other methods measure the inked height, find the most frequent
' non-white color, and split a region into blocks through power.add.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports OCR
''' <summary>
''' All state lives in public fields, so a caller sets bmp before calling init, and the scanning
''' methods read the tables that init leaves behind.
''' </summary>
Public Class pic_Distinguish
    Public bmp As Bitmap
    ''' <summary>
    ''' Produced from bmp by 二值化图象数据; every scan over pic_dt_2_color treats a cell value of 0 in it
    ''' as ink.
    ''' </summary>
    Public bmp_2_color As Bitmap
    ''' <summary>
    ''' One DataRow per pixel row and one Int16 column per pixel column, each cell holding that
    ''' pixel's channel sum.
    ''' </summary>
    Public pic_dt As DataTable
    Public pic_dt_2_color As DataTable
    ''' <summary>
    ''' Holds 0/1 flags built by init_pic_color_change_table; only get_lines1 reads it.
    ''' </summary>
    Public pic_dt_color_change As DataTable
    ''' <summary>
    ''' Shown and hidden around long scans; each Application.DoEvents call after a label change lets
    ''' the label repaint while the loops run on the UI thread.
    ''' </summary>
    Public dlg_progress As New dlg_jingdu
    ''' <summary>
    ''' Indexed by pixel row: 1 when the row has no cell equal to 0, and 0 as soon as one black cell
    ''' is found.
    ''' </summary>
    Public white_rows() As Integer         '每行是否为白
    Public white_columns() As Integer      '每列是否为白
    ''' <summary>
    ''' The order matters: bmp_2_color must exist before it is cleaned and tabulated, the cleanup
    ''' runs before the tables so they hold the cleaned pixels, and the white flags need
    ''' pic_dt_2_color to be filled.
    ''' </summary>
    Public Sub init()
        dlg_progress.Show()
        dlg_progress.Label1.Text = "正在初始化..."
        Application.DoEvents()
        二值化图象数据()
        cut.清除杂点(bmp)
        cut.清除杂点(bmp_2_color)
        init_pic_table()
        init_pic_table2()
        int_white_columns_rows()
        dlg_progress.Label1.Text = "初始化完成!"
        Application.DoEvents()
        dlg_progress.Hide()
    End Sub
    ''' <summary>
    ''' Sets the flags from the two-color table, where a single 0 makes a whole row or column 0. For
    ''' example, a row holding 765, 0, 765 gets 0, and a row of all 765 gets 1.
    ''' </summary>
    Public Sub int_white_columns_rows()
        ' ReDim Preserve sizes the array to the current table, so a later call on an image of a
        ' different size resizes it again.
        ReDim Preserve white_rows(0 To pic_dt_2_color.Rows.Count - 1)
        For r = 0 To pic_dt_2_color.Rows.Count - 1
            Dim tf As Boolean = False
            For c = 0 To pic_dt_2_color.Columns.Count - 1
                If pic_dt_2_color.Rows(r).Item(c) = 0 Then
                    tf = True
                    Exit For
                End If
            Next
            If tf Then
                white_rows(r) = 0
            Else
                white_rows(r) = 1
            End If
        Next
        ReDim Preserve white_columns(0 To pic_dt_2_color.Columns.Count - 1)
        For c = 0 To pic_dt_2_color.Columns.Count - 1
            Dim tf As Boolean = False
            For r = 0 To pic_dt_2_color.Rows.Count - 1
                If pic_dt_2_color.Rows(r).Item(c) = 0 Then
                    tf = True
                    Exit For
                End If
            Next
            If tf Then
                white_columns(c) = 0
            Else
                white_columns(c) = 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Does the same scan over pic_dt instead and writes into the same two arrays, so whichever of
    ''' the two methods ran last decides their contents.
    ''' </summary>
    Public Sub int_white_columns_rows1()
        ReDim Preserve white_rows(0 To pic_dt.Rows.Count - 1)
        For r = 0 To pic_dt.Rows.Count - 1
            Dim tf As Boolean = False
            For c = 0 To pic_dt.Columns.Count - 1
                If pic_dt.Rows(r).Item(c) = 0 Then
                    tf = True
                    Exit For
                End If
            Next
            If tf Then
                white_rows(r) = 0
            Else
                white_rows(r) = 1
            End If
        Next
        ReDim Preserve white_columns(0 To pic_dt.Columns.Count - 1)
        For c = 0 To pic_dt.Columns.Count - 1
            Dim tf As Boolean = False
            For r = 0 To pic_dt.Rows.Count - 1
                If pic_dt.Rows(r).Item(c) = 0 Then
                    tf = True
                    Exit For
                End If
            Next
            If tf Then
                white_columns(c) = 0
            Else
                white_columns(c) = 1
            End If
        Next
    End Sub
    Sub 二值化图象数据()
        ' The result replaces bmp_2_color; bmp itself is left as it was for pic_dt and the color
        ' methods.
        bmp_2_color = cut.SetBitMapToBlackAndWhite(bmp)
        ' The tick count makes each saved file name unique under the startup folder; the path goes
        ' through os_path before the save.
        Dim path = System.Windows.Forms.Application.StartupPath() & "\" & Now.Ticks & ".tif"
        bmp_2_color.Save(os_path(path), Imaging.ImageFormat.Jpeg)
    End Sub
    ''' <summary>
    ''' Copies the locked pixel data into a managed byte array once, then walks it pixel by pixel,
    ''' so no pointer access is needed.
    ''' </summary>
    Public Sub init_pic_table()
        Dim cBitmapRectangle As New Rectangle(0, 0, bmp.Width, bmp.Height)
        ' Locking in Format24bppRgb lays out every pixel as three bytes whatever the stored
        ' format, which the step of 3 below relies on.
        Dim cBitmapData As BitmapData = bmp.LockBits(cBitmapRectangle, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        Dim cBitmapScan0 As IntPtr = cBitmapData.Scan0
        ' Stride covers a whole row including its padding, so stride times height is the full
        ' buffer that Marshal.Copy needs.
        Dim cBitmapBufferLength As Integer = Math.Abs(cBitmapData.Stride) * bmp.Height
        Dim arrPixels(0 To cBitmapBufferLength - 1) As Byte
        Marshal.Copy(cBitmapScan0, arrPixels, 0, cBitmapBufferLength)
        Dim ipPixel As Integer = 0
        Dim B, R, G As Short
        Dim x, y As Integer

        Dim dt As New DataTable
        ' One column per pixel column, named pic_col_0, pic_col_1 and so on. The default of 255 is
        ' overwritten for every pixel below.
        For x = 0 To cBitmapData.Width - 1
            Dim dc As New DataColumn
            dc.ColumnName = "pic_col_" & x
            dc.DataType = System.Type.GetType("System.Int16")
            dc.DefaultValue = 255
            dt.Columns.Add(dc)
        Next
        Dim j As Integer = 0
        Dim n1 As Date = Now
        For y = 0 To cBitmapData.Height - 1
            j = 0
            Dim dr As DataRow
            dr = dt.NewRow
            ' x steps through byte offsets, while j counts the pixel columns that receive the
            ' values.
            For x = 0 To cBitmapData.Width * 3 - 1 Step 3
                B = arrPixels(ipPixel + 0)
                R = arrPixels(ipPixel + 1)
                G = arrPixels(ipPixel + 2)
                ' Only the sum is kept, so the B, R, G names do not affect the result: bytes 10,
                ' 20, 30 store 60, and a white pixel stores 765, which fits Int16.
                dr.Item(j) = B + R + G
                j = j + 1
                ipPixel = ipPixel + 3
            Next
            dt.Rows.Add(dr)
            ' Skips the padding at the end of each row. For example, width 5 gives 15 bytes of
            ' data; with a stride of 16, one byte is skipped.
            ipPixel = ipPixel + (cBitmapData.Stride - (cBitmapData.Width * 3))
        Next
        ' Only the copied array was read, so unlocking writes nothing new back into bmp.
        bmp.UnlockBits(cBitmapData)
        pic_dt = dt
    End Sub
    ''' <summary>
    ''' Same layout as init_pic_table but read from bmp_2_color, so its black pixels store 0, the
    ''' value that the line, white-flag and split scans test for.
    ''' </summary>
    Public Sub init_pic_table2()
        Dim cBitmapRectangle As New Rectangle(0, 0, bmp_2_color.Width, bmp_2_color.Height)
        Dim cBitmapData As BitmapData = bmp_2_color.LockBits(cBitmapRectangle, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        Dim cBitmapScan0 As IntPtr = cBitmapData.Scan0
        Dim cBitmapBufferLength As Integer = Math.Abs(cBitmapData.Stride) * bmp_2_color.Height
        Dim arrPixels(0 To cBitmapBufferLength - 1) As Byte
        Marshal.Copy(cBitmapScan0, arrPixels, 0, cBitmapBufferLength)
        Dim ipPixel As Integer = 0
        Dim B, R, G As Short
        Dim x, y As Integer

        Dim dt As New DataTable
        For x = 0 To cBitmapData.Width - 1
            Dim dc As New DataColumn
            dc.ColumnName = "pic_col_" & x
            dc.DataType = System.Type.GetType("System.Int16")
            dc.DefaultValue = 255
            dt.Columns.Add(dc)
        Next
        Dim j As Integer = 0
        Dim n1 As Date = Now
        For y = 0 To cBitmapData.Height - 1
            j = 0
            Dim dr As DataRow
            dr = dt.NewRow
            For x = 0 To cBitmapData.Width * 3 - 1 Step 3
                B = arrPixels(ipPixel + 0)
                R = arrPixels(ipPixel + 1)
                G = arrPixels(ipPixel + 2)
                dr.Item(j) = B + R + G
                j = j + 1
                ipPixel = ipPixel + 3
            Next
            dt.Rows.Add(dr)
            ipPixel = ipPixel + (cBitmapData.Stride - (cBitmapData.Width * 3))
        Next
        bmp_2_color.UnlockBits(cBitmapData)
        pic_dt_2_color = dt
    End Sub
    ''' <summary>
    ''' Rewrites each row of pic_dt as 0/1 flags that flip whenever a pixel differs from the
    ''' reference brightness by more than 10. The reference changes only on a flip, so slow drift
    ''' adds up until it passes 10. For example, the row 700, 705, 600, 598, 700 gives 1, 1, 0, 0,
    ''' 1. It is not called by init, so it must run before get_lines1.
    ''' </summary>
    Public Sub init_pic_color_change_table()
        ' Copy keeps the same column names and row count, so the flags can be written cell by cell
        ' at the same positions.
        pic_dt_color_change = pic_dt.Copy
        Dim ls1 As Integer
        Dim color As Integer = 0
        Dim tps As Integer = 1
        Dim ft As Integer = 1
        ls1 = 0
        For dr = 0 To pic_dt.Rows.Count - 1
            tps = 1
            ' Every row restarts with flag 1 in its first column.
            pic_dt_color_change.Rows(dr).Item(0) = tps
            color = pic_dt.Rows(dr).Item(0)
            For col = 1 To pic_dt.Columns.Count - 1
                ' Same as |reference − value| > 10; a difference of exactly 10 does not flip the
                ' flag.
                If color > pic_dt.Rows(dr).Item(col) + 10 Or color < pic_dt.Rows(dr).Item(col) - 10 Then
                    If tps = 1 Then
                        tps = 0
                        ft = ft + 1
                    Else
                        tps = 1
                        ls1 = ls1 + 1
                    End If
                    ' The reference moves to the value that caused the flip, and later pixels are
                    ' compared against it.
                    color = pic_dt.Rows(dr).Item(col)
                End If
                pic_dt_color_change.Rows(dr).Item(col) = tps
            Next
        Next
    End Sub
    ''' <summary>
    ''' Returns the table built by get_lines, so calling it also runs the OCR and opens the dialog.
    ''' </summary>
    Public Function create_table() As html.Table
        Dim cols, rows As Integer
        Dim tb As Boolean
        Dim str_result As String = ""

        Return get_lines()
    End Function
    ''' <summary>
    ''' Runs three passes: black runs in rows become html.Row entries, black runs in columns become
    ''' html.Column entries, and each neighbouring pair of rows and columns becomes an html.Cell
    ''' whose crop is passed to OCR.
    ''' </summary>
    Public Function get_lines() As html.Table
        Dim t As New html.Table
        Dim start_c, end_c, start_r, end_r As Integer
        Dim Bl_over, bl_row_over As Boolean
        start_c = bmp_2_color.Width
        start_r = 0
        end_c = 0
        end_r = 0
        Bl_over = False
        bl_row_over = False
        Dim dlg_show_pic As dlg_show_pic
        dlg_progress.Show()
        dlg_progress.Label1.Text = "开始识别行..."
        Application.DoEvents()
        ' A run starts at a 0 cell and ends at the first nonzero cell or at the last column. For
        ' example, black at columns 20 to 40 with white at 41 gives end_c 41 and length 21, which
        ' is over 15, so the run is kept.
        For r = 0 To pic_dt_2_color.Rows.Count - 1
            bl_row_over = False
            For c = 0 To pic_dt_2_color.Columns.Count - 1
                If bl_row_over Then
                    ' The last-column test closes a run that reaches the right edge. In that case
                    ' end_c is the black edge cell itself, so the length counts one pixel fewer.
                    If pic_dt_2_color.Rows(r).Item(c) <> 0 Or c = pic_dt_2_color.Columns.Count - 1 Then
                        end_c = c
                        end_r = r
                        ' Runs of 15 or fewer pixels, such as the strokes of letters, are dropped.
                        ' A line several pixels thick adds one Row per pixel row, each 1 apart in
                        ' y.
                        If end_c - start_c > 15 Then
                            Dim l As New line
                            l.x1 = start_c : l.y1 = start_r : l.x2 = end_c : l.y2 = end_r
                            l.len = end_c - start_c
                            t.HorizontalLines.Add(l)
                            'html
                            Dim tr As New html.Row()
                            tr.width = end_c - start_c
                            tr.height = 0
                            tr.x = start_c
                            ' Rows are added in top-to-bottom scan order, which the cell pass
                            ' relies on. Two runs in the same pixel row add two Rows with the same
                            ' y.
                            tr.y = r
                            t.Rows.Add(tr)
                        End If
                        bl_row_over = False
                    End If
                End If
                ' This check also runs right after a run closes at a white cell, but that cell is
                ' nonzero, so no new run starts there.
                If pic_dt_2_color.Rows(r).Item(c) = 0 And bl_row_over = False Then
                    bl_row_over = True
                    start_c = c
                    start_r = r
                End If
            Next
        Next
        dlg_progress.Label1.Text = "开始识别列..."
        Application.DoEvents()
        ' Same run logic turned vertical: each column is scanned top to bottom, and Columns come
        ' out left to right.
        For c = 0 To pic_dt_2_color.Columns.Count - 1
            bl_row_over = False
            For r = 0 To pic_dt_2_color.Rows.Count - 1
                If bl_row_over Then
                    If pic_dt_2_color.Rows(r).Item(c) <> 0 Or r = pic_dt_2_color.Rows.Count - 1 Then
                        end_c = c
                        end_r = r
                        If end_r - start_r > 15 Then
                            Dim l As New line
                            l.x1 = start_c : l.y1 = start_r : l.x2 = end_c : l.y2 = end_r
                            l.len = end_r - start_r
                            t.VerticalLines.Add(l)
                            'html
                            Dim tr As New html.Column()
                            ' width takes the column index and x takes start_c, so both hold the
                            ' line's horizontal position.
                            tr.width = c
                            tr.height = end_r - start_r
                            tr.x = start_c
                            tr.y = start_r
                            t.Columns.Add(tr)
                        End If
                        bl_row_over = False
                    End If
                End If
                If pic_dt_2_color.Rows(r).Item(c) = 0 And bl_row_over = False Then
                    bl_row_over = True
                    start_c = c
                    start_r = r
                End If
            Next
        Next
        Dim r1, c1 As Integer
        dlg_progress.Label1.Text = "开始识别单元格..."
        Application.DoEvents()
        ' Each pair of neighbouring Rows and Columns makes one cell. For example, 4 rows and 5
        ' columns give 3 × 4 = 12 cells, and fewer than two of either gives none.
        For r1 = 0 To t.Rows.Count - 2
            For c1 = 0 To t.Columns.Count - 2
                ' Rows that share a y give a height of 0 here, and neighbouring lines from one
                ' thick rule give a height of 1.
                Dim row_height As Integer = t.Rows(r1 + 1).y - t.Rows(r1).y
                Dim c As New html.Cell
                c.width = t.Columns(c1 + 1).x - t.Columns(c1).x
                c.height = row_height
                c.x = t.Columns(c1).x
                c.y = t.Rows(r1).y
                c.h = r1
                c.v = c1
                t.Cells.Add(c)
                dlg_progress.Label1.Text = "开始识别单元格" & c1 & "/" & r1

                Application.DoEvents()
            Next
        Next
        '识别文字
        dlg_progress.Label1.Text = "开始识别文字..."
        Application.DoEvents()
        ' Cells are OCR'd in the order they were added: all columns of row 0 first, then row 1,
        ' and so on.
        For c1 = 0 To t.Cells.Count - 1
            dlg_progress.Label1.Text = "开始识别文字" & c1 + 1 & "/" & t.Cells.Count & "..."

            Dim mywidth As Integer = t.Cells(c1).width
            Dim myHeight As Integer = t.Cells(c1).height

            Dim temp_width As Integer
            ' Narrow cells are padded to 120 pixels wide; the padding is the white fill left by
            ' Clear.
            If mywidth < 120 Then
                temp_width = 120
            Else
                temp_width = mywidth
            End If
            ' The 25 extra rows leave white space under the cell for the caption that word_ocr
            ' draws at height − 17. For a cell 40 high, the caption starts at row 48, below the
            ' cell image.
            Dim small_bmp As New Bitmap(temp_width, myHeight + 25)
            Dim gs As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(small_bmp)
            ' Source and destination rectangles have the same size, so DrawImage copies the cell
            ' at 1:1 into the top-left corner without scaling.
            Dim drect As New Rectangle(0, 0, mywidth, myHeight)
            Dim crect As New Rectangle(t.Cells(c1).x, t.Cells(c1).y, mywidth, myHeight)
            gs.Clear(Color.White)
            gs.DrawImage(bmp_2_color, drect, crect, GraphicsUnit.Pixel)
            '文字识别
            t.Cells(c1).Text = word_ocr(small_bmp)
        Next
        dlg_progress.Label1.Text = "文字识别完成!"
        Application.DoEvents()
        dlg_progress.Hide()

        ' ShowDialog is modal, so get_lines returns the table only after the user closes the
        ' dialog.
        dlg_show_pic = New dlg_show_pic
        dlg_show_pic.pic_image = bmp_2_color
        dlg_show_pic.t = t
        dlg_show_pic.ShowDialog()
        Return t
    End Function
    ''' <summary>
    ''' Runs the row and column passes of get_lines over the 0/1 change table, with 1 as the run
    ''' value instead of 0. It builds no cells and runs no OCR, then shows the lines over bmp. It
    ''' needs init_pic_color_change_table to have run first.
    ''' </summary>
    Public Sub get_lines1()
        Dim t As New html.Table
        Dim start_c, end_c, start_r, end_r As Integer
        Dim Bl_over, bl_row_over As Boolean
        start_c = bmp.Width
        start_r = 0
        end_c = 0
        end_r = 0
        Bl_over = False
        bl_row_over = False
        Dim dlg_show_pic As dlg_show_pic
        dlg_progress.Show()
        dlg_progress.Label1.Text = "开始识别行..."
        Application.DoEvents()
        For r = 0 To pic_dt_color_change.Rows.Count - 1
            bl_row_over = False
            For c = 0 To pic_dt_color_change.Columns.Count - 1
                If bl_row_over Then
                    ' A run ends at the first cell whose flag is not 1, which is where the
                    ' brightness flipped.
                    If pic_dt_color_change.Rows(r).Item(c) <> 1 Or c = pic_dt_color_change.Columns.Count - 1 Then
                        end_c = c
                        end_r = r
                        If end_c - start_c > 15 Then
                            Dim l As New line
                            l.x1 = start_c : l.y1 = start_r : l.x2 = end_c : l.y2 = end_r
                            l.len = end_c - start_c
                            t.HorizontalLines.Add(l)
                            'html
                            Dim tr As New html.Row()
                            tr.width = end_c - start_c
                            tr.height = 0
                            tr.x = start_c
                            tr.y = r
                            t.Rows.Add(tr)
                        End If
                        bl_row_over = False
                    End If
                End If
                If pic_dt_color_change.Rows(r).Item(c) = 1 And bl_row_over = False Then
                    bl_row_over = True
                    start_c = c
                    start_r = r
                End If
            Next
        Next
        dlg_progress.Label1.Text = "开始识别列..."
        Application.DoEvents()
        For c = 0 To pic_dt_color_change.Columns.Count - 1
            bl_row_over = False
            For r = 0 To pic_dt_color_change.Rows.Count - 1
                If bl_row_over Then
                    If pic_dt_color_change.Rows(r).Item(c) <> 1 Or r = pic_dt_color_change.Rows.Count - 1 Then
                        end_c = c
                        end_r = r
                        If end_r - start_r > 15 Then
                            Dim l As New line
                            l.x1 = start_c : l.y1 = start_r : l.x2 = end_c : l.y2 = end_r
                            l.len = end_r - start_r
                            t.VerticalLines.Add(l)
                            'html
                            Dim tr As New html.Column()
                            tr.width = c
                            tr.height = end_r - start_r
                            tr.x = start_c
                            tr.y = start_r
                            t.Columns.Add(tr)
                        End If
                        bl_row_over = False
                    End If
                End If
                If pic_dt_color_change.Rows(r).Item(c) = 1 And bl_row_over = False Then
                    bl_row_over = True
                    start_c = c
                    start_r = r
                End If
            Next
        Next
        ' The dialog gets the original bmp, not the two-color image, because these lines come from
        ' pic_dt.
        dlg_progress.Hide()
        dlg_show_pic = New dlg_show_pic
        dlg_show_pic.pic_image = bmp
        dlg_show_pic.t = t
        dlg_show_pic.ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs the same row and column passes as get_lines over pic_dt_2_color and stops before the
    ''' cell and OCR steps; t stays local to this method.
    ''' </summary>
    Public Sub auto_cut()
        Dim t As New html.Table
        Dim start_c, end_c, start_r, end_r As Integer
        Dim Bl_over, bl_row_over As Boolean
        start_c = bmp_2_color.Width
        start_r = 0
        end_c = 0
        end_r = 0
        Bl_over = False
        bl_row_over = False
        dlg_progress.Show()
        dlg_progress.Label1.Text = "开始识别行..."
        Application.DoEvents()
        For r = 0 To pic_dt_2_color.Rows.Count - 1
            bl_row_over = False
            For c = 0 To pic_dt_2_color.Columns.Count - 1
                If bl_row_over Then
                    If pic_dt_2_color.Rows(r).Item(c) <> 0 Or c = pic_dt_2_color.Columns.Count - 1 Then
                        end_c = c
                        end_r = r
                        If end_c - start_c > 15 Then
                            Dim l As New line
                            l.x1 = start_c : l.y1 = start_r : l.x2 = end_c : l.y2 = end_r
                            l.len = end_c - start_c
                            t.HorizontalLines.Add(l)
                            'html
                            Dim tr As New html.Row()
                            tr.width = end_c - start_c
                            tr.height = 0
                            tr.x = start_c
                            tr.y = r
                            t.Rows.Add(tr)
                        End If
                        bl_row_over = False
                    End If
                End If
                If pic_dt_2_color.Rows(r).Item(c) = 0 And bl_row_over = False Then
                    bl_row_over = True
                    start_c = c
                    start_r = r
                End If
            Next
        Next
        dlg_progress.Label1.Text = "开始识别列..."
        Application.DoEvents()
        For c = 0 To pic_dt_2_color.Columns.Count - 1
            bl_row_over = False
            For r = 0 To pic_dt_2_color.Rows.Count - 1
                If bl_row_over Then
                    If pic_dt_2_color.Rows(r).Item(c) <> 0 Or r = pic_dt_2_color.Rows.Count - 1 Then
                        end_c = c
                        end_r = r
                        If end_r - start_r > 15 Then
                            Dim l As New line
                            l.x1 = start_c : l.y1 = start_r : l.x2 = end_c : l.y2 = end_r
                            l.len = end_r - start_r
                            t.VerticalLines.Add(l)
                            'html
                            Dim tr As New html.Column()
                            tr.width = c
                            tr.height = end_r - start_r
                            tr.x = start_c
                            tr.y = start_r
                            t.Columns.Add(tr)
                        End If
                        bl_row_over = False
                    End If
                End If
                If pic_dt_2_color.Rows(r).Item(c) = 0 And bl_row_over = False Then
                    bl_row_over = True
                    start_c = c
                    start_r = r
                End If
            Next
        Next
        dlg_progress.Hide()
    End Sub
    ''' <summary>
    ''' Returns the height of the inked band in the original image. It finds the first row from the
    ''' top and the first row from the bottom that hold any pixel below 765 (not pure white). For
    ''' example, ink in rows 10 to 30 gives 30 − 10 + 2 = 22.
    ''' </summary>
    Public Function get_height() As Integer
        Dim isOK As Boolean = False
        Dim start_c2, end_c2 As Integer
        Dim tf2 As Boolean
        Dim start_c, end_c, start_r, end_r As Integer
        Dim Bl_row_over, row_over, tf_ok As Boolean
        Dim start_c3, end_c3 As Integer
        Dim tf3 As Boolean
        Dim start_c4, end_c4 As Integer
        Dim tf4 As Boolean
        start_c2 = bmp.Width
        start_r = 0
        end_c = 0
        end_r = 0
        tf_ok = False
        Bl_row_over = False
        tf2 = False
        tf3 = False
        Dim tf1 As Boolean = False
        Dim Bl_over As Boolean
        Bl_over = False
        ' Exit For in the inner loop only leaves that row, so Bl_over is needed to stop the outer
        ' loop at the first inked row.
        For r = 0 To pic_dt.Rows.Count - 1
            tf1 = False
            For c = 0 To pic_dt.Columns.Count - 1
                If pic_dt.Rows(r).Item(c) < 765 Then
                    Bl_over = True
                    start_r = r
                    Exit For
                End If
            Next
            If Bl_over Then
                Exit For
            End If
        Next
        Bl_over = False
        ' Scanning from the bottom stops at the last inked row. On an all-white image start_r and
        ' end_r both stay 0, and the result is 2.
        For r = pic_dt.Rows.Count - 1 To 0 Step -1
            tf1 = False
            For c = pic_dt.Columns.Count - 1 To 0 Step -1
                If pic_dt.Rows(r).Item(c) < 765 Then
                    Bl_over = True
                    end_r = r
                    Exit For
                End If
            Next
            If Bl_over Then
                Exit For
            End If
        Next

        Return end_r - start_r + 2
    End Function
    ''' <summary>
    ''' Returns the most frequent non-white color of bmp as an HTML color string. Pixels are grouped
    ''' only by their channel sum, so colors with equal sums share one entry, and that entry keeps
    ''' the RGB of the first pixel seen. The function has no declared return type, so it returns
    ''' Object.
    ''' </summary>
    Public Function getMaxColor()
        Dim cBitmapRectangle As New Rectangle(0, 0, bmp.Width, bmp.Height)
        Dim cBitmapData As BitmapData = bmp.LockBits(cBitmapRectangle, ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        Dim cBitmapScan0 As IntPtr = cBitmapData.Scan0
        Dim cBitmapBufferLength As Integer = Math.Abs(cBitmapData.Stride) * bmp.Height
        Dim arrPixels(0 To cBitmapBufferLength - 1) As Byte
        ' The bytes are read in B, G, R order, the layout of a locked 24bpp GDI+ bitmap.
        Marshal.Copy(cBitmapScan0, arrPixels, 0, cBitmapBufferLength)
        Dim ipPixel As Integer = 0
        Dim B, R, G As Short
        Dim BC, RC, GC As Short
        Dim x, y As Integer
        Dim newcolor As Integer = 0
        BC = 0
        GC = 0
        RC = 0
        Dim dc As DataColumn
        Dim dt As New DataTable
        dc = New DataColumn
        dc.ColumnName = "c"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "r"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "g"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        dt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "b"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        dt.Columns.Add(dc)

        Dim mt As New DataTable
        dc = New DataColumn
        dc.ColumnName = "c"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        mt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "r"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        mt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "g"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        mt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "b"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 255
        mt.Columns.Add(dc)
        dc = New DataColumn
        dc.ColumnName = "num"
        dc.DataType = System.Type.GetType("System.Int32")
        dc.DefaultValue = 0
        mt.Columns.Add(dc)
        Dim al1 As New ArrayList
        For y = 0 To cBitmapData.Height - 1
            For x = 0 To cBitmapData.Width * 3 - 1 Step 3
                B = arrPixels(ipPixel + 0)
                G = arrPixels(ipPixel + 1)
                R = arrPixels(ipPixel + 2)

                Dim c1 As Color = Color.White
                ' Distance from white is the sum of the channel gaps. For example, (200, 200, 200)
                ' scores 165 and is counted, while (250, 250, 250) scores 15 and is skipped by the
                ' 30 threshold.
                Dim c_num As Integer = Math.Abs(c1.R - R) + Math.Abs(c1.G - G) + Math.Abs(c1.B - B)
                If c_num >= 30 Then
                    Dim dr As DataRow
                    dr = dt.NewRow
                    dr.Item(0) = B + G + R
                    dr.Item(1) = R
                    dr.Item(2) = G
                    dr.Item(3) = B
                    Dim bl As Boolean = False
                    ' A linear search of mt for each pixel. There are at most 766 possible sums,
                    ' so mt stays small, but the cost grows with image size times the number of
                    ' distinct sums.
                    For r1 = 0 To mt.Rows.Count - 1
                        If mt.Rows(r1).Item("c") = dr.Item(0) Then
                            mt.Rows(r1).Item("num") = mt.Rows(r1).Item("num") + 1
                            bl = True
                            Exit For
                        End If
                    Next
                    If bl = False Then
                        Dim dr2 As DataRow
                        dr2 = mt.NewRow
                        dr2("c") = dr(0)
                        dr2("r") = dr(1)
                        dr2("g") = dr(2)
                        dr2("b") = dr(3)
                        ' A new entry starts at 0, so every count is one below the number of
                        ' matching pixels. The offset is the same for all entries, so the ranking
                        ' is unchanged.
                        dr2("num") = 0
                        mt.Rows.Add(dr2)
                    End If
                    dt.Rows.Add(dr)
                End If
                ipPixel = ipPixel + 3
            Next
            ipPixel = ipPixel + (cBitmapData.Stride - (cBitmapData.Width * 3))
        Next
        bmp.UnlockBits(cBitmapData)
        Dim ot As DataTable
        ' The first row of the table returned for the "num desc" order is taken as the most
        ' frequent sum.
        ot = power.GetDataTableFromDataTable(mt, "", "num desc")
        Dim n As Integer = 0
        If ot.Rows.Count > 0 Then
            n = ot.Rows(0).Item("c")
            BC = ot.Rows(0).Item("r")
            GC = ot.Rows(0).Item("g")
            RC = ot.Rows(0).Item("b")
            ' BC holds the stored r, GC holds g and RC holds b, so the call is Color.FromArgb(r,
            ' g, b) for the chosen entry.
            Return ColorTranslator.ToHtml(Color.FromArgb(BC, GC, RC))
        End If
        ' Returned when no pixel is at least 30 away from white.
        Return "#ffff"
    End Function
    ''' <summary>
    ''' Binarizes the crop, draws a fixed caption line into its bottom padding, saves it as a TIFF,
    ''' runs the OCR.Document calls on that file, and returns the text with line breaks turned into
    ''' &lt;br/&gt; and the caption removed.
    ''' </summary>
    Public Function word_ocr(ByVal big_bitmap As Bitmap) As String
        Dim str_word As String = ""
        big_bitmap = cut.SetBitMapToBlackAndWhite(big_bitmap)
        cut.文字识别二值化(big_bitmap)
        Dim gs2 As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(big_bitmap)
        '识别文字
        Dim path = System.Windows.Forms.Application.StartupPath() & "\" & Now.Ticks & ".tif"
        ' The caption is drawn 17 pixels above the bottom in 12-pixel Arial, which is inside the
        ' padding that get_lines adds under each cell.
        gs2.DrawString("为了不出错添加的", New Font("Arial", 12, GraphicsUnit.Pixel), Brushes.Black, 0, big_bitmap.Height - 12 - 5)
        ' The file must be written before OCR.Document opens the same path. The graphics and
        ' bitmap are disposed right after saving.
        big_bitmap.Save(os_path(path), System.Drawing.Imaging.ImageFormat.Tiff)
        gs2.Dispose() : big_bitmap.Dispose()
        ' Any exception from the OCR calls is caught and ignored, so the method then returns the
        ' text set before the failure, or the initial value if there is none.
        Try
            Application.DoEvents()
            Dim oDoc As OCR.Document = New OCR.Document(path, 9)
            oDoc.OCR()
            oDoc.Optimize()
            ' The caption and the break before it are removed only when they match the text
            ' exactly.
            str_word = oDoc.Text.Replace(power.NL, "<br/>").Replace("<br/>为了不出错添加的", "")
            ' A second Replace removes a variant of the caption that differs by one character.
            str_word = str_word.Replace("<br/>为了不出错系加的", "")
            oDoc.Dispose()
            oDoc = Nothing
        Catch ex As Exception

        End Try
        Return str_word
    End Function
    '自动拆分层
    Public Function auto_split_div(ByVal dr As DataRow, ByVal Ctl_cut1 As ctl_cut, ByVal old_bmp As Bitmap, ByVal bmp As Bitmap, ByVal old_x As Integer, ByVal old_y As Integer) As Boolean
        ' Finds the ink's bounds in pic_dt_2_color, then two stacked blocks separated by blank
        ' rows, and calls power.add three times: for the whole region, the first block and the
        ' second block. Positions are offset by old_x, old_y and Ctl_cut1._x and _y.
        Dim Bl_over As Boolean
        '首先找出两边是多少的空白
        '找出左边线
        Dim i As Integer = 2
        Dim r As Integer = 2
        Dim left_col As Integer = 0
        Dim top_row As Integer = 0
        Dim right_col As Integer = 0
        Dim btm_row As Integer = 0
        Dim top_left_col As Integer = 0
        Dim top_left_row As Integer = 0
        Dim top_right_col As Integer = 0
        Dim top_right_row As Integer = 0
        Dim btm_left_col As Integer = 0
        Dim btm_left_row As Integer = 0
        Dim btm_right_col As Integer = 0
        Dim btm_right_row As Integer = 0
        Dim top_left_col_old As Integer = 0
        Dim top_left_row_old As Integer = 0
        Dim top_right_col_old As Integer = 0
        Dim top_right_row_old As Integer = 0
        Bl_over = False
        Bl_over = False
        ' The left-edge search starts at column 2, so black in columns 0 and 1 is not seen as the
        ' left edge.
        For i = 2 To pic_dt_2_color.Columns.Count - 1
            For r = 0 To pic_dt_2_color.Rows.Count - 1
                If pic_dt_2_color.Rows(r).Item(i) = 0 Then
                    left_col = i
                    Bl_over = True
                    Exit For
                End If
            Next
            If Bl_over Then Exit For
        Next
        Bl_over = False
        ' top_row is the first pixel row that contains any black cell.
        For r = 0 To pic_dt_2_color.Rows.Count - 1
            For i = 0 To pic_dt_2_color.Columns.Count - 1
                If pic_dt_2_color.Rows(r).Item(i) = 0 Then
                    top_row = r
                    Bl_over = True
                    Exit For
                End If
            Next
            If Bl_over Then Exit For
        Next
        Bl_over = False
        ' right_col is the rightmost column that contains any black cell.
        For i = pic_dt_2_color.Columns.Count - 1 To 0 Step -1
            For r = 0 To pic_dt_2_color.Rows.Count - 1
                If pic_dt_2_color.Rows(r).Item(i) = 0 Then
                    right_col = i
                    Bl_over = True
                    Exit For
                End If
            Next
            If Bl_over Then Exit For
        Next


        ' btm_row starts equal to top_row, so the first block's height below is measured from the
        ' top of the ink.
        btm_row = top_row
        Bl_over = False
        top_left_col = left_col
        top_right_col = right_col
        btm_left_col = left_col
        btm_right_col = right_col
        top_left_col_old = left_col
        top_right_col_old = right_col

        '找出上面第一个边
        Bl_over = False
        ' Finds the first row at or below top_row with no black from left_col rightward; that row
        ' is the bottom edge of the first block.
        For r = top_row To pic_dt_2_color.Rows.Count - 1
            Bl_over = True
            For c = left_col To pic_dt_2_color.Columns.Count - 1
                If pic_dt_2_color.Rows(r).Item(c) = 0 Then
                    Bl_over = False
                    Exit For
                End If
            Next
            If Bl_over Then
                top_left_row = r
                top_right_row = r
                Exit For
            End If
        Next

        '找出左边第一个边
        Bl_over = False
        For r = top_right_row To pic_dt_2_color.Rows.Count - 1
            Bl_over = False
            ' Columns from left_col onward are checked, so this finds the next row with black
            ' anywhere in the blocks' span: the second block's top.
            For c = top_left_col To pic_dt_2_color.Columns.Count - 1
                If pic_dt_2_color.Rows(r).Item(c) = 0 Then
                    Bl_over = True
                    Exit For
                End If
            Next
            If Bl_over Then
                btm_left_row = r
                btm_right_row = r
                Exit For
            End If
        Next
        Bl_over = False
        ' Starting at the second block's top, finds the next fully blank row, which is that
        ' block's bottom edge.
        For r = btm_left_row To pic_dt_2_color.Rows.Count - 1
            Bl_over = True
            For c = btm_left_col To pic_dt_2_color.Columns.Count - 1
                If pic_dt_2_color.Rows(r).Item(c) = 0 Then
                    Bl_over = False
                    Exit For
                End If
            Next
            If Bl_over Then
                top_left_row_old = r
                top_right_row_old = r
                Exit For
            End If
        Next

        '修改后的
        Dim x, y, width, height As Integer
        Dim str As String
        ' The first region spans the full ink width, from top_row down to the row height in
        ' dr("h"), raised by 4 pixels.
        x = left_col + old_x + Ctl_cut1._x
        y = top_row + old_y + Ctl_cut1._y
        width = right_col - left_col
        height = dr.Item("h") - top_row
        y = y - 4
        str = power.add(Ctl_cut1, x, y, width, height, False, "", "")
        '修改后的
        x = left_col + old_x + Ctl_cut1._x
        y = top_row + old_y + Ctl_cut1._y
        width = right_col - left_col
        ' For example, top_row 10 and a blank row at 30 give height 30 − 10 + 6 = 26 from y 6,
        ' covering rows 10 to 29 with 4 pixels above and 2 below. If no blank row is found,
        ' top_right_row stays 0 and the height comes out negative.
        height = top_right_row - btm_row + 4 + 2
        y = y - 4
        str = power.add(Ctl_cut1, x, y, width, height, False, "", "")
        '修改后的
        x = btm_left_col + old_x + Ctl_cut1._x
        y = btm_left_row + old_y + Ctl_cut1._y
        width = btm_right_col - btm_left_col
        ' For example, the second block starting at 35 with a blank row at 50 gives height 16 from
        ' y 34, with 1 pixel of margin at the top.
        height = top_right_row_old - btm_right_row + 1
        y = y - 1
        str = power.add(Ctl_cut1, x, y, width, height, False, "", "")
        '自动拆分层
    End Function
End Class
