''' <summary>
''' Slices made and selected as the program does it: power.add, the tree rebuilt, the slice's node
''' selected (uc_div_edit's AfterSelect sets the selection and fills the property panel).
''' </summary>
Public Module SliceHelper
    Public Function DivEdit() As uc_div_edit
        Return Field(Of uc_div_edit)(MainWindow(), "Uc_div_edit1")
    End Function

    ''' <summary>A new design with n slices side by side; the last one is selected. Returns the panel.</summary>
    Public Function NewSlices(ByVal n As Integer) As uc_property
        Command(MainWindow(), "File", "New")
        For i As Integer = 0 To n - 1
            power.add(DivEdit().Ctl_cut1, 50 + 120 * i, 50, 100, 60, "0", "", "")
        Next
        DivEdit().refresh_tree()
        SelectRow(n - 1)
        Return DivEdit().Uc_property1
    End Function

    Public Sub SelectRow(ByVal i As Integer)
        DivEdit().TreeView1.SelectedNode = FindNode(DivEdit().TreeView1.Nodes, power.dt.Rows(i)("id").ToString)
    End Sub

    Private Function FindNode(ByVal nodes As TreeNodeCollection, ByVal id As String) As TreeNode
        For Each n As TreeNode In nodes
            If n.Tag.ToString = id Then Return n
            Dim c As TreeNode = FindNode(n.Nodes, id)
            If c IsNot Nothing Then Return c
        Next
        Return Nothing
    End Function

    ''' <summary>A site folder (under the temp folder) holding one 8×8 picture file, made the site with relative paths.</summary>
    Public Sub UsePictureSite(ByVal folder As String, ByVal file As String)
        Dim site As String = IO.Path.Combine(IO.Path.GetTempPath(), folder)
        IO.Directory.CreateDirectory(site)
        Using b As New Bitmap(8, 8)
            b.Save(IO.Path.Combine(site, file), Imaging.ImageFormat.Png)
        End Using
        power.site_path = site
        power.dt_system_set.Rows(0)("path_is_absolute") = "0"
    End Sub

    ''' <summary>Brings c's tab pages to the front, as a user opens them before using c.</summary>
    Public Sub ShowTab(ByVal c As Control)
        While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = c
            c = c.Parent
        End While
        Application.DoEvents()
    End Sub
End Module

''' <summary>The property panel (uc_property) and its user controls, saving into the selected slice's row.</summary>
Public Class PanelTests
    <Fact>
    Public Sub Name_typed_in_the_panel_reaches_only_the_selected_slice()
        Dim p = NewSlices(2)
        p.tname.Text = "banner"
        Assert.Equal("banner", power.dt.Rows(1)("name"))
        ' Selecting the other slice refills the panel without writing it into that slice.
        Dim other As String = power.dt.Rows(0)("name").ToString
        SelectRow(0)
        Assert.Equal(other, p.tname.Text)
        Assert.Equal(other, power.dt.Rows(0)("name").ToString)
        Assert.Equal("banner", power.dt.Rows(1)("name"))
    End Sub

    <Fact>
    Public Sub Background_colour_picked_in_the_panel_is_saved()
        Dim p = NewSlices(1)
        p.back_ground_color.color = "#ff0000"
        Assert.Equal("#ff0000", power.dt.Rows(0)("back_ground_color"))
    End Sub

    ''' <summary>Link tab: the hover colour picked for a link slice, then Generate: the page's CSS has it.</summary>
    <Fact>
    Public Sub Link_colour_picked_on_a_slice_reaches_the_css()
        Dim p = NewSlices(2)
        Field(Of ToolStripMenuItem)(DivEdit(), "AToolStripMenuItem").PerformClick()
        ShowTab(p.link_hover)
        p.link_hover.color = "#ff0000"
        WithDialogs(Sub() Field(Of Button)(p, "Button2").PerformClick(),
                    Sub(f)
                        CType(f, dlg_linkcss).link_hover_other_css.Text = "font-weight:bold;"
                        Click(f, "Confirm")
                    End Sub)
        WithDialogs(Sub() Command(MainWindow(), "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        Assert.Matches(":hover\{[^}]*color:#ff0000;", Field(Of ScintillaNet.Scintilla)(MainWindow(), "TextBox1").Text)
        ' Each slice shows its own colour and Advance Setting text when it is selected again.
        Dim hover_shown As String = Nothing
        Dim advance = Sub()
                          ShowTab(p.link_hover)
                          WithDialogs(Sub() Field(Of Button)(p, "Button2").PerformClick(),
                                      Sub(f)
                                          hover_shown = CType(f, dlg_linkcss).link_hover_other_css.Text
                                          Click(f, "Cancel")
                                      End Sub)
                      End Sub
        SelectRow(0)
        Assert.Equal("", p.link_hover.color)
        advance()
        Assert.Equal("", hover_shown)
        SelectRow(1)
        Assert.Equal("#ff0000", p.link_hover.color)
        advance()
        Assert.Equal("font-weight:bold;", hover_shown)
    End Sub

    ''' <summary>A number typed into a number box (no Return, no spin arrows) is saved.</summary>
    <Fact>
    Public Sub Number_typed_in_a_number_box_is_saved()
        Dim p = NewSlices(1)
        ShowTab(p.data_top_num)
        p.data_top_num.Controls(1).Text = "3"
        Assert.Equal("3", power.dt.Rows(0)("data_top_num").ToString)
        ' A number above the Maximum ends as the Maximum.
        p.data_top_num.Controls(1).Text = (p.data_top_num.Maximum * 10).ToString()
        Assert.Equal(p.data_top_num.Maximum.ToString(), p.data_top_num.Text)
        Assert.Equal(p.data_top_num.Maximum.ToString(), power.dt.Rows(0)("data_top_num").ToString)
    End Sub

    <Fact>
    Public Sub Checking_image_mode_clears_the_background_mode()
        Dim p = NewSlices(1)
        ShowTab(p.is_bg_out)
        p.is_bg_out.Checked = True
        Assert.Equal("True", power.dt.Rows(0)("is_bg_out").ToString)
        p.is_img.Checked = True
        Assert.False(p.is_bg_out.Checked)
        Assert.Equal("False", power.dt.Rows(0)("is_bg_out").ToString)
        Assert.Equal("True", power.dt.Rows(0)("is_img").ToString)
    End Sub

    <Fact>
    Public Sub Image_chosen_in_the_picture_chooser_is_saved_as_the_menu_background()
        Dim p = NewSlices(1)
        UsePictureSite("welvidor_site_pic", "bg.png")
        ShowTab(p.is_menu_bg)
        Field(Of Button)(p.is_menu_bg, "Button1").PerformClick()
        Dim dlg = power.picDialog
        Field(Of Button)(dlg, "Button2").PerformClick()
        Dim pic As uc_pic = Field(Of Panel)(dlg, "Panel1").Controls.Cast(Of uc_pic)().First(Function(x) x.filename.EndsWith("bg.png"))
        pic.RadioButton1.Checked = True
        Field(Of Button)(dlg, "OK_Button").PerformClick()
        Assert.False(dlg.Visible)
        Assert.Equal("../bg.png", p.is_menu_bg.Text)
        Assert.Equal("../bg.png", power.dt.Rows(0)("is_menu_bg"))
    End Sub

    ''' <summary>Video ▸ SWF / Embed Code: the code box's picture button inserts the chosen picture, an upper-case ".PNG" too.</summary>
    <Fact>
    Public Sub Picture_chosen_from_the_code_box_goes_in_as_an_img_tag()
        Dim p = NewSlices(2)
        UsePictureSite("welvidor_site_code", "LOGO.PNG")
        p.isVedioType_swf.Checked = True
        SelectRow(0)
        SelectRow(1)
        ShowTab(p.vedio_source1)
        WithDialogs(Sub() Field(Of Button)(p.vedio_source1, "Button1").PerformClick(),
                    Sub(f)
                        Field(Of Panel)(f, "Panel1").Controls.Cast(Of uc_pic)().Single().RadioButton1.Checked = True
                        Click(f, "Confirm")
                    End Sub)
        Assert.Equal("<img src=""../LOGO.PNG"" >", p.vedio_source1.Text)
    End Sub

    <Fact>
    Public Sub Sliding_door_setting_is_saved()
        Dim p = NewSlices(1)
        Dim tab As uc_property_tab = p.Uc_property_tab1
        ShowTab(tab)
        tab.is_html_tab.Checked = True
        tab.is_html_tab_caption_width.Value = 88
        tab.is_html_tab_caption_selected_font_color.color = "#00ff00"
        Assert.Equal("1", power.dt.Rows(0)("is_html_tab").ToString)
        Assert.Equal("88", power.dt.Rows(0)("is_html_tab_caption_width").ToString)
        Assert.Equal("#00ff00", power.dt.Rows(0)("is_html_tab_caption_selected_font_color"))
    End Sub

    ''' <summary>JavaScript tab › Add › Go to URL, then Generate: the click goes to the address.</summary>
    <Fact>
    Public Sub Go_to_URL_action_reaches_the_page_as_location_href()
        Dim js As uc_javascrpt_action = NewSlices(1).Uc_javascrpt_action1
        ShowTab(js)
        WithDialogs(Sub() js.Button42.PerformClick(),
                    Sub(f)
                        If TypeOf f Is dlg_goto_url Then
                            CType(f, dlg_goto_url).TextBox1.Text = "news.html"
                            Click(f, "Confirm")
                        Else
                            ' Later, so this answer returns and the address dialog is answered in turn.
                            f.BeginInvoke(Sub() CType(f, dlg_js_action).Button6.PerformClick())
                        End If
                    End Sub)
        WithDialogs(Sub() Command(MainWindow(), "Generate", "Generate page (F5)"), Sub(f) Click(f, "No", "OK"))
        Assert.Contains("location.href='news.html';", Field(Of ScintillaNet.Scintilla)(MainWindow(), "TextBox1").Text)
    End Sub
End Class

''' <summary>The form region's submit actions, saved as Text☂Tag♣ and shown again from the row.</summary>
Public Class FormActionTests
    <Fact>
    Public Sub Submit_actions_come_back_as_saved_when_the_slice_is_shown_again()
        Dim p = NewSlices(2)
        p.form_js_submit.add_item("Check☂alert(1)")
        p.save_property("form_js_submit")
        Dim saved As String = power.dt.Rows(1)("form_js_submit").ToString
        SelectRow(0)
        SelectRow(1)
        Assert.Equal("alert(1)", p.form_js_submit.action_click.Items(0).Tag)
        p.save_property("form_js_submit")
        Assert.Equal(saved, power.dt.Rows(1)("form_js_submit").ToString)
    End Sub
End Class
