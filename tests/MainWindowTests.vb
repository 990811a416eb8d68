''' <summary>The main window's jobs, through the window as the program creates it.</summary>
Public Class MainWindowTests
    <Fact>
    Public Sub Generate_writes_both_slices_into_the_page_code()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        power.add(cut1, 50, 50, 100, 60, "0", "", "")
        power.add(cut1, 50, 120, 100, 60, "0", "", "")
        Field(Of ToolStripTextBox)(w, "file_name").Text = "home"
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        Dim code As String = Field(Of ScintillaNet.Scintilla)(w, "TextBox1").Text
        Assert.Contains("id=""home_" & power.dt.Rows(0)("name").ToString & """", code)
        Assert.Contains("id=""home_" & power.dt.Rows(1)("name").ToString & """", code)
    End Sub
End Class

''' <summary>Page export: the written page of a two-slice design.</summary>
Public Class ExportTests
    <Fact>
    Public Sub Exported_php_page_holds_both_slices_and_its_template_head()
        Dim w = MainWindow()
        Command(w, "File", "New")
        Dim cut1 As ctl_cut = Field(Of uc_div_edit)(w, "Uc_div_edit1").Ctl_cut1
        power.add(cut1, 50, 50, 100, 60, "0", "", "")
        power.add(cut1, 50, 120, 100, 60, "0", "", "")
        Field(Of ToolStripTextBox)(w, "file_name").Text = "shop"
        Field(Of ToolStripComboBox)(w, "file_ext").Text = ".php"
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "welvidor_export")
        IO.Directory.CreateDirectory(dir)
        WithDialogs(Sub() Command(w, "Generate", "Generate page (F5)"),
                    Sub(f)
                        If TypeOf f Is dlg_out_set Then
                            CType(f, dlg_out_set).txt_site_path.Text = dir
                            CType(f, dlg_out_set).out_pic.Checked = False
                        End If
                        Click(f, "Yes", "OK", "Confirm")
                    End Sub)
        ' The page starts with its script tag itself: a byte-order mark there would break header().
        Dim page As String = Text.Encoding.UTF8.GetString(IO.File.ReadAllBytes(IO.Path.Combine(dir, "shop.php")))
        Assert.StartsWith("<?php header(""Content-Type: text/html; charset=UTF-8"")", page)
        Assert.Contains("id=""shop_" & power.dt.Rows(0)("name").ToString & """", page)
        Assert.Contains("id=""shop_" & power.dt.Rows(1)("name").ToString & """", page)
    End Sub
End Class
