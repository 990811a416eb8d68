' Loads a source picture into the slicing control and provides the toolbar tools that edit its
' slices: delete, export, align, match sizes, even out spacing, switch drawing mode and set
' overlay transparency. Slices are rows of the table dt, with columns such as x, y, w, h, select
' and id. The alignment and sizing tools edit those rows in place and call update_cut_position for
' each row they touch. The spacing tools write through update_dt by id instead. Every layout tool
' ends by refreshing PictureBox1 so the painted slices follow the table. While _is_show_tab_item
' is set, deletion and export only take rows whose tab-item father and caption match the control's
' current ones, and import_pic resets scrolling, offsets and saved size before raising
' _import_pic.
Imports System.IO
Partial Public Class ctl_cut
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub _add_cutEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Delegate Sub _del_cutEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' This handler has no sender or arguments, unlike the others, which matches the bare
    ''' RaiseEvent _import_pic() call at the end of import_pic.
    ''' </summary>
    Public Delegate Sub _import_picEventHandler()
    Public Delegate Sub _select_cutEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Delegate Sub _update_cut_moveEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Delegate Sub _update_cut_sizeEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Delegate Sub _update_panel_propertyEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Deletes every selected slice by finding one, removing it and rescanning from row 0, until a
    ''' full pass finds none; the Do loop exits only on such a pass.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim i As Int32
        Dim is_break As Boolean
        Do
            is_break = False
            ' The upper bound of a VB For loop is evaluated once, so the loop must be left right
            ' after a removal; going on would shift later rows down and run past the new row
            ' count.
            For i = 0 To dt.Rows.Count - 1
                '限制只允许删除同类伸缩区内部的切片
                If _is_show_tab_item = True Then
                    ' While a tab item is shown, a row is skipped unless it is a tab-item row with
                    ' the same father and caption, so slices in other tab items survive the
                    ' delete.
                    If dt.Rows(i).Item("is_html_tab_item") <> "1" Or _
                        _is_html_tab_item_father <> dt.Rows(i).Item("is_html_tab_item_father") Or _
                        _is_html_tab_item_caption <> dt.Rows(i).Item("is_html_tab_item_caption") Then

                        Continue For
                    End If
                End If
                ' Only rows whose select flag is True are removed; unselected rows are stepped
                ' over on every pass.
                If dt.Rows(i).Item("select") = True Then
                    ' flag_select_index holds selected row indexes wrapped in commas, such as
                    ' ",2,5,". The removed index goes, and later ones move down with their rows.
                    flag_select_index = shift_select_index(flag_select_index, i)
                    ' Removing the row shifts every later row's index down by one, the same shift
                    ' already applied to flag_select_index, which keeps the two in step.
                    dt.Rows.Remove(dt.Rows(i))
                    is_break = True
                    Exit For
                End If
            Next
            If is_break = False Then
                Exit Do
            End If
        Loop
        ' Select-all empties the whole table, ignoring the tab-item filter above, and then clears
        ' its own flag so the next delete starts from a normal selection.
        If flag_select_all = True Then
            dt.Rows.Clear()
            flag_select_all = False
        End If

        ' Listeners are notified even when nothing was selected, so they must cope with an
        ' unchanged table.
        RaiseEvent _del_cut(sender, e)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click


        ' Exports only the slices in scope: all non-tab-item rows, or just the rows of the current
        ' tab item. Apostrophes in the caption are doubled so the caption stays a valid quoted
        ' literal in the DataTable filter expression.
        If _is_show_tab_item = False Then
            Dim dt As DataTable
            dt = GetDataTableFromDataTable(power.dt, "is_html_tab_item<>'1'", "")
            out_pic(dt, Me, power.div_name, False)
        Else
            Dim dt As DataTable
            dt = GetDataTableFromDataTable(power.dt, "is_html_tab_item='1' and " & _
            "is_html_tab_item_father='" & _is_html_tab_item_father & "' and is_html_tab_item_caption='" & _is_html_tab_item_caption.Replace("'", "''") & "'", "")
            out_pic(dt, Me, div_name, False)
        End If

    End Sub

    ''' <summary>
    ''' Same filtering as ToolStripButton3; the only change in the out_pic call is True as its last
    ''' argument instead of False.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        If _is_show_tab_item = False Then
            Dim dt As DataTable
            dt = GetDataTableFromDataTable(power.dt, "is_html_tab_item<>'1'", "")
            out_pic(dt, Me, div_name, True)
        Else
            Dim dt As DataTable
            dt = GetDataTableFromDataTable(power.dt, "is_html_tab_item='1' and " & _
                "is_html_tab_item_father='" & _is_html_tab_item_father & "' and is_html_tab_item_caption='" & _is_html_tab_item_caption.Replace("'", "''") & "'", "")
            out_pic(dt, Me, div_name, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks an image file from the desktop by default and hands it to import_pic; the first filter
    ''' entry covers every listed extension at once.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim myOpenDialog As New OpenFileDialog
        ' FileName starts empty and the dialog's result is not read, so a cancelled dialog is
        ' detected further down by FileName still being blank.
        myOpenDialog.FileName = ""
        myOpenDialog.Filter = "All Image Files(*.psd,*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.psd;*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;" & _
        "|PSD(*.psd)|*.psd|PNG(*.png)|*.png" & _
        "|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg" & _
        "|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
        myOpenDialog.FilterIndex = 1
        myOpenDialog.RestoreDirectory = True
        myOpenDialog.Title = "Open"
        myOpenDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        myOpenDialog.ShowDialog()

        If myOpenDialog.FileName.Trim = "" Then
            Exit Sub
        End If

        ' import_pic catches its own errors and returns False, so this message only covers an
        ' exception thrown outside that handler.
        Try
            import_pic(myOpenDialog.FileName, Me)
        Catch ex As Exception
            MessageBox.Show("Error occured when opening file!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Loads fileName into Ctl_cut1.pic_image, then resets that control's scroll bars, offsets and
    ''' saved size and records the path. It returns True on success. A name containing ".gl", a PSD
    ''' load failure with a known code, or any exception gives False, and in those cases the event
    ''' is not raised.
    ''' </summary>
    Public Function import_pic(ByVal fileName As String, ByVal Ctl_cut1 As ctl_cut) As Boolean
        Try
            '置入图片及打开gif动画
            If fileName.IndexOf(".gl") <> -1 Then
                Return False
            ElseIf fileName.ToLower.IndexOf(".psd") <> -1 Then
                Dim cPSD As SimplePsd.CPSD
                cPSD = New SimplePsd.CPSD
                Dim iRet As Int32
                ' Load returns 0 on success and negative codes for failures; each code from -1 to
                ' -6 gets its own message and a False result.
                iRet = cPSD.Load(fileName)
                If (iRet = 0) Then

                    '   显示PSD基本信息
                    Dim iComp As Int32
                    iComp = cPSD.GetCompression()
                    Dim szComp As String
                    szComp = "Unknown"
                    Select Case (iComp)
                        Case 0
                            szComp = "Raw data"
                        Case 1
                            szComp = "RLE"
                        Case 2
                            szComp = "ZIP without prediction"
                        Case 3
                            szComp = "ZIP with prediction"
                    End Select

                    Dim bit As Bitmap
                    ' The bitmap is built from the GDI bitmap handle the PSD reader produces for
                    ' the composite image.
                    bit = System.Drawing.Image.FromHbitmap(cPSD.GetHBitmap())
                    Ctl_cut1.pic_image = bit
                Else
                    ' A code other than 0 and -1 to -6 shows no message, and the method goes on
                    ' with whatever pic_image already held.
                    If (iRet = -1) Then
                        MessageBox.Show("不能打开文件")
                        Return False
                    ElseIf (iRet = -2) Then
                        MessageBox.Show("Invalid (or unknown) File Header")
                        Return False
                    ElseIf (iRet = -3) Then
                        MessageBox.Show("Invalid (or unknown) ColourMode Data block")
                        Return False
                    ElseIf (iRet = -4) Then
                        MessageBox.Show("Invalid (or unknown) Image Resource block")
                        Return False
                    ElseIf (iRet = -5) Then
                        MessageBox.Show("Invalid (or unknown) Layer and Mask Information section")
                        Return False
                    ElseIf (iRet = -6) Then
                        MessageBox.Show("Invalid (or unknown) Image Data block")
                        Return False
                    End If
                End If
            Else
                Dim myStream As FileStream
                Dim StrmLen As Int32
                ' The whole file is read into a byte array and the stream closed before decoding.
                ' GDI+ needs the source stream for the image's lifetime, so decoding from a
                ' MemoryStream lets the file itself be released.
                myStream = New FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
                StrmLen = myStream.Length
                Dim myBin(StrmLen - 1) As Byte
                myStream.Read(myBin, 0, StrmLen)
                myStream.Close()

                Dim bit As Image = Bitmap.FromStream(New IO.MemoryStream(myBin))

                Ctl_cut1.pic_image = bit
            End If

            ' Scrolling restarts at the top-left, and each bar is shown only when the image is
            ' larger than the picture box in that direction.
            Ctl_cut1.VScrollBar1.Value = 0
            Ctl_cut1.HScrollBar1.Value = 0
            If (Ctl_cut1.pic_image.Height - Ctl_cut1.PictureBox1.Height <= 0) Then
                Ctl_cut1.VScrollBar1.Visible = False
            Else
                Ctl_cut1.VScrollBar1.Visible = True
                ' The range is the overflow plus an 80-pixel margin; for example, an image 1000
                ' high in a box 600 high gives a Maximum of 480.
                Ctl_cut1.VScrollBar1.Maximum = (Ctl_cut1.pic_image.Height - Ctl_cut1.PictureBox1.Height) + 80
            End If


            If (Ctl_cut1.pic_image.Width - Ctl_cut1.PictureBox1.Width <= 0) Then
                Ctl_cut1.HScrollBar1.Visible = False
            Else
                Ctl_cut1.HScrollBar1.Visible = True
                Ctl_cut1.HScrollBar1.Maximum = (Ctl_cut1.pic_image.Width - Ctl_cut1.PictureBox1.Width) + 80
            End If

            ' Centres the image horizontally in the box: a box 800 wide and an image 600 wide give
            ' _x = 100. An image wider than the box gives a negative _x. The top is fixed 40
            ' pixels down.
            Ctl_cut1._x = CInt((Ctl_cut1.PictureBox1.ClientRectangle.Width - Ctl_cut1.pic_image.Width) / 2)
            Ctl_cut1._y = 40
            Ctl_cut1._old_x = Ctl_cut1._x
            Ctl_cut1._old_y = Ctl_cut1._y

            ' Saves the image size as loaded, for later comparison by other code.
            old_width = Ctl_cut1.pic_image.Width
            old_height = Ctl_cut1.pic_image.Height

            ' Row 0 of dt_system_set must already exist to hold the source path; the toolbar label
            ' shows the same path.
            dt_system_set.Rows(0).Item("source_pic") = fileName
            tsb_pic_file.Text = fileName

            RaiseEvent _import_pic()
            Return True
        Catch e As Exception
            WriteErr(e, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Enters the "ul" drawing mode. The other mode buttons are unchecked so only one shows as
    ''' active, and the cross cursor marks drawing.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_ul.Click
        power.operation_flag = "ul"
        Me.tsb_select.Checked = False
        tsb_move.Checked = False
        tsb_div.Checked = False
        tsb_li.Checked = False
        Me.Cursor = Cursors.Cross
    End Sub

    ''' <summary>
    ''' Same as the ul button but sets the "li" mode and unchecks tsb_ul instead of tsb_li.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_li.Click
        power.operation_flag = "li"
        Me.tsb_select.Checked = False
        tsb_move.Checked = False
        tsb_div.Checked = False
        tsb_ul.Checked = False
        Me.Cursor = Cursors.Cross
    End Sub

    ''' <summary>
    ''' Enters background-move mode with a hand cursor. This button writes the unqualified
    ''' operation_flag, while the ul and li buttons write power.operation_flag.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_move.Click
        Me.Cursor = Cursors.Hand
        Me.tsb_select.Checked = False
        tsb_div.Checked = False
        tsb_ul.Checked = False
        tsb_li.Checked = False
        operation_flag = "bg_move"
    End Sub
    ''' <summary>
    ''' Switches every toolbar item to icon-only display; the matching handler below restores icon
    ''' and text.
    ''' </summary>
    Private Sub 隐藏文本ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 隐藏文本ToolStripMenuItem.Click
        Dim i As ToolStripItem
        For Each i In Me.ToolStrip1.Items
            i.DisplayStyle = ToolStripItemDisplayStyle.Image
        Next
    End Sub

    Private Sub 显示文本ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 显示文本ToolStripMenuItem.Click
        Dim i As ToolStripItem
        For Each i In Me.ToolStrip1.Items
            i.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        Next
    End Sub

    ''' <summary>
    ''' The first selected row in table order is the anchor. Its x is kept, and each later selected
    ''' row takes that x, so their left edges line up.
    ''' </summary>
    Private Sub ToolStripButton左对齐_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton左对齐.Click
        Dim i As Int32
        Dim x As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then

                If x = -1 Then
                    x = dt.Rows(i).Item("x")
                Else
                    dt.Rows(i).Item("x") = x
                End If
                update_cut_position(i)
            End If
        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Despite the button's name, this centres selected slices on the widest one along x: the new x
    ''' is the widest x plus half the width difference. A widest slice at x 20 and w 100 puts a
    ''' slice of w 40 at x 50.
    ''' </summary>
    Private Sub ToolStripButton垂直居中对齐_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton垂直居中对齐.Click
        Dim i As Int32
        Dim w_max_index As Int32 = -1
        Dim w_max As Int32 = -1
        Dim x As Int32
        For i = 0 To dt.Rows.Count - 1
            ' The strict < keeps the first of several equally wide slices as the reference.
            If dt.Rows(i).Item("select") And w_max < dt.Rows(i).Item("w") Then
                w_max = dt.Rows(i).Item("w")
                x = dt.Rows(i).Item("x")
            End If
        Next
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then
                dt.Rows(i).Item("x") = x + (w_max - dt.Rows(i).Item("w")) / 2

                update_cut_position(i)
            End If
        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' The anchor's right edge is x + w. The others are placed so their right edges meet it: a
    ''' right edge of 60 puts a slice of w 20 at x 40.
    ''' </summary>
    Private Sub ToolStripButton右对齐_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton右对齐.Click
        Dim i As Int32
        Dim x As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then

                If x = -1 Then
                    x = dt.Rows(i).Item("x") + dt.Rows(i).Item("w")
                Else
                    dt.Rows(i).Item("x") = x - dt.Rows(i).Item("w")
                End If
                update_cut_position(i)
            End If
        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Top alignment: later selected rows take the first selected row's y.
    ''' </summary>
    Private Sub ToolStripButton上对齐_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton上对齐.Click
        Dim i As Int32
        Dim y As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then

                If y = -1 Then
                    y = dt.Rows(i).Item("y")
                Else
                    dt.Rows(i).Item("y") = y
                End If
                update_cut_position(i)
            End If
        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Bottom alignment: the first selected row fixes the bottom edge y + h, and every other row
    ''' gets y = bottom - h.
    ''' </summary>
    Private Sub ToolStripButton下对齐_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton下对齐.Click
        Dim i As Int32
        Dim y As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then

                If y = -1 Then
                    y = dt.Rows(i).Item("y") + dt.Rows(i).Item("h")
                Else
                    dt.Rows(i).Item("y") = y - dt.Rows(i).Item("h")
                End If
                update_cut_position(i)
            End If
        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Centres selected slices on the tallest one along y, the mirror of the width-based handler
    ''' above.
    ''' </summary>
    Private Sub ToolStripButton水平居中对齐_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton水平居中对齐.Click
        Dim i As Int32
        Dim h_max As Int32 = -1
        Dim y As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") And h_max < dt.Rows(i).Item("h") Then
                h_max = dt.Rows(i).Item("h")
                y = dt.Rows(i).Item("y")
            End If
        Next
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then
                dt.Rows(i).Item("y") = y + (h_max - dt.Rows(i).Item("h")) / 2

                update_cut_position(i)
            End If
        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Copies both width and height of the first selected slice to every other selected slice;
    ''' positions are unchanged.
    ''' </summary>
    Private Sub ToolStripButton完全相同_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton完全相同.Click
        Dim i As Int32
        Dim h As Int32 = -1
        Dim w As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then
                If w = -1 Then
                    w = dt.Rows(i).Item("w")
                    h = dt.Rows(i).Item("h")
                Else
                    dt.Rows(i).Item("w") = w
                    dt.Rows(i).Item("h") = h
                End If
                update_cut_position(i)
            End If

        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Copies the first selected slice's height to the rest of the selection.
    ''' </summary>
    Private Sub ToolStripButton高度一致_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton高度一致.Click
        Dim i As Int32
        Dim h As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then
                If h = -1 Then
                    h = dt.Rows(i).Item("h")
                Else
                    dt.Rows(i).Item("h") = h
                End If
                update_cut_position(i)
            End If

        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Copies the first selected slice's width to the rest of the selection.
    ''' </summary>
    Private Sub ToolStripButton宽度一致_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton宽度一致.Click
        Dim i As Int32
        Dim w As Int32 = -1
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("select") Then
                If w = -1 Then
                    w = dt.Rows(i).Item("w")
                Else
                    dt.Rows(i).Item("w") = w
                End If
                update_cut_position(i)

            End If

        Next
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' Evens out the vertical gaps between selected slices, sorted by y, keeping the first and last
    ''' slices fixed. It needs at least three slices and a positive gap between every neighbouring
    ''' pair; with any overlap or touching pair nothing moves.
    ''' </summary>
    Private Sub ToolStripButton垂直间距相同_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton垂直间距相同.Click
        Try
            Dim kk As Int32
            Dim k As Int32 = 0
            Dim sum_split As Int32
            Dim sum_row_count As Int32
            Dim sum_row_index As Int32 = 0
            Dim avg_split As Int32
            Dim y As Int32
            Dim j As Int32
            Dim dt_select_index_y As DataTable = GetDataTableFromDataTable(dt, "select=true", "y")
            If dt_select_index_y.Rows.Count < 3 Then
                Exit Sub
            End If
            ' Sums only the positive gaps and counts them, so the check below can tell whether
            ' every pair was separated.
            For kk = 1 To dt_select_index_y.Rows.Count - 1
                If dt_select_index_y.Rows(kk).Item("y") > dt_select_index_y.Rows(kk - 1).Item("y") + dt_select_index_y.Rows(kk - 1).Item("h") Then
                    sum_split = sum_split + (dt_select_index_y.Rows(kk).Item("y") - (dt_select_index_y.Rows(kk - 1).Item("y") + dt_select_index_y.Rows(kk - 1).Item("h")))
                    sum_row_index = sum_row_index + 1
                End If
            Next
            sum_row_count = dt_select_index_y.Rows.Count
            If sum_row_count - 1 = sum_row_index Then
                ' Example: slices at y 0, 20 and 50, each 10 high, give gaps of 10 and 20, so the
                ' sum is 30 and the average 15. The middle slice moves to y 25, leaving gaps of 15
                ' and 15. CInt rounding means the last gap absorbs any remainder.
                avg_split = CInt(sum_split / (dt_select_index_y.Rows.Count - 1))

                y = dt_select_index_y.Rows(0).Item("y") + dt_select_index_y.Rows(0).Item("h")
                j = 0
                For k = 1 To dt_select_index_y.Rows.Count - 2

                    ' The sorted copy's row order differs from dt's, so changes are written back
                    ' by id instead of by index.
                    update_dt(dt, dt_select_index_y.Rows(k).Item("id"), "y", y + avg_split)
                    y = y + avg_split + dt_select_index_y.Rows(k).Item("h")
                Next
            End If
            PictureBox1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Horizontal version of the equal-spacing tool: slices are sorted by x, and w is used for the
    ''' gaps.
    ''' </summary>
    Private Sub ToolStripButton水平间距相同_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton水平间距相同.Click
        Try
            Dim kk As Int32
            Dim k As Int32 = 0
            Dim sum_split As Int32
            Dim sum_row_count As Int32
            Dim sum_row_index As Int32 = 0
            Dim avg_split As Int32
            Dim x As Int32
            Dim j As Int32
            Dim dt_select_index_x As DataTable = GetDataTableFromDataTable(dt, "select=true", "x asc")
            If dt_select_index_x.Rows.Count < 3 Then
                Exit Sub
            End If
            For kk = 1 To dt_select_index_x.Rows.Count - 1
                If dt_select_index_x.Rows(kk).Item("x") > dt_select_index_x.Rows(kk - 1).Item("x") + dt_select_index_x.Rows(kk - 1).Item("w") Then
                    sum_split = sum_split + (dt_select_index_x.Rows(kk).Item("x") - (dt_select_index_x.Rows(kk - 1).Item("x") + dt_select_index_x.Rows(kk - 1).Item("w")))
                    sum_row_index = sum_row_index + 1
                End If
            Next
            sum_row_count = dt_select_index_x.Rows.Count
            If sum_row_count - 1 = sum_row_index Then
                avg_split = CInt(sum_split / (sum_row_count - 1))

                x = dt_select_index_x.Rows(0).Item("x") + dt_select_index_x.Rows(0).Item("w")
                j = 0
                For k = 1 To dt_select_index_x.Rows.Count - 2

                    update_dt(dt, dt_select_index_x.Rows(k).Item("id"), "x", x + avg_split)
                    x = x + avg_split + dt_select_index_x.Rows(k).Item("w")
                Next
            End If
            PictureBox1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Repaints so the paint code can pick up the new check state of the show-text option.
    ''' </summary>
    Private Sub ts_show_word_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ts_show_word.CheckStateChanged
        PictureBox1.Refresh()

    End Sub

    Private Sub ts_show_word_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts_show_word.Click

    End Sub

    ''' <summary>
    ''' Each transparency item copies its caption to the drop-down button and sets transparency to
    ''' its value, from 1 to 100, then repaints the overlay.
    ''' </summary>
    Private Sub tsm_tmd_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_10.Click
        tsb_tmd.Text = tsm_tmd_10.Text

        transparency = 10
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_20.Click
        tsb_tmd.Text = tsm_tmd_20.Text

        transparency = 20
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_30.Click
        tsb_tmd.Text = tsm_tmd_30.Text

        transparency = 30
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_40.Click
        tsb_tmd.Text = tsm_tmd_40.Text

        transparency = 40
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_50.Click
        tsb_tmd.Text = tsm_tmd_50.Text

        transparency = 50
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_60.Click
        tsb_tmd.Text = tsm_tmd_60.Text

        transparency = 60
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_70.Click
        tsb_tmd.Text = tsm_tmd_70.Text

        transparency = 70
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_80.Click
        tsb_tmd.Text = tsm_tmd_80.Text

        transparency = 80
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_90.Click
        tsb_tmd.Text = tsm_tmd_90.Text

        transparency = 90
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_100.Click
        tsb_tmd.Text = tsm_tmd_100.Text

        transparency = 100
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_5.Click
        tsb_tmd.Text = tsm_tmd_5.Text

        transparency = 5
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_2.Click
        tsb_tmd.Text = tsm_tmd_2.Text

        transparency = 2
        PictureBox1.Refresh()
    End Sub

    Private Sub tsm_tmd_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsm_tmd_1.Click
        tsb_tmd.Text = tsm_tmd_1.Text

        transparency = 1
        PictureBox1.Refresh()
    End Sub

    Private Sub ToolStripContainer1_BottomToolStripPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripContainer1.Click

    End Sub

    Private Sub tsb_pic_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb_pic_file.Click

    End Sub

    ''' <summary>
    ''' Opens the website folder in the system file browser. If no folder is set, it asks for one
    ''' through the settings dialog but does not open the folder afterwards.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If site_path <> "" Then
            ' Windows' shell opens a folder given to Process.Start; Mono (6.6 on) can't, so there
            ' the folder goes to the desktop's opener, xdg-open, quoted as one argument.
            If IO.Path.DirectorySeparatorChar = "\"c Then System.Diagnostics.Process.Start(site_path) Else System.Diagnostics.Process.Start("xdg-open", """" & site_path & """")
        Else
            MessageBox.Show("Please Firstly Set the Directory for Your Website!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim fm As New systemSet
            fm.ShowDialog()
        End If

    End Sub

End Class
