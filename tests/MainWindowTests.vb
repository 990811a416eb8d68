''' <summary>The main window's jobs, through the window as the program creates it.</summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Builds two slices on a fresh design, names the page "home" and sets menu, float, display and
    ''' opacity values straight in the slices' rows. It then generates the page and reads the result
    ''' from the code editor TextBox1 rather than from a file. Each slice id is the page file name
    ''' joined to the slice name, so a slice named x must appear as id="home_x".
    ''' </summary>
    <Fact>
    Public Sub Generate_writes_both_slices_into_the_page_code()
        Dim w = MainWindow()
        ' The test relies on File ▸ New leaving the design empty, so the two slices added next are
        ' rows 0 and 1, the indexes used below.
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        ' The two calls differ only in their third argument, 50 and then 120, so the second slice
        ' sits 70 below the first and, at a height of 60, does not overlap it.
        power.add(cut1, 50, 50, 100, 60, "0", "", "")
        power.add(cut1, 50, 120, 100, 60, "0", "", "")
        Field(Of ToolStripTextBox)(w, "file_name").Text = "home"
        ' A menu item given only its title and link, on a static page, is listed.
        Field(Of ToolStripComboBox)(w, "file_ext").Text = ".html"
        ' The menu content is a title and a link joined by "|". The title "Home" is what the
        ' assertion on ">Home</font>" looks for.
        power.dt.Rows(1)("is_menu") = "1" : power.dt.Rows(1)("is_menu_content") = "Home|news.html"
        ' A hidden menu block floated left keeps its hidden style.
        power.dt.Rows(1)("float") = "left" : power.dt.Rows(1)("display") = "0"
        ' An opacity of 5 is written as 0.05.
        power.dt.Rows(0)("FILTER_alpha") = "5"
        ' Unlike the export tests, which answer Yes and hand the output dialog a folder, every
        ' dialog here is answered with No or OK, and the generated code is read back from the
        ' editor.
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        Dim code As String = Field(Of ScintillaNet.Scintilla)(w, "TextBox1").Text
        ' Both ids are built from the rows' current names, so the check holds whatever names
        ' power.add gave the slices.
        Assert.Contains("id=""home_" & power.dt.Rows(0)("name").ToString & """", code)
        Assert.Contains("id=""home_" & power.dt.Rows(1)("name").ToString & """", code)
        Assert.Contains(">Home</font>", code)
        Assert.Contains("opacity: 0.05;", code)
        Assert.Contains("float:left;display:none;", code)
    End Sub

    ' On an include page a button slice keeps its button, and a showcase title with a quote stays
    ' inside its script string.
    <Fact>
    Public Sub Include_page_keeps_its_button_and_a_quoted_showcase_title()
        ' Builds an include page with a button slice and a showcase slice whose title carries an
        ' apostrophe.
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        power.add(cut1, 50, 50, 100, 60, "0", "", "")
        power.add(cut1, 50, 120, 100, 60, "0", "", "")
        Dim ext As ToolStripComboBox = Field(Of ToolStripComboBox)(w, "file_ext")
        ' The previous extension is kept so it can be put back once generating is done, and the
        ' ".html(Include)" choice does not reach later tests.
        Dim old As String = ext.Text
        ext.Text = ".html(Include)"
        ' The button's name, id and value come from the ctl_name and ctl_value fields, which is
        ' why "go" appears twice in the expected input tag.
        power.dt.Rows(0)("is_button") = "1" : power.dt.Rows(0)("ctl_name") = "go" : power.dt.Rows(0)("ctl_value") = "Go"
        power.dt.Rows(1)("is_swf_switch") = "1" : power.dt.Rows(1)("is_swf_switch_type") = "Focus"
        ' The showcase entry is title, link and image joined by "|". The apostrophe in "It's" is
        ' what the escaped form \' checked below must come from.
        power.dt.Rows(1)("is_swf_files") = "It's new|news.html|a.jpg"
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        ext.Text = old
        Dim code As String = Field(Of ScintillaNet.Scintilla)(w, "TextBox1").Text
        Assert.Contains("<input type=""submit"" name=""go"" id=""go"" value=""Go""", code)
        ' The title sits in a single-quoted script string, so its apostrophe must be escaped with
        ' a backslash or it would end the string early.
        Assert.Contains("var titles = 'It\'s new';", code)
    End Sub

    ' On a jsp page the showcases that read a data table walk its rows in Java.
    <Fact>
    Public Sub Jsp_page_showcases_read_their_table_rows_in_java()
        ' Adds one slice for each of three showcase types, all reading the same table, and checks
        ' that the jsp output loops over rows with a Java while for every one of them.
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        Dim ext As ToolStripComboBox = Field(Of ToolStripComboBox)(w, "file_ext")
        Dim old As String = ext.Text
        ext.Text = ".jsp"
        For Each type As String In {"Focus", "Bcastr3", "Pixviewer"}
            ' Each new slice is placed 70 lower than the one before, counted from the rows already
            ' there. The third slice, added when two rows exist, gets 50 + 70 × 2 = 190.
            power.add(cut1, 50, 50 + 70 * power.dt.Rows.Count, 100, 60, "0", "", "")
            ' The slice just added is the last row, so r always points at the slice this pass of
            ' the loop is setting up.
            Dim r As DataRow = power.dt.Rows(power.dt.Rows.Count - 1)
            r("is_swf_switch") = "1" : r("is_swf_switch_type") = type
            r("data_table") = "news" : r("img_field") = "pic" : r("template_item_field_title") = "title" : r("link_field") = "id"
        Next
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        ext.Text = old
        Dim code As String = Field(Of ScintillaNet.Scintilla)(w, "TextBox1").Text
        For Each r As DataRow In power.dt.Rows
            ' Every row must own a loop named after it, so a type that left out its Java loop
            ' fails here with that slice's name.
            Assert.Contains("while (rs_" & r("name").ToString & ".next()) {", code)
        Next
        ' No ADO-style .movenext call may appear anywhere in the jsp output.
        Assert.DoesNotContain(".movenext", code)
    End Sub

    ' On a php page the jQuery slide walks its table's rows in PHP; generated as static, a slice
    ' showing five rows opens the loop that it closes.
    <Fact>
    Public Sub Php_page_slide_reads_its_table_rows_in_php()
        Dim w = MainWindow()
        Command(w, "File", "New")
        power.add(Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1, 50, 50, 100, 60, "0", "", "")
        ' n is the slice name, which the generated PHP uses as the suffix of every variable that
        ' belongs to this slice.
        Dim r As DataRow = power.dt.Rows(0), n As String = power.dt.Rows(0)("name").ToString
        r("is_swf_switch") = "1" : r("is_swf_switch_type") = "Jquery switching mode with tiny dot in lower right corner"
        r("data_table") = "news" : r("img_field") = "pic" : r("template_item_field_title") = "title" : r("link_field") = "id"
        Dim ext As ToolStripComboBox = Field(Of ToolStripComboBox)(w, "file_ext")
        Dim old As String = ext.Text
        ext.Text = ".php"
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        Dim code As String = Field(Of ScintillaNet.Scintilla)(w, "TextBox1").Text
        ' The first run turns the slice into a jQuery slide, and its rows must be fetched into
        ' $r_n from $result_n.
        Assert.Contains("while($r_" & n & "=$db->fetch_row($result_" & n & ")){", code)
        Assert.Contains("<?php echo $lis_" & n & "; ?>", code)
        ' The second run turns the showcase off and clears the title field, leaving a plain slice
        ' that shows five rows.
        r("is_swf_switch") = "0" : r("template_item_field_title") = "" : r("data_top_num") = "5"
        ' The extension stays ".php" until after this static run, because both runs need it. This
        ' run's output is read from power.div_static_code, not from the editor.
        WithDialogs(Sub() Command(w, "Generate", "Static page and program files"), Sub(f) Click(f, "No", "OK"))
        ext.Text = old
        Assert.Contains("while($i_" & n & "<$j_" & n, power.div_static_code)
    End Sub
End Class

''' <summary>Page export: the written page of a two-slice design.</summary>
Public Class ExportTests
    ''' <summary>
    ''' Exports a two-slice php page named "shop" into a temp folder and reads the written file
    ''' back.
    ''' </summary>
    <Fact>
    Public Sub Exported_php_page_holds_both_slices_and_its_template_head()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        power.add(cut1, 50, 50, 100, 60, "0", "", "")
        power.add(cut1, 50, 120, 100, 60, "0", "", "")
        Field(Of ToolStripTextBox)(w, "file_name").Text = "shop"
        Field(Of ToolStripComboBox)(w, "file_ext").Text = ".php"
        ' The folder is reused between runs and not cleared, and shop.php is rewritten by each
        ' export.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "welvidor_export")
        IO.Directory.CreateDirectory(dir)
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"),
                    Sub(f)
                        ' Only the output settings dialog is given the folder, and picture export
                        ' is turned off, since these slices hold no picture.
                        If TypeOf f Is dlg_out_set Then
                            CType(f, dlg_out_set).txt_site_path.Text = dir
                            CType(f, dlg_out_set).out_pic.Checked = False
                        End If
                        ' Every other dialog gets whichever of Yes, OK or Confirm it offers.
                        Click(f, "Yes", "OK", "Confirm")
                    End Sub)
        ' The page starts with its script tag itself: a byte-order mark there would break header().
        Dim page As String = Text.Encoding.UTF8.GetString(IO.File.ReadAllBytes(IO.Path.Combine(dir, "shop.php")))
        ' The file is read as raw bytes and decoded with GetString because, unlike
        ' File.ReadAllText, GetString keeps a leading byte-order mark, so a mark in the file would
        ' show up in page.
        Assert.StartsWith("<?php header(""Content-Type: text/html; charset=UTF-8"")", page)
        Assert.Contains("id=""shop_" & power.dt.Rows(0)("name").ToString & """", page)
        Assert.Contains("id=""shop_" & power.dt.Rows(1)("name").ToString & """", page)
    End Sub

    ' A background slice and an image slice, exported with the page as PNG (through pngcrush) and as
    ' GIF (through the colour quantizer).
    <Fact>
    Public Sub Exported_page_writes_its_background_and_image_slices()
        ' Runs the same export twice, once per image format, with row 0 written out as a
        ' background and row 1 as an image. It checks the CSS url, the img src and the width of
        ' the written image file.
        Dim w = MainWindow()
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        Dim pic As String = TwoBlocksPicture()
        ' The format setting is kept here and put back once both runs are done, so the last run's
        ' "gif" does not carry over.
        Dim format As String = cut.out_format
        For Each fmt As String In {"png", "gif"}
            Command(w, "File", "New")
            cut1.import_pic(pic, cut1)
            ' Auto-slicing must produce at least two rows, because rows 0 and 1 are used below.
            Command(w, "Slices", "Auto-slice the whole picture")
            power.dt.Rows(0)("is_bg_out") = True
            power.dt.Rows(1)("is_img") = True
            cut.out_format = fmt
            Field(Of ToolStripTextBox)(w, "file_name").Text = "page"
            Field(Of ToolStripComboBox)(w, "file_ext").Text = ".html"
            Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "welvidor_images_" & fmt)
            ' The folder is cleared first so that files left by an earlier run cannot satisfy the
            ' assertions.
            If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
            IO.Directory.CreateDirectory(dir)
            WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"),
                        Sub(f)
                            If TypeOf f Is dlg_out_set Then
                                CType(f, dlg_out_set).txt_site_path.Text = dir
                                CType(f, dlg_out_set).out_pic.Checked = True
                            End If
                            Click(f, "Yes", "OK", "Confirm")
                        End Sub)
            Dim page As String = IO.File.ReadAllText(IO.Path.Combine(dir, "page.html"))
            ' Image files are named after the page and the slice and carry the run's format. A
            ' slice named x gives page_x.png in the first run and page_x.gif in the second, both
            ' under images/page/.
            Dim bg As String = "page_" & power.dt.Rows(0)("name").ToString & "." & fmt
            Dim img_file As String = "page_" & power.dt.Rows(1)("name").ToString & "." & fmt
            Assert.Contains("background-image: url(images/page/" & bg & ")", page)
            Assert.Contains("src='images/page/" & img_file & "'", page)
            ' The image is loaded from a copy of its bytes in memory, so the file is not held open
            ' the way Image.FromFile would hold it.
            Using img As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(IO.Path.Combine(dir, "images", "page", img_file))))
                Assert.Equal(200, img.Width)
            End Using
        Next
        cut.out_format = format
    End Sub

    ''' <summary>Generate ▸ Static page and program files, the CSS in its css folder, copied to a folder made for it.</summary>
    <Fact>
    Public Sub Static_export_copies_its_css_into_a_new_copy_folder()
        ' The argument goes into power.out_css_in for this one export only. The page's style must
        ' then be found in css/about.css inside the copy folder.
        Dim copy As String = StaticExport("3")
        Assert.Contains("#about_" & power.dt.Rows(0)("name").ToString, IO.File.ReadAllText(IO.Path.Combine(copy, "css", "about.css")))
    End Sub

    ''' <summary>The CSS in the image folder, with no images exported: both image folders are made for style.css.</summary>
    <Fact>
    Public Sub Static_export_writes_its_css_in_the_image_folders_without_images()
        Dim copy As String = StaticExport("2")
        ' copy is dir\copy, so GetDirectoryName(copy) is the site folder, and style.css must exist
        ' under images\about in both places.
        Assert.Contains("#about_", IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(copy), "images", "about", "style.css")))
        Assert.Contains("#about_", IO.File.ReadAllText(IO.Path.Combine(copy, "images", "about", "style.css")))
    End Sub

    ''' <summary>A one-slice page "about" exported with Copy CSS and no images into empty folders; returns the copy folder.</summary>
    Private Function StaticExport(ByVal css_in As String) As String
        ' Makes a one-slice page "about" and runs the static export with the given
        ' power.out_css_in value. The Finally block puts the old value back even when the export
        ' throws.
        Dim w = MainWindow()
        Command(w, "File", "New")
        power.add(Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1, 50, 50, 100, 60, "0", "", "")
        Field(Of ToolStripTextBox)(w, "file_name").Text = "about"
        Field(Of ToolStripComboBox)(w, "file_ext").Text = ".html"
        ' Both static-export tests share this folder, so it is deleted and made again, keeping one
        ' test's output from passing the other.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "welvidor_static")
        Dim copy As String = IO.Path.Combine(dir, "copy")
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        Dim old_css_in As String = power.out_css_in
        power.out_css_in = css_in
        Try
            WithDialogs(Sub() Command(w, "Generate", "Static page and program files"),
                        Sub(f)
                            If TypeOf f Is dlg_out_set1 Then
                                Dim d = CType(f, dlg_out_set1)
                                ' The copy folder is not created here, so the export itself has to
                                ' make it.
                                d.txt_site_path.Text = dir : d.txt_code_path.Text = dir : d.txt_copy_path.Text = copy
                                d.out_pic.Checked = False : d.out_css1.Checked = True
                            End If
                            Click(f, "Yes", "OK", "Confirm")
                        End Sub)
        Finally
            power.out_css_in = old_css_in
        End Try
        Return copy
    End Function
End Class

''' <summary>View ▸ Interface language: the main window's texts from its resources.</summary>
Public Class LanguageTests
    <Fact>
    Public Sub Chinese_and_back_to_English_through_the_View_menu()
        Dim w = MainWindow()
        ' The thread cultures are saved, because switching the language may change them, and the
        ' Finally block restores both.
        Dim ui = Threading.Thread.CurrentThread.CurrentUICulture, ci = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Choose(w, "View", "Interface language", "中文")
            ' Items(2) is the View menu. Its text must be the resource text with its mnemonic
            ' marker, while Choose below matches the same item as "视图(V)" because it drops every
            ' "&".
            Assert.Equal("视图(&V)", w.MainMenuStrip.Items(2).Text)
            Assert.Equal("设计", Field(Of TabPage)(w, "TabPage设计").Text)
            Choose(w, "视图(V)", "界面语言", "English")
            Assert.Equal("&View", w.MainMenuStrip.Items(2).Text)
        Finally
            ' English is set back even when an assertion fails, so later tests do not find the
            ' window in Chinese.
            LanguageHelper.SetLanguage("en", w)
            Threading.Thread.CurrentThread.CurrentUICulture = ui : Threading.Thread.CurrentThread.CurrentCulture = ci
        End Try
    End Sub

    ' Clicks the menu item at the end of this path of texts, from the main menu down.
    Private Sub Choose(ByVal w As frm_main, ByVal ParamArray path() As String)
        Dim items As ToolStripItemCollection = w.MainMenuStrip.Items
        Dim mi As ToolStripMenuItem = Nothing
        For Each t As String In path
            ' The ampersands are stripped before comparing, so "View" finds "&View". First throws
            ' when no item at this level matches, naming no item.
            mi = items.OfType(Of ToolStripMenuItem)().First(Function(x) x.Text.Replace("&", "") = t)
            items = mi.DropDownItems
        Next
        ' path must hold at least one text, or mi is still Nothing here.
        mi.PerformClick()
    End Sub
End Class
