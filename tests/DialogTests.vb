''' <summary>The program's dialogs, opened from the places that show them, their results checked where the caller puts them.</summary>
Public Class DialogTests
    ''' <summary>
    ''' Setting 50 in the scale dialog must halve the 400-pixel-wide picture to 200 and each of the
    ''' slice's x, y, w and h; the expected values use CInt(v * 0.5), so a half is rounded to even,
    ''' as in 25 to 12.
    ''' </summary>
    <Fact>
    Public Sub Scale_dialog_scales_the_picture_and_every_slice()
        NewSlices(1)
        power.newImage = New Bitmap(400, 300)
        Dim r As DataRow = power.dt.Rows(0)
        ' The numbers are copied out before the dialog runs, because r is the same DataRow that
        ' the scaling rewrites in place.
        Dim before() As Integer = {r("x"), r("y"), r("w"), r("h")}
        WithDialogs(Sub() Field(Of ToolStripMenuItem)(DivEdit(), "缩放效果图和设计区").PerformClick(),
                    Sub(f)
                        CType(f, dlg_scale_set).NumericUpDown1.Value = 50
                        CType(f, dlg_scale_set).OK_Button.PerformClick()
                    End Sub)
        Assert.Equal(200, power.newImage.Width)
        Assert.Equal(before.Select(Function(v) CInt(v * 0.5)).ToArray(), New Integer() {r("x"), r("y"), r("w"), r("h")})
    End Sub

    ''' <summary>Advance Setting ▸ the hover style's Set button: the style editor shows the weight, image and custom text of the style.</summary>
    <Fact>
    Public Sub Style_editor_shows_the_weight_image_and_custom_text_of_the_style()
        Dim p = NewSlices(1)
        Field(Of ToolStripMenuItem)(DivEdit(), "AToolStripMenuItem").PerformClick()
        ShowTab(p.link_hover)
        Dim shown As String = Nothing
        ' One answer serves two dialogs: the link style dialog opens first, and its Button57 then
        ' opens the style editor, which the dlg_css branch reads and cancels.
        WithDialogs(Sub() Field(Of Button)(p, "Button2").PerformClick(),
                    Sub(f)
                        Dim css = TryCast(f, dlg_css)
                        If css IsNot Nothing Then
                            ' The expected text shows that bold and the background image are taken
                            ' out of the custom text into their own boxes, and the rest is
                            ' rejoined without its line breaks.
                            shown = css.is_bold.Checked & " " & css.bg_pic.Text & " " & css.other.Text
                            Click(f, "Cancel")
                            Exit Sub
                        End If
                        ' A size in em is not the size box's: it stays in the custom text.
                        CType(f, dlg_linkcss).link_hover_other_css.Text = "font-weight:bold;" & vbCrLf & "background-image: url(http://a/b.png);" & vbCrLf & "font-size:1.2em;" & vbCrLf & "cursor:pointer;"
                        ' Queued with BeginInvoke so that this answer returns first; the style
                        ' editor then opens from the message loop, and the timer hands it to the
                        ' branch above.
                        f.BeginInvoke(Sub()
                                          Field(Of Button)(f, "Button57").PerformClick()
                                          ' Cancel is clicked only after Button57's click has
                                          ' returned, which closes the link style dialog once the
                                          ' style editor is done.
                                          Click(f, "Cancel")
                                      End Sub)
                    End Sub)
        Assert.Equal("True http://a/b.png font-size:1.2em;cursor:pointer;", shown)
    End Sub

    ''' <summary>The menu item list through the panel's item button: Cancel keeps it, Confirm returns the edited list.</summary>
    <Fact>
    Public Sub Menu_dialog_returns_the_edited_list_only_on_confirm()
        Dim p = NewSlices(1)
        ' Each item has eleven fields split by "|", and items are joined by "~".
        Dim items As String = "Home|index.html|_self||||index.html|_self|||False"
        p.is_menu_content.Text = items
        ShowTab(p.bt_menu_content_item)
        ' Both runs make the same edits: rename the first item, add a second item with Button1,
        ' then fill in its title and link. Only the closing button differs between them.
        Dim edit = Sub(f As Form, button As String)
                       Dim panel As FlowLayoutPanel = Field(Of FlowLayoutPanel)(f, "FlowLayoutPanel1")
                       CType(panel.Controls(0), uc_menu).menu_title.Text = "News"
                       Field(Of Button)(f, "Button1").PerformClick()
                       CType(panel.Controls(1), uc_menu).menu_title.Text = "About"
                       CType(panel.Controls(1), uc_menu).menu_link1.Text = "about.html"
                       Field(Of Button)(f, button).PerformClick()
                   End Sub
        WithDialogs(Sub() p.bt_menu_content_item.PerformClick(), Sub(f) edit(f, "Cancel_Button"))
        Assert.Equal(items, p.is_menu_content.Text)
        WithDialogs(Sub() p.bt_menu_content_item.PerformClick(), Sub(f) edit(f, "OK_Button"))
        ' The new item's link lands in the seventh field, while its second field stays empty.
        Dim expected As String = "News|index.html|_self||||index.html|_self|||False~About||_self||||about.html|_self|||False"
        Assert.Equal(expected, p.is_menu_content.Text)
        ' Confirm also writes the list into the slice's row, not just into the panel's box.
        Assert.Equal(expected, power.dt.Rows(0)("is_menu_content"))
    End Sub

    <Fact>
    Public Sub Name_dialog_writes_the_chosen_common_name_into_the_slice()
        Dim p = NewSlices(1)
        ShowTab(p.Button19)
        Dim chosen As String = ""
        WithDialogs(Sub() p.Button19.PerformClick(),
                    Sub(f)
                        Dim list As ListBox = Field(Of ListBox)(f, "ListBox1")
                        ' The last name is chosen, and the test checks that it is not empty, so
                        ' the equality checks below cannot pass on two blanks.
                        list.SelectedIndex = list.Items.Count - 1
                        chosen = CType(list.SelectedItem, DataRowView)("name")
                        Field(Of Button)(f, "OK_Button").PerformClick()
                    End Sub)
        Assert.NotEqual("", chosen)
        Assert.Equal(chosen, p.tname.Text)
        Assert.Equal(chosen, power.dt.Rows(0)("name"))
    End Sub

    ''' <summary>Options › the description's "From database" button builds the getSubject call from the dialog's choices.</summary>
    <Fact>
    Public Sub Subject_dialog_result_becomes_the_description_call()
        Command(MainWindow(), "File", "New")
        ' The option table is shared by every test, so its file extension is put back in Finally;
        ' ".asp" gives the expected <%= %> form of the call.
        Dim ext As Object = power.dt_system_set.Rows(0)("file_ext")
        power.dt_system_set.Rows(0)("file_ext") = ".asp"
        Dim description As String = Nothing
        Try
            WithDialogs(Sub() Command(MainWindow(), "Tools", "Options..."),
                        Sub(f)
                            If TypeOf f Is dlg_set_subject Then
                                Dim d As dlg_set_subject = f
                                d.data_table.Text = "news" : d.template_item_field_title.Text = "title"
                                ' Order choice 1 gives "desc" in the call, and the condition is
                                ' appended after " 1=1 ".
                                d.data_tj.Text = "and id>3" : d.data_order_field.Text = "id" : d.data_order_by.SelectedIndex = 1
                                d.OK_Button.PerformClick()
                            ElseIf TypeOf f Is systemSet Then
                                Dim s As systemSet = f
                                ShowTab(s.Button22)
                                ' Later, so this answer returns and the subject dialog is answered in turn.
                                s.BeginInvoke(New Action(Sub()
                                                             s.Button22.PerformClick()
                                                             ' The description is read after Button22's click has
                                                             ' returned, which is after the subject dialog was
                                                             ' confirmed.
                                                             description = s.description.Text
                                                             s.Button2.PerformClick()
                                                         End Sub))
                            End If
                        End Sub)
        Finally
            power.dt_system_set.Rows(0)("file_ext") = ext
        End Try
        Assert.Equal("<%=getSubject(""news"",""title"","" 1=1 and id>3 order by id desc"")%>", description)
    End Sub
End Class
