''' <summary>
''' Turns the background entries in power.dt into sprite images. run_tj rebuilds dt_tj with one
''' summary row for each repeat-x width, one for each repeat-y width and one for small non-repeating
''' backgrounds. It then calls create_out_img, which puts a blank Bitmap sized from each summary row
''' into out_img_array at the same index. out_bg_img saves those bitmaps in cut.out_format, so the
''' two collections must stay in step, and init_dt_tj must run once before run_tj.
''' </summary>
Public Class out_bg
    Public filename As String
    Public pic As Image
End Class

Public Module out_bgs
    Public dt_tj As New DataTable
    Public now_dt_tj_index As Integer = 0
    ''' <summary>
    ''' Holds out_bg items in dt_tj row order; out_bg_img looks them up by row index.
    ''' </summary>
    Public out_img_array As New ArrayList

    ''' <summary>
    ''' Call once before run_tj, since adding an existing column name throws. Sizes, sums and counts
    ''' are Int16, so each holds at most 32767.
    ''' </summary>
    Public Sub init_dt_tj()
        Dim dc As DataColumn

        dc = New DataColumn
        dc.Caption = "类型"
        dc.ColumnName = "type"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = "横向重复背景"
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "宽度（高度）"
        dc.ColumnName = "w"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = "1"
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "高度总和"
        dc.ColumnName = "total_h"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = "0"
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "宽度总和"
        dc.ColumnName = "total_w"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = "0"
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "数量"
        dc.ColumnName = "num"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = "0"
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "文件名"
        dc.ColumnName = "filename"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "索引"
        dc.ColumnName = "index"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = "0"
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "当前宽度"
        dc.ColumnName = "now_w"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = "0"
        dt_tj.Columns.Add(dc)

        dc = New DataColumn
        dc.Caption = "当前高度"
        dc.ColumnName = "now_h"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = "0"
        dt_tj.Columns.Add(dc)
    End Sub

    Public Sub run_tj()
        Dim dr As DataRow
        '重置历史统计数据
        dt_tj.Rows.Clear()
        'gif,横向重复背景
        Dim t1 As DataTable = power.GetDataTableFromDataTable(power.dt, "is_bg_repert_x=true", "bg_width desc")
        Dim tmp_int As Integer = 0
        ' Rows arrive sorted by bg_width descending, so equal widths sit together and tmp_int
        ' holds the current group's width. Widths 30, 30, 20 with heights 5, 7, 4 give a width-30
        ' row with total_h 12 and num 2, then a width-20 row with total_h 4 and num 1.
        For i As Integer = 0 To t1.Rows.Count - 1
            If tmp_int = t1.Rows(i)("bg_width") Then
                dt_tj.Rows(dt_tj.Rows.Count - 1)("total_h") += t1.Rows(i)("h")
                dt_tj.Rows(dt_tj.Rows.Count - 1)("num") += 1
            End If
            ' A new width opens a summary row seeded with this entry's height. The first If has
            ' already handled a matching width, so only one branch fires per entry.
            If tmp_int <> t1.Rows(i)("bg_width") Then
                tmp_int = t1.Rows(i)("bg_width")
                dr = dt_tj.NewRow
                dr.Item("type") = "横向重复背景"
                dr.Item("w") = t1.Rows(i)("bg_width")
                dr.Item("total_h") = t1.Rows(i)("h")
                dr.Item("num") = 1
                dr.Item("filename") = "bg_repeat_x_" & tmp_int & "." & cut.out_format

                dt_tj.Rows.Add(dr)


            End If
        Next


        t1 = power.GetDataTableFromDataTable(power.dt, "is_bg_repert_y=true", "bg_width desc")
        tmp_int = 0

        'gif,纵向重复背景
        For i As Integer = 0 To t1.Rows.Count - 1
            ' Same grouping for vertical repeats, but widths are summed into total_w because these
            ' images sit side by side, while w keeps the shared bg_width.
            If tmp_int = t1.Rows(i)("bg_width") Then
                dt_tj.Rows(dt_tj.Rows.Count - 1)("total_w") += t1.Rows(i)("w")
                dt_tj.Rows(dt_tj.Rows.Count - 1)("num") += 1
            End If
            If tmp_int <> t1.Rows(i)("bg_width") Then
                tmp_int = t1.Rows(i)("bg_width")
                dr = dt_tj.NewRow
                dr.Item("type") = "纵向重复背景"
                dr.Item("w") = t1.Rows(i)("bg_width")
                dr.Item("total_w") = t1.Rows(i)("w")
                dr.Item("num") = 1
                dt_tj.Rows.Add(dr)
                dr.Item("filename") = "bg_repeat_y_" & tmp_int & "." & cut.out_format


            End If
        Next

        'png,不重复小背景
        t1 = power.GetDataTableFromDataTable(power.dt, "is_bg_out=true and (w<=50 or h<=50)", "w desc")
        ' The test is on power.dt, not t1, so this row exists whenever any entry exists, even if
        ' no small background matched; w and total_h then stay 0.
        If power.dt.Rows.Count > 0 Then
            dr = dt_tj.NewRow
            dr.Item("type") = "不重复小背景"
            dr.Item("w") = 0
            dr.Item("num") = 0
            dr.Item("filename") = "bgs." & cut.out_format
            dt_tj.Rows.Add(dr)
            tmp_int = 0
            ' w ends as the widest entry and total_h as the sum of heights, so the images stack
            ' vertically. Widths 40 and 25 with heights 10 and 12 give a 40 by 22 sheet.
            For i As Integer = 0 To t1.Rows.Count - 1
                If tmp_int < t1.Rows(i)("w") Then
                    tmp_int = t1.Rows(i)("w")
                    dt_tj.Rows(dt_tj.Rows.Count - 1)("w") = tmp_int
                End If
                dt_tj.Rows(dt_tj.Rows.Count - 1)("total_h") += t1.Rows(i)("h")
                dt_tj.Rows(dt_tj.Rows.Count - 1)("num") += 1
            Next
        End If
        ' Rebuilding the bitmaps here keeps out_img_array aligned with the refilled dt_tj.
        create_out_img()
    End Sub
    '生成输出用的image
    Public Sub create_out_img()
        out_img_array.Clear()
        For k As Integer = 0 To dt_tj.Rows.Count - 1
            Dim n As New out_bg
            Dim tmp_w As Integer
            Dim tmp_h As Integer
            n.filename = dt_tj.Rows(k)("filename")
            'gif,横向重复背景
            If dt_tj.Rows(k)("type") = "横向重复背景" Then
                tmp_w = dt_tj.Rows(k)("w")
                tmp_h = dt_tj.Rows(k)("total_h")
            End If
            'gif,纵向重复背景
            If dt_tj.Rows(k)("type") = "纵向重复背景" Then
                ' Vertical sheets are laid out sideways: the summed widths give the bitmap width,
                ' and the shared bg_width, stored in w, gives its height.
                tmp_w = dt_tj.Rows(k)("total_w")
                tmp_h = dt_tj.Rows(k)("w")
            End If
            'png,不重复小背景
            If dt_tj.Rows(k)("type") = "不重复小背景" Then
                tmp_w = dt_tj.Rows(k)("w")
                tmp_h = dt_tj.Rows(k)("total_h")
            End If
            ' A Bitmap cannot have a zero dimension, so an empty summary row gets a 10 by 10 image
            ' instead.
            If tmp_w = 0 Or tmp_h = 0 Then
                tmp_w = 10
                tmp_h = 10
            End If
            Dim bit As New Bitmap(tmp_w, tmp_h)
            n.pic = bit
            out_img_array.Add(n)
        Next
    End Sub
    Public Sub out_bg_img(ByVal file_path As String, ByVal filename As String)
        ' Nothing is written unless the css_sprite setting in the first dt_system_set row is "1".
        If power.dt_system_set.Rows(0)("css_sprite").ToString <> "1" Then
            Return
        End If
        For k As Integer = 0 To dt_tj.Rows.Count - 1
            Dim n As out_bg = out_img_array(k)

            Select Case cut.out_format
                Case "jpg"
                    ' JPEG output uses the encoder from power.GetEncoderInfo with a quality
                    ' parameter of 95.
                    Dim my_Quality As Integer = 95
                    Dim myEncoderParameter As New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, my_Quality)
                    Dim myImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo
                    myImageCodecInfo = power.GetEncoderInfo("image/jpeg")
                    Dim myEncoderParameters As New System.Drawing.Imaging.EncoderParameters(1)
                    myEncoderParameters.Param(0) = myEncoderParameter
                    ' Each image goes to file_path\images\filename\ under its own name, and any
                    ' existing file is deleted first.
                    Dim output_file As String = file_path & "\images\" & filename & "\" & n.filename
                    If IO.File.Exists(output_file) Then
                        IO.File.Delete(output_file)
                    End If
                    n.pic.Save(os_path(output_file), myImageCodecInfo, myEncoderParameters)
                    power.ChangeColor(output_file)

                Case "gif"
                    ' The bitmap is reduced to a palette by the octree quantizer before saving,
                    ' since GIF stores indexed colours.
                    Dim quantizer As New ImageQuantization.OctreeQuantizer(255, 8)
                    Dim gif_bitmap As Bitmap = quantizer.Quantize(n.pic)

                    Dim output_file As String = file_path & "\images\" & filename & "\" & n.filename
                    If IO.File.Exists(output_file) Then
                        IO.File.Delete(output_file)
                    End If
                    gif_bitmap.Save(os_path(output_file), System.Drawing.Imaging.ImageFormat.Gif)

                    power.ChangeColor(output_file)

                Case "png"
                    Dim output_file2 As String = file_path & "\images\" & filename & "\" & n.filename
                    If IO.File.Exists(output_file2) Then
                        IO.File.Delete(output_file2)
                    End If

                    ' PNG output is first saved with a 1_ prefix. power.deal_png then reads that
                    ' file and writes the final name, and ChangeColor runs on the result as in the
                    ' other formats.
                    n.pic.Save(os_path(file_path & "\images\" & filename & "\1_" & n.filename), System.Drawing.Imaging.ImageFormat.Png)
                    power.deal_png(file_path & "\images\" & filename & "\1_" & n.filename, output_file2)
                    power.ChangeColor(output_file2)
            End Select
        Next
    End Sub
End Module
