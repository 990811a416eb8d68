''' <summary>Design documents and slicing, through the main window's commands.</summary>
Public Class DesignTests
    Private Shared Function Cut1(ByVal w As frm_main) As ctl_cut
        Return Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
    End Function

    ' Opens path as the recent-files menu does: its item for the file is clicked.
    Private Shared Sub OpenRecent(ByVal w As frm_main, ByVal path As String)
        power.rc.add(path)
        Dim recent As ToolStripMenuItem = power.rc.mLastFile
        WithDialogs(Sub() recent.DropDownItems.OfType(Of ToolStripMenuItem)().First(Function(i) i.Tag.ToString.EndsWith(IO.Path.GetFileName(path))).PerformClick(), Sub(f) Click(f, "Yes", "OK"))
    End Sub

    <Fact>
    Public Sub Save_then_open_gives_the_same_rows()
        Dim w = MainWindow()
        Command(w, "File", "New")
        power.add(Cut1(w), 20, 30, 200, 40, "0", "", "")
        power.add(Cut1(w), 20, 80, 90, 50, "0", "", "")
        power.dt.Rows(1)("url") = "next.html"
        ' Absolute paths with no site path set: the out path is taken whole.
        power.dt_system_set.Rows(0)("path_is_absolute") = "1" : power.dt_system_set.Rows(0)("site_path") = "" : power.dt_system_set.Rows(0)("out_path") = "out"
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "round_trip.gl.xml")
        power.design_file_name = path
        Command(w, "File", "Save")
        Command(w, "File", "New")
        Assert.Equal(0, power.dt.Rows.Count)
        WithDialogs(Sub() Command(w, "File", "Open..."), Sub(f) ChooseFile(f, path))
        Assert.Equal(2, power.dt.Rows.Count)
        Assert.Equal("90", power.dt.Rows(1)("w").ToString)
        Assert.Equal("next.html", power.dt.Rows(1)("url").ToString)
        Assert.Equal("out/", power.all_path_is_absolute)
        power.dt_system_set.Rows(0)("path_is_absolute") = "0" : power.all_path_is_absolute = ""
        Assert.Equal(2, Field(Of uc_div_edit)(w, "Uc_div_edit1").TreeView1.Nodes(0).Nodes.Count)
        ' save_dt2 writes the design into the file it is given.
        Dim copy As String = IO.Path.Combine(IO.Path.GetTempPath(), "round_trip_copy.gl.xml")
        power.save_dt2(copy)
        Assert.True(IO.File.Exists(copy))
        Command(w, "File", "New")
        WithDialogs(Sub() Command(w, "File", "Open..."), Sub(f) ChooseFile(f, copy))
        Assert.Equal(2, power.dt.Rows.Count)
    End Sub

    ' Two blocks side by side, and a third down to the picture's bottom edge: the bands of rows
    ' are split again by columns, and the last band is kept.
    <Fact>
    Public Sub Image_split_registers_the_bottom_band_and_splits_a_band_by_columns()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim x As Integer = Cut1(w)._x, y As Integer = Cut1(w)._y
        Cut1(w)._x = 0 : Cut1(w)._y = 0
        Using b As New Bitmap(100, 60), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            g.FillRectangle(Brushes.Black, 10, 10, 30, 20)
            g.FillRectangle(Brushes.Black, 60, 10, 30, 20)
            g.FillRectangle(Brushes.Black, 10, 40, 80, 20)
            cut.autoDraw2(Cut1(w), b, cut.SetBitMapToBlackAndWhite(b), 0, 0)
        End Using
        Cut1(w)._x = x : Cut1(w)._y = y
        Dim slices = power.dt.Rows.Cast(Of DataRow).Select(Function(r) r("x") & "," & r("y") & "," & r("w") & "," & r("h")).ToList()
        Assert.Equal(4, slices.Count)
        Assert.Contains("10,40,80,20", slices)
        Assert.Contains("10,10,30,20", slices)
    End Sub

    <Fact>
    Public Sub A_design_missing_columns_gets_them_with_their_starting_values()
        Dim w = MainWindow()
        Command(w, "File", "New")
        power.add(Cut1(w), 20, 30, 200, 40, "0", "", "")
        power.dt.Columns.Remove("is_menu_font_size")
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "old_design.gl.xml")
        power.dt.DataSet.WriteXml(path, XmlWriteMode.WriteSchema)
        OpenRecent(w, path)
        Assert.True(power.dt.Columns.Contains("is_menu_font_size"))
        Assert.Equal("14", power.dt.Rows(0)("is_menu_font_size").ToString)
    End Sub

    <Fact>
    Public Sub Auto_slice_finds_the_two_blocks_of_the_picture()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim pic As String = TwoBlocksPicture()
        Cut1(w).import_pic(pic, Cut1(w))
        Command(w, "Slices", "Auto-slice the whole picture")
        Assert.Equal(2, power.dt.Rows.Count)
        Assert.Equal("120", power.dt.Rows(0)("w").ToString)
        Assert.Equal(2, Field(Of uc_div_edit)(w, "Uc_div_edit1").TreeView1.Nodes(0).Nodes.Count)
    End Sub

    ' Gaps of 5, 5 and 30 between four selected slices: the middle two move to the average gap, 13.
    <Fact>
    Public Sub Same_vertical_spacing_moves_the_middle_slices_to_the_average_gap()
        Dim w = MainWindow()
        Command(w, "File", "New")
        For Each y As Integer In {0, 15, 30, 70}
            power.add(Cut1(w), 50, y + 40, 50, 10, "0", "", "")
        Next
        For Each r As DataRow In power.dt.Rows
            r("select") = True
        Next
        Field(Of ToolStripButton)(Cut1(w), "ToolStripButton垂直间距相同").PerformClick()
        Assert.Equal("0,23,46,70", String.Join(",", power.dt.Rows.Cast(Of DataRow).Select(Function(r) r("y").ToString)))
    End Sub

    ' Undo, a new slice, then Undo again: the step before the new slice comes back as it was, and is saved.
    <Fact>
    Public Sub Undo_after_a_slice_added_past_an_undo_goes_back_to_the_step_before_it()
        Dim w = MainWindow()
        Command(w, "File", "New")
        power.add(Cut1(w), 20, 30, 200, 40, "0", "", "")
        power.add(Cut1(w), 20, 80, 90, 50, "0", "", "")
        Command(w, "Edit", "Undo")
        power.add(Cut1(w), 20, 140, 90, 50, "0", "", "")
        Command(w, "Edit", "Undo")
        Assert.Equal(1, power.dt.Rows.Count)
        ' What Save writes is what Undo shows.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "after_undo.gl.xml")
        power.design_file_name = path
        Command(w, "File", "Save")
        WithDialogs(Sub() Command(w, "File", "Open..."), Sub(f) ChooseFile(f, path))
        Assert.Equal(1, power.dt.Rows.Count)
    End Sub

    ' Two slices of the same place and size: one nests in the other, and both stay in the tree.
    <Fact>
    Public Sub Rebuild_nesting_keeps_two_slices_of_one_place_in_the_tree()
        Dim w = MainWindow()
        Command(w, "File", "New")
        power.add(Cut1(w), 20, 30, 200, 40, "0", "", "")
        power.add(Cut1(w), 20, 30, 200, 40, "0", "", "")
        Command(w, "Slices", "Rebuild nesting")
        Dim tree As TreeView = Field(Of uc_div_edit)(w, "Uc_div_edit1").TreeView1
        Assert.Equal(1, tree.Nodes(0).Nodes.Count)
        Assert.Equal(1, tree.Nodes(0).Nodes(0).Nodes.Count)
    End Sub

    <Fact>
    Public Sub A_history_version_is_listed_and_choosing_it_opens_it()
        Dim w = MainWindow()
        Command(w, "File", "New")
        power.add(Cut1(w), 20, 30, 200, 40, "0", "", "")
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "history_versions")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        power.design_file_name = IO.Path.Combine(folder, "page.gl")
        Command(w, "File", "Save")
        Command(w, "File", "Save history version")
        power.add(Cut1(w), 20, 80, 90, 50, "0", "", "")
        ' The File menu is opened as a user opens it; its history menu lists the version.
        Dim file As ToolStripMenuItem = Field(Of MenuStrip)(w, "MenuStrip1").Items.Cast(Of ToolStripMenuItem)().First(Function(x) x.Text = "&File")
        file.ShowDropDown()
        file.HideDropDown()
        Dim history As ToolStripMenuItem = power.rc1.mLastFile
        Assert.Equal(1, history.DropDownItems.Count)
        Assert.Matches("^&1 .*page_\d{14}\.gl$", history.DropDownItems(0).Text)
        WithDialogs(Sub() history.DropDownItems(0).PerformClick(), Sub(f) Click(f, "Yes", "OK"))
        Assert.Equal(history.DropDownItems(0).Tag.ToString, power.design_file_name)
        Assert.Equal(1, power.dt.Rows.Count)
    End Sub

    <Fact>
    Public Sub Split_by_image_analysis_adds_slices_at_the_dark_block()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim pic As String = IO.Path.Combine(IO.Path.GetTempPath(), "split_block.png")
        Using b As New Bitmap(400, 300), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            g.FillRectangle(Brushes.Black, 100, 80, 150, 60)
            ' The lower block is narrower: it ends before the upper one's right edge.
            g.FillRectangle(Brushes.Black, 100, 180, 100, 60)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Cut1(w).import_pic(pic, Cut1(w))
        power.add(Cut1(w), Cut1(w)._x + 50, Cut1(w)._y + 50, 300, 220, "0", "", "")
        Dim tree As TreeView = Field(Of uc_div_edit)(w, "Uc_div_edit1").TreeView1
        Field(Of uc_div_edit)(w, "Uc_div_edit1").refresh_tree()
        tree.SelectedNode = tree.Nodes(0).Nodes(0)
        Command(w, "Slices", "Split the selected slice by image analysis")
        Assert.Equal(4, power.dt.Rows.Count)
        ' The first new slice starts at the blocks' left edge, the third at the lower block's top.
        Assert.Equal("100", power.dt.Rows(1)("x").ToString)
        Assert.Equal("179", power.dt.Rows(3)("y").ToString)
    End Sub
End Class
