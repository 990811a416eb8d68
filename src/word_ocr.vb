' Splits a bitmap into dark-pixel regions and recognizes a single character by exact pixel
' matching against a font table. Both autoPs and autoSplit copy the image bytes out as 24-bit RGB
' and threshold each pixel to 0 (dark) or 765 (light) in a DataTable with one column per pixel
' column. autoSplit rebuilds power.dt_tmp_use and records each region through add; autoPs compares
' the thresholded grid with 12-row glyphs in dt_font, so init_dt_font must run before it.
Imports System
Imports System.Drawing

Imports System.Drawing.Imaging
Imports System.Timers
Imports System.Data
Imports Microsoft.VisualBasic


Imports System.Runtime.InteropServices
Public Class table_color_item
    Public c As Integer
    Public r As Integer
    Public g As Integer
    Public b As Integer
    Public num As Integer
End Class

Module word_ocr


    Public ds_font As DataSet = New DataSet()
    Public dt_font As DataTable
    ''' <summary>
    ''' Loads font.xml from the application's startup folder and keeps the table named 表1; autoPs
    ''' reads it in blocks of 12 rows, takes pixel values from column index 3 onward and the
    ''' character from the column named word.
    ''' </summary>
    Public Sub init_dt_font()
        ds_font.ReadXml(Application.StartupPath & "/font.xml")
        dt_font = ds_font.Tables("表1")
    End Sub
    ''' <summary>
    ''' Appends one region row to power.dt_tmp_use, which autoSplit creates with x, y, w and h
    ''' columns; a call with zero or negative width or height adds nothing.
    ''' </summary>
    Public Sub add(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        Dim x1, y1, w1, h1 As Integer
        x1 = x
        y1 = y
        w1 = w
        h1 = h
        If w1 <= 0 Or h1 <= 0 Then
            Exit Sub
        End If
        Dim dr As DataRow = power.dt_tmp_use.NewRow
        dr.Item("x") = x1
        dr.Item("y") = y1
        dr.Item("w") = w1
        dr.Item("h") = h1
        power.dt_tmp_use.Rows.Add(dr)
    End Sub


    Public Function autoPs(ByVal bmp As Bitmap) As String

        Dim color_item As table_color_item
        Dim color_item_max As table_color_item
        Dim table_color_items As ArrayList
        Dim width As Int32
        width = bmp.Width
        Dim start_x As Int32
        Dim end_x As Int32
        Dim start_y As Int32
        Dim end_y As Int32
        start_y = 0
        start_x = 0
        Dim start_column As Boolean
        Dim end_column As Boolean
        Dim start_row As Boolean
        Dim end_row As Boolean
        start_column = False
        start_row = False
        end_row = False
        end_column = False
        Dim rec As Rectangle = New Rectangle(0, 0, bmp.Width, bmp.Height)
        ' LockBits with Format24bppRgb gives three bytes per pixel whatever the source format, and
        ' each scan line is Stride bytes long, which can exceed Width * 3.
        Dim bmpData As BitmapData = bmp.LockBits(rec, ImageLockMode.ReadWrite, _
              PixelFormat.Format24bppRgb)

        'Get the address of the first line.
        Dim ptr As IntPtr = bmpData.Scan0

        'Declare an array to hold the bytes of the bitmap.
        Dim bytes As Int32 = System.Math.Abs(bmpData.Stride) * bmp.Height

        Dim b_g_r As Byte
        Dim rgbValues(bytes - 1) As Byte

        ' Copy the RGB values into the array.
        Marshal.Copy(ptr, rgbValues, 0, bytes)
        Dim count As Int32
        count = 0


        Dim pic_table As DataTable = New DataTable
        Dim n As Integer

        ' One Int16 column per pixel column; the default of 255 is overwritten in every cell by
        ' the loop below.
        For n = 0 To bmpData.Width - 1
            Dim cl_n As DataColumn = New DataColumn()
            cl_n.ColumnName = "pic_col_" & n
            cl_n.DataType = System.Type.GetType("System.Int16")
            cl_n.DefaultValue = 255
            pic_table.Columns.Add(cl_n)
        Next

        Dim count_i As Int32
        Dim tminute As TimeSpan
        Dim ts1 As DateTime = Now

        Dim New_row As DataRow
        Dim row_value As String
        Dim total_click As Int32

        Dim color_value As Int16
        Dim r_color_value As Int16
        Dim g_color_value As Int16
        Dim b_color_value As Int16
        Dim max_color_value As Int16

        count_i = 0

        Dim key As String

        For j As Int32 = 0 To bmpData.Height - 1
            count_i = 0
            New_row = pic_table.NewRow
            row_value = ""
            For i As Int32 = 0 To bmpData.Width * 3 - 1 Step 3

                b_g_r = rgbValues(count)
                r_color_value = rgbValues(count + 1)
                max_color_value = rgbValues(count + 2)
                ' Sums the three channel bytes, so channel order does not matter; a sum below
                ' 382.5 counts as dark. For example 100+100+100 = 300 stores 0, while 200+200+0 =
                ' 400 stores 765.
                color_value = b_g_r + r_color_value + max_color_value
                If color_value < 127.5 * 3 Then
                    New_row.Item(count_i) = 0
                Else
                    New_row.Item(count_i) = 255 * 3
                End If
                count_i += 1
                row_value += color_value & ","
                count += 3
            Next
            pic_table.Rows.Add(New_row)
            row_value = row_value.Substring(0, row_value.Length - 1)
            ' Skips the padding at the end of each scan line: with Width 5 a row uses 15 bytes,
            ' and with Stride 16 one byte is skipped.
            count = count + (bmpData.Stride - bmpData.Width * 3)

        Next
        bmp.UnlockBits(bmpData)

        Dim ps As String
        ps = ""


        Dim n_ck As Integer
        ' Each glyph takes 12 consecutive rows of dt_font, so integer division gives the glyph
        ' count; 125 rows give 10 glyphs and the last 5 rows are never compared.
        n_ck = dt_font.Rows.Count \ 12
        Dim flag_can As Boolean()
        ' ReDim sets the upper bound, so the array has n_ck + 1 slots; only 0 to n_ck - 1 are
        ' used.
        ReDim flag_can(n_ck)

        For i = 0 To n_ck - 1
            flag_can(i) = True
        Next

        For j = 0 To pic_table.Columns.Count - 1


            For i = 0 To pic_table.Rows.Count - 1
                n_ck = dt_font.Rows.Count \ 12
                key = ""
                For k = 0 To n_ck - 1
                    ' Glyph k is dropped at the first mismatch: the image has a 13th row or more,
                    ' image column j has no font column j + 3, or the pixel text ("0" or "765")
                    ' differs from font row k * 12 + i. An image shorter or narrower than a glyph
                    ' is compared only against the glyph's top-left part.
                    If flag_can(k) = True AndAlso (i >= 12 OrElse j + 3 >= dt_font.Columns.Count OrElse _
                    pic_table.Rows(i).Item(j).ToString <> dt_font.Rows(k * 12 + i)(j + 3).ToString) Then
                        flag_can(k) = False
                    End If
                Next

            Next

        Next
        ' The first surviving glyph in table order wins and its word comes from its first row;
        ' with no survivor the result is a single space.
        For k = 0 To n_ck - 1
            If flag_can(k) Then
                ps = dt_font.Rows(k * 12).Item("word")
                Exit For
            End If
        Next
        Dim ts2 As DateTime = Now
        tminute = ts2.Subtract(ts1)
        If ps = "" Then
            ps = " "
        End If
        Return ps




    End Function

    Public Sub autoSplit(ByVal bmp As Bitmap)
        ' Replaces power.dt_tmp_use with a fresh table on each call, so regions from an earlier
        ' call are discarded; id auto-increments from 1.
        power.dt_tmp_use = New DataTable
        power.dt_tmp_use.TableName = "dt_tmp_use"

        Dim rdt As DataColumn = New DataColumn()

        rdt.ColumnName = "id"
        rdt.DataType = System.Type.GetType("System.Int32")
        rdt.AutoIncrement = True
        rdt.AutoIncrementSeed = 1
        rdt.AutoIncrementStep = 1
        rdt.Caption = "编号"
        power.dt_tmp_use.Columns.Add(rdt)

        rdt = New DataColumn()
        rdt.ColumnName = "name"
        rdt.DataType = System.Type.GetType("System.String")
        rdt.DefaultValue = ""
        rdt.Caption = "名称"

        power.dt_tmp_use.Columns.Add(rdt)

        rdt = New DataColumn()
        rdt.ColumnName = "x"
        rdt.DataType = System.Type.GetType("System.Int32")
        rdt.DefaultValue = 0
        rdt.Caption = "位置x"

        power.dt_tmp_use.Columns.Add(rdt)


        rdt = New DataColumn()
        rdt.ColumnName = "y"
        rdt.DataType = System.Type.GetType("System.Int32")
        rdt.DefaultValue = 0
        rdt.Caption = "位置y"

        power.dt_tmp_use.Columns.Add(rdt)


        rdt = New DataColumn()
        rdt.ColumnName = "w"
        rdt.DataType = System.Type.GetType("System.Int32")
        rdt.DefaultValue = 0
        rdt.Caption = "宽度w"

        power.dt_tmp_use.Columns.Add(rdt)


        rdt = New DataColumn()
        rdt.ColumnName = "h"
        rdt.Caption = "高度h"
        rdt.DataType = System.Type.GetType("System.Int32")
        rdt.DefaultValue = 0

        power.dt_tmp_use.Columns.Add(rdt)

        Dim color_item As table_color_item
        Dim color_item_max As table_color_item
        Dim table_color_items As ArrayList
        Dim start_x As Int32
        Dim end_x As Int32
        Dim start_y As Int32
        Dim end_y As Int32
        ' start_x begins at the bitmap width and end_x at 0, so the first dark pixel found sets
        ' both through the min and max tests below.
        start_x = bmp.Width
        start_y = 0
        end_x = 0
        end_y = 0
        Dim start_column As Boolean
        Dim end_column As Boolean
        Dim start_row As Boolean
        Dim end_row As Boolean
        start_column = False
        start_row = False
        end_row = False
        end_column = False
        Dim rec As Rectangle = New Rectangle(0, 0, bmp.Width, bmp.Height)
        Dim bmpData As BitmapData = bmp.LockBits(rec, ImageLockMode.ReadWrite, _
              PixelFormat.Format24bppRgb)

        'Get the address of the first line.
        Dim ptr As IntPtr = bmpData.Scan0

        'Declare an array to hold the bytes of the bitmap.
        Dim bytes As Int32 = System.Math.Abs(bmpData.Stride) * bmp.Height

        Dim b_g_r As Byte
        Dim rgbValues(bytes - 1) As Byte

        ' Copy the RGB values into the array.
        Marshal.Copy(ptr, rgbValues, 0, bytes)
        Dim count As Int32
        count = 0


        Dim pic_table As DataTable = New DataTable
        Dim n As Integer

        For n = 0 To bmpData.Width - 1
            Dim cl_n As DataColumn = New DataColumn()
            cl_n.ColumnName = "pic_col_" & n
            cl_n.DataType = System.Type.GetType("System.Int16")
            cl_n.DefaultValue = 255
            pic_table.Columns.Add(cl_n)
        Next

        Dim count_i As Int32
        Dim tminute As TimeSpan
        Dim ts1 As DateTime = Now

        Dim New_row As DataRow
        Dim total_click As Int32

        Dim color_value As Int16
        Dim r_color_value As Int16
        Dim g_color_value As Int16
        Dim b_color_value As Int16
        Dim max_color_value As Int16

        count_i = 0

        For j As Int32 = 0 To bmpData.Height - 1
            count_i = 0
            New_row = pic_table.NewRow
            For i As Int32 = 0 To bmpData.Width * 3 - 1 Step 3

                b_g_r = rgbValues(count)
                r_color_value = rgbValues(count + 1)
                max_color_value = rgbValues(count + 2)
                color_value = b_g_r + r_color_value + max_color_value
                If color_value < 127.5 * 3 Then
                    New_row.Item(count_i) = 0
                Else
                    New_row.Item(count_i) = 255 * 3
                End If
                count_i += 1
                count += 3
            Next
            pic_table.Rows.Add(New_row)
            count = count + (bmpData.Stride - bmpData.Width * 3)

        Next

        'Copy the RGB values back to the bitmap
        Marshal.Copy(rgbValues, 0, ptr, bytes)

        ' Unlock the bits.
        bmp.UnlockBits(bmpData)

        Dim auto_height As Boolean
        Dim auto_width As Boolean
        Dim to_find_height As Int32
        Dim to_find_width As Int32
        Dim has_width As Boolean

        auto_width = False

        auto_height = False
        has_width = False


        ' start_y is the first row from the top with any value below 765, that is, a dark pixel;
        ' if the image has no dark pixel, start_y and end_y both stay 0.
        For i = 0 To pic_table.Rows.Count - 1
            For j = 0 To pic_table.Columns.Count - 1
                If pic_table.Rows.Item(i)(j) < 765 And _
                   start_row = False Then
                    start_y = i
                    start_row = True
                    Exit For
                End If
            Next
            If start_row = True Then
                Exit For
            End If
        Next

        ' end_y is the last dark row, found by scanning up from the bottom; every region added
        ' below shares this start_y to end_y span.
        For i = pic_table.Rows.Count - 1 To 0 Step -1
            For j = 0 To pic_table.Columns.Count - 1
                If pic_table.Rows.Item(i)(j) < 765 And end_row = False Then
                    end_y = i
                    end_row = True
                    Exit For
                End If
            Next
            If end_row = True Then
                Exit For
            End If

        Next

        ' auto_width is tested only once here; setting it inside the loop does not stop the column
        ' scan.
        If auto_width = False Then
            For j = 0 To pic_table.Columns.Count - 1
                has_width = False
                For i = 0 To pic_table.Rows.Count - 1
                    If pic_table.Rows.Item(i).Item(j) < 765 Then
                        has_width = True

                        If start_column = False Then
                            start_column = True
                        End If
                        end_x = j
                    End If
                    ' start_x and end_x track the leftmost and rightmost dark columns since the
                    ' last region was added.
                    If pic_table.Rows.Item(i).Item(j) < 765 And j <= start_x Then
                        start_x = j

                    End If
                    If pic_table.Rows.Item(i).Item(j) < 765 And j >= end_x Then

                        end_x = j
                    End If
                Next
                ' A region closes at the first blank column after dark ones, or at the last column
                ' if it is dark, and is kept only if it is not the full bitmap size. For width 10,
                ' dark rows 1 to 5 and dark columns 2-3 and 6-8, blank column 4 adds (2, 1, 2, 5)
                ' and blank column 9 adds (6, 1, 3, 5).
                If ((has_width = False And start_column = True) Or _
                   (has_width = True And j = pic_table.Columns.Count - 1)) AndAlso _
                   (end_x + 1 - start_x <> bmp.Width Or _
                   end_y + 1 - start_y <> bmp.Height) _
                   Then
                    add(start_x, start_y, end_x + 1 - start_x, end_y + 1 - start_y)

                    auto_width = True
                    ' Resets the horizontal bounds so the next dark column starts a new region.
                    start_x = bmp.Width
                    end_x = 0
                    start_column = False
                End If

            Next
        End If

        Dim tminute2 As DateTime = Now
        tminute = tminute2.Subtract(ts1)

    End Sub

End Module
