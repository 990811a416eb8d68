' Edits and exports the slice rows held in the shared dt table. Resizing drags rewrite a selected
' slice's x, y, w or h from mouse coordinates scaled by percent, then refresh its corner fields
' and area through update_cut_position. Deletion walks dt and the tree view, removing slices under
' the selected node and removing tab items together with their parent tab. Export runs out_pics,
' which calls out_pic for each row to crop the slice from the source image and save it as jpg, gif
' or png. Png output also passes through deal_png and ExecuteCmd, which run pngcrush on scratch
' copies in the startup folder.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.IO

Imports Microsoft.Win32
Imports System.Web.HttpServerUtility
Imports System.Windows.Forms
Imports System.math
Imports System.Drawing.Text
Imports System.threading
Partial Module power

    ''' <summary>
    ''' Derives the four corner points of row i from x, y, w and h: 1 is top-left, 2 top-right, 3
    ''' bottom-left and 4 bottom-right. For x=10, y=20, w=30, h=40 the corners are (10,20), (40,20),
    ''' (10,60) and (40,60), and area is 1200. It must run after any change to x, y, w or h so the
    ''' corner fields stay consistent.
    ''' </summary>
    Sub update_cut_position(ByVal i As Integer)
        '新精灵图坐标
        dt.Rows(i).Item("x1") = dt.Rows(i).Item("x")
        dt.Rows(i).Item("x2") = dt.Rows(i).Item("x") + dt.Rows(i).Item("w")
        dt.Rows(i).Item("x3") = dt.Rows(i).Item("x")
        dt.Rows(i).Item("x4") = dt.Rows(i).Item("x") + dt.Rows(i).Item("w")

        dt.Rows(i).Item("y1") = dt.Rows(i).Item("y")
        dt.Rows(i).Item("y2") = dt.Rows(i).Item("y")
        dt.Rows(i).Item("y3") = dt.Rows(i).Item("y") + dt.Rows(i).Item("h")
        dt.Rows(i).Item("y4") = dt.Rows(i).Item("y") + dt.Rows(i).Item("h")

        dt.Rows(i).Item("area") = dt.Rows(i).Item("w") * dt.Rows(i).Item("h") '面积


    End Sub

    ''' <summary>
    ''' Applies a resize drag to every selected slice. x and y are made relative to Ctl_cut1's
    ''' origin, then divided by percent to reach image pixels, and ps.direct picks which edge moves.
    ''' After each change, oldx and oldy are reset to the new position, field_len is recalculated
    ''' from the new size, and the corners are refreshed.
    ''' </summary>
    Public Sub update_cute_size(ByVal Ctl_cut1 As ctl_cut, ByVal x As Integer, ByVal y As Integer)
        'update 修改后的大小
        Dim rows As Integer
        Dim id As Integer

        x = x - Ctl_cut1._x
        y = y - Ctl_cut1._y

        ' flag_select_index holds row indexes separated by commas, with leading and trailing
        ' commas, so the split gives empty entries, which the loops skip.
        Dim select_list() As String = flag_select_index.Split(",")
        Select Case ps.direct
            ' Moving the left edge keeps the right edge fixed. With old x=100, w=50 and a new x of
            ' 80, w becomes 50+(100-80)=70, so the right edge stays at 150.
            Case "x"
                For rows = 0 To select_list.Length - 1
                    If select_list(rows) <> "" Then
                        id = select_list(rows)
                        Dim old_x As Integer = dt.Rows(id).Item("x")
                        dt.Rows(id).Item("x") = x / percent
                        dt.Rows(id).Item("w") = dt.Rows(id).Item("w") + (old_x - x / percent)
                        dt.Rows(id).Item("oldx") = dt.Rows(id).Item("x")
                        dt.Rows(id).Item("oldy") = dt.Rows(id).Item("y")
                        dt.Rows(id).Item("field_len") = count_field_len(dt.Rows(id).Item("w"), dt.Rows(id).Item("h"), dt.Rows(id).Item("is_bold"), dt.Rows(id).Item("font_size"))
                        update_cut_position(id)
                    End If

                Next
            ' Works like the left edge but vertically: the top edge moves and h grows or shrinks
            ' so the bottom edge stays put.
            Case "y"
                For rows = 0 To select_list.Length - 1
                    If select_list(rows) <> "" Then
                        id = select_list(rows)
                        Dim old_y As Integer = dt.Rows(id).Item("y")
                        dt.Rows(id).Item("y") = y / percent
                        dt.Rows(id).Item("h") = dt.Rows(id).Item("h") + (old_y - y / percent)
                        dt.Rows(id).Item("oldx") = dt.Rows(id).Item("x")
                        dt.Rows(id).Item("oldy") = dt.Rows(id).Item("y")
                        dt.Rows(id).Item("field_len") = count_field_len(dt.Rows(id).Item("w"), dt.Rows(id).Item("h"), dt.Rows(id).Item("is_bold"), dt.Rows(id).Item("font_size"))
                        update_cut_position(id)
                    End If
                Next
            ' For the right edge, width becomes the new right edge minus the unchanged x; a new
            ' edge of 180 with x=100 gives w=80.
            Case "w"
                For rows = 0 To select_list.Length - 1
                    If select_list(rows) <> "" Then
                        id = select_list(rows)
                        dt.Rows(id).Item("w") = x / percent - dt.Rows(id).Item("x")
                        dt.Rows(id).Item("oldx") = dt.Rows(id).Item("x")
                        dt.Rows(id).Item("oldy") = dt.Rows(id).Item("y")
                        dt.Rows(id).Item("field_len") = count_field_len(dt.Rows(id).Item("w"), dt.Rows(id).Item("h"), dt.Rows(id).Item("is_bold"), dt.Rows(id).Item("font_size"))
                        update_cut_position(id)
                    End If

                Next
            ' For the bottom edge, h becomes the new bottom edge minus the unchanged y.
            Case "h"
                For rows = 0 To select_list.Length - 1
                    If select_list(rows) <> "" Then
                        id = select_list(rows)
                        dt.Rows(id).Item("h") = y / percent - dt.Rows(id).Item("y")
                        dt.Rows(id).Item("oldx") = dt.Rows(id).Item("x")
                        dt.Rows(id).Item("oldy") = dt.Rows(id).Item("y")
                        dt.Rows(id).Item("field_len") = count_field_len(dt.Rows(id).Item("w"), dt.Rows(id).Item("h"), dt.Rows(id).Item("is_bold"), dt.Rows(id).Item("font_size"))
                        update_cut_position(id)
                    End If

                Next

        End Select
        ' Marks the document as having unsaved changes.
        all._is_Save = False
    End Sub

    ''' <summary>
    ''' Scans the installed image encoders for an exact, case-sensitive MIME type match and returns
    ''' Nothing when no encoder has it.
    ''' </summary>
    Public Function GetEncoderInfo(ByVal mimeType As String) As ImageCodecInfo
        Dim j As Integer
        Dim encoders() As ImageCodecInfo
        encoders = ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length - 1
            If encoders(j).MimeType.Equals(mimeType) Then
                Return encoders(j)
            End If
        Next j
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends a png through pngcrush using the fixed scratch files 1.png and 1_1.png in the
    ''' application folder. It then copies the result to new_filename and deletes the input and both
    ''' scratch files. new_filename must not already exist, since File.Copy here does not overwrite.
    ''' </summary>
    Sub deal_png(ByVal filename As String, ByVal new_filename As String)
        'deal the png small
        Dim startup_str As String = Application.StartupPath
        ' Leftover scratch files are removed first because File.Copy without overwrite throws if
        ' the target exists.
        If System.IO.File.Exists(startup_str & "\1.png") Then
            System.IO.File.Delete(startup_str & "\1.png")
        End If
        If System.IO.File.Exists(startup_str & "\1_1.png") Then
            System.IO.File.Delete(startup_str & "\1_1.png")
        End If
        System.IO.File.Copy(filename, startup_str & "\1.png")

        ExecuteCmd(startup_str & "\1.png", startup_str & "\1_1.png")
        System.IO.File.Copy(startup_str & "\1_1.png", new_filename)
        System.IO.File.Delete(filename)
        System.IO.File.Delete(startup_str & "\1.png")
        System.IO.File.Delete(startup_str & "\1_1.png")
    End Sub


    ''' <summary>
    ''' Searches the node tree depth-first for nodes whose Tag string equals id and removes them.
    ''' The children of a matched node are not searched further.
    ''' </summary>
    Public Sub del_tree_node(ByVal TreeView1 As TreeView, ByVal nodes As TreeNodeCollection, ByVal id As String)
        For Each treenode As TreeNode In nodes
            If treenode.Tag.ToString = id Then
                TreeView1.Nodes.Remove(treenode)
            Else
                del_tree_node(TreeView1, treenode.Nodes, id)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Removes the tab row whose id is father, together with every row whose
    ''' is_html_tab_item_father is father.
    ''' </summary>
    Public Sub del_tab_item(ByVal father As String)
        Dim i As Integer
        ' Each pass removes at most one row and then restarts the scan, because removing a row
        ' shifts the indexes the For loop is using. The loop ends after a full pass finds no
        ' match.
        While True
            Dim flag As Boolean = False
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("is_html_tab_item_father") = father Or dt.Rows(i).Item("id") = father Then
                    flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                    dt.Rows.Remove(dt.Rows(i))
                    flag = True
                    Exit For
                End If
            Next
            If flag Then
                Continue While
            Else
                Exit While
            End If
        End While

    End Sub
    ''' <summary>
    ''' Deletes every slice whose rootid path contains the selected node's tag, then handles
    ''' select-all and removes the selected ids' nodes from the tree. It does nothing if no node is
    ''' selected.
    ''' </summary>
    Public Sub DeleteTreeDiv(ByVal TreeView1 As TreeView)
        Dim i As Integer
        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If
        While True
            Dim flag As Boolean = False
            For i = 0 To dt.Rows.Count - 1
                ' rootid is a comma-wrapped list of ancestor tags, so matching ",tag," avoids
                ' hitting tags that merely contain the same digits, such as 1 inside 12.
                If dt.Rows(i).Item("rootid").ToString.IndexOf(("," & TreeView1.SelectedNode.Tag & ",")) <> -1 Then
                    ' Tab rows go through del_tab_item so that their item rows are removed with
                    ' them.
                    If dt.Rows(i).Item("is_html_tab").ToString = "1" Then
                        del_tab_item(dt.Rows(i).Item("id"))
                    Else
                        dt.Rows.Remove(dt.Rows(i))
                    End If
                    flag = True
                    Exit For
                End If
            Next
            If flag Then
                Continue While
            Else
                Exit While
            End If
        End While
        ' When everything was selected, all remaining rows are dropped and the flag is reset.
        If flag_select_all Then
            dt.Rows.Clear()
            flag_select_all = False
        End If
        ' flag_select_id is "," when empty. Otherwise it looks like ",3,7,", which is trimmed to
        ' "3,7" and yields ids 3 and 7 to remove from the tree.
        If flag_select_id <> "," Then
            Dim flag_select As String = flag_select_id.Substring(1, flag_select_id.Length - 2)
            If TreeView1.Nodes.Count > 0 Then
                Dim i1 As Integer
                Dim select_list() As String = flag_select.Split(",")
                For i1 = 0 To select_list.Length - 1
                    del_tree_node(TreeView1, TreeView1.Nodes, select_list(i1))
                Next
            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs pngcrush.exe without a window, stripping the gAMA, cHRM, iCCP and sRGB chunks from
    ''' infile into outfile, with both paths quoted so spaces survive. It waits for exit and returns
    ''' standard output if there is any, else standard error, else an empty string.
    ''' </summary>
    Public Function ExecuteCmd(ByVal infile As String, ByVal outfile As String)
        Dim p As Process
        Dim startInfo As ProcessStartInfo = New ProcessStartInfo("pngcrush.exe")
        startInfo.Arguments = " -rem gAMA -rem cHRM -rem iCCP -rem sRGB """ & infile & """ """ & outfile & """"
        startInfo.RedirectStandardError = True
        startInfo.RedirectStandardOutput = True
        startInfo.UseShellExecute = False
        startInfo.CreateNoWindow = True
        p = Process.Start(startInfo)
        Dim output As String = p.StandardOutput.ReadToEnd
        Dim errors As String = p.StandardError.ReadToEnd
        p.WaitForExit()
        p.Dispose()
        If output.Length <> 0 Then Return output
        If errors.Length <> 0 Then Return errors
        Return ""
    End Function

    ''' <summary>
    ''' Writes one slice to disk when its row is a background, repeating background, image or button
    ''' image; any other row returns True with no file. It returns False only for a zero or negative
    ''' width or height, after telling the user, and that makes out_pics stop the export.
    ''' </summary>
    Public Function out_pic(ByVal dr As DataRow, ByVal pic As Image, ByVal file_path As String, ByVal filename As String)
        If dr.Item("is_bg_out") = True Or dr.Item("is_bg_repert_x") = True Or dr.Item("is_bg_repert_y") = True Or dr.Item("is_img") = True Or dr.Item("is_button_img").ToString = "1" Then
            Dim width As Integer
            Dim height As Integer
            width = dr.Item("w")
            height = dr.Item("h")
            If width <= 0 Then
                MessageBox.Show("The width of slice is 0 or negative, please check the slice named as :" & dr.Item("name"), "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
            If height <= 0 Then
                MessageBox.Show("The height of slice is 0 or negative, please check the slice named as :" & dr.Item("name"), "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' A horizontally repeating background needs only a thin strip, so width comes from
            ' bg_width when set and is otherwise capped at 2 pixels. In css_sprite mode no
            ' separate file is written.
            If (dr.Item("is_bg_repert_x") = True) Then
                If dt_system_set.Rows(0).Item("css_sprite").ToString = "1" Then
                    Return True
                End If
                If dr.Item("bg_width").ToString <> "" Then
                    width = dr.Item("bg_width").ToString
                Else
                    If width > 2 Then
                        width = 2
                    End If
                End If
            End If

            ' Vertical repeat works the same way but sets height, which also reads the bg_width
            ' column.
            If (dr.Item("is_bg_repert_y") = True) Then
                If dt_system_set.Rows(0).Item("css_sprite").ToString = "1" Then
                    Return True
                End If
                If dr.Item("bg_width").ToString <> "" Then
                    height = dr.Item("bg_width").ToString
                Else
                    If height > 2 Then
                        height = 2
                    End If
                End If
            End If

            ' In css_sprite mode, background slices narrower or shorter than 51 pixels are not
            ' written as separate files.
            If dr.Item("is_bg_out") = True And (dr.Item("w") <= 50 Or dr.Item("h") <= 50) Then
                If dt_system_set.Rows(0).Item("css_sprite").ToString = "1" Then
                    Return True
                End If
            End If

            Dim desImage As New Bitmap(width, height)

            Dim desG As Graphics = Graphics.FromImage(desImage)


            ' srcR is the area inside the new bitmap and desR is the area of pic being copied,
            ' because DrawImage takes the destination first. With x=100, y=40, width=2 and
            ' height=30, pixels 100-101 by 40-69 of pic land at 0,0.
            Dim srcR As New Rectangle(0, 0, width, height)

            Dim desR As New Rectangle(dr.Item("x"), dr.Item("y"), width, height)

            desG.SmoothingMode = SmoothingMode.HighQuality
            desG.DrawImage(pic, srcR, desR, GraphicsUnit.Pixel)

            Dim filename_out As String
            Select Case cut.out_format
                Case "jpg"
                    Dim encoderParams As EncoderParameters
                    Dim ICI As ImageCodecInfo
                    Dim myEncoderParameter As EncoderParameter
                    Dim myEncoder As Imaging.Encoder

                    ' JPEG is saved through the encoder with a quality parameter of 95.
                    Dim quality As Integer = 95

                    myEncoder = Imaging.Encoder.Quality
                    myEncoderParameter = New EncoderParameter(myEncoder, quality)

                    ICI = GetEncoderInfo("image/jpeg")
                    encoderParams = New EncoderParameters(1)
                    encoderParams.Param(0) = myEncoderParameter
                    ' The output path is file_path\images\filename\filename_name.ext, and an
                    ' existing file is deleted before saving.
                    filename_out = file_path & "\images\" & filename & "\" & filename & "_" & dr.Item("name") & "." & cut.out_format
                    Try
                        If File.Exists(filename_out) Then
                            File.Delete(filename_out)
                        End If

                        desImage.Save(os_path(filename_out), ICI, encoderParams)
                        ChangeColor(filename_out)
                    Catch eer As Exception
                        ' Save errors are logged and swallowed, so out_pic still returns True.
                        WriteErr(eer, "")
                    End Try
                Case "gif"

                    ' GIF needs a palette, so the crop is first reduced by an octree quantizer
                    ' with 255 colors and 8 bits.
                    Dim quanitzer As ImageQuantization.OctreeQuantizer = New ImageQuantization.OctreeQuantizer(255, 8)
                    Dim quantized As Bitmap = quanitzer.Quantize(desImage)

                    filename_out = file_path & "\images\" & filename & "\" & filename & "_" & dr.Item("name") & "." & cut.out_format
                    If File.Exists(filename_out) Then
                        File.Delete(filename_out)
                    End If
                    quantized.Save(os_path(filename_out), Imaging.ImageFormat.Gif)
                    ChangeColor(filename_out)
                Case "png"
                    filename_out = file_path & "\images\" & filename & "\" & filename & "_" & dr.Item("name") & "." & cut.out_format
                    Try
                        If File.Exists(filename_out) Then
                            File.Delete(filename_out)
                        End If
                        ' The png is first saved under a name ending in "_". deal_png then crushes
                        ' it into the final name and deletes the intermediate file.
                        desImage.Save(os_path(file_path & "\images\" & filename & "\" & filename & "_" & dr.Item("name") & "_.png"), Imaging.ImageFormat.Png)
                        deal_png(file_path & "\images\" & filename & "\" & filename & "_" & dr.Item("name") & "_.png", filename_out)
                        ChangeColor(filename_out)
                    Catch eer As Exception
                        WriteErr(eer, "")
                    End Try
            End Select
            desG.Dispose()
            desImage.Dispose()
        End If
        Return True
    End Function
    ''' <summary>
    ''' Exports every row of the given table, which may be the full set or a tab's caption subset,
    ''' and shows progress in lbl and in the optional pb. It returns False on cancel or when out_pic
    ''' rejects a slice, and True otherwise.
    ''' </summary>
    Public Function out_pics(ByVal dt As DataTable, ByVal pic As Image, ByVal file_path As String, ByVal tmp As String, ByVal lbl As Label, ByVal pb As ProgressBar)
        Dim dr As DataRow
        Dim k As Integer

        Dim desImage As Bitmap
        Dim desG As Graphics
        Dim width1 As Integer
        Dim height1 As Integer
        Dim j As Integer
        Dim captions As String
        Dim tmp1() As String
        Dim dt_captions_id As DataTable
        If Not pb Is Nothing Then
            pb.Minimum = 0
        End If
        If Not pb Is Nothing Then
            pb.Maximum = dt.Rows.Count
        End If
        For k = 0 To dt.Rows.Count - 1
            lbl.Text = "Exporting " & k + 1 & "/" & dt.Rows.Count
            If Not pb Is Nothing Then
                If k < pb.Maximum Then
                    pb.Value = k
                End If
            End If
            ' Lets the form process events so the progress repaints and a cancel click can set
            ' all.is_out_cancel, which is checked before each row.
            Application.DoEvents()
            If all.is_out_cancel Then
                Return False
            End If
            ' A tab row is exported itself, then its area is cropped from newImage rather than
            ' pic. That crop becomes the source image for the tab's items, so item coordinates are
            ' read relative to the tab.
            If dt.Rows(k).Item("is_html_tab").ToString = "1" Then
                If out_pic(dt.Rows(k), pic, file_path, tmp) = False Then
                    Return False
                End If
                width1 = dt.Rows(k).Item("w")
                height1 = dt.Rows(k).Item("h")

                desImage = New Bitmap(width1, height1)

                desG = Graphics.FromImage(desImage)


                Dim srcR As New Rectangle(0, 0, width1, height1)

                Dim desR As New Rectangle(dt.Rows(k).Item("x"), dt.Rows(k).Item("y"), width1, height1)

                desG.DrawImage(newImage, srcR, desR, GraphicsUnit.Pixel)

                captions = dt.Rows(k).Item("is_html_tab_captions").ToString
                tmp1 = captions.Split(",")
                For j = 0 To tmp1.Length - 1
                    If tmp1(j) <> "" Then
                        ' Selects, from the full power.dt, the items that belong to this tab and
                        ' caption. Single quotes are doubled so the caption is valid inside the
                        ' filter expression.
                        dt_captions_id = GetDataTableFromDataTable(power.dt, "is_html_tab_item='1' and is_html_tab_item_father='" & dt.Rows(k).Item("id") & "' and is_html_tab_item_caption='" & tmp1(j).Replace("'", "''") & "'", "")
                        out_pics(dt_captions_id, desImage, file_path, tmp, lbl, pb)
                    End If
                Next
                desG.Dispose()
                desImage.Dispose()


            Else
                If out_pic(dt.Rows(k), pic, file_path, tmp) = False Then
                    Return False
                End If
            End If
            dr = dt.Rows(k)
            ' A row flagged as a switch whose type is exactly that text also makes
            ' swf_jquery_right_round_dot write its files into file_path.
            Select Case dr.Item("is_swf_switch").ToString
                Case "1"
                    Select Case dr.Item("is_swf_switch_type")
                        Case "Jquery switching mode with tiny dot in lower right corner"
                            swf_jquery_right_round_dot.out_file(file_path)
                    End Select
            End Select
        Next
        Return True
    End Function

End Module
