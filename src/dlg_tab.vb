''' <summary>
''' Edits the tab pages of one tab element whose row id is held in is_html_tab_item_father, using
''' the shared table dt. Each TabPage holds a uc_tab_item_all whose cut editor is scoped to that
''' father id and the page caption. On load, the tab settings stored as delimited lists on the
''' father row are split back into pages. Buttons add, insert, rename and delete pages, and each
''' change is written back through save_dt. Key events on the form go to key_deal, which moves,
''' deletes, selects, undoes and zooms the selected rows of the current page through the shared
''' flag_* and operation_flag state.
''' </summary>
Public Class dlg_tab
    ''' <summary>
    ''' Image given to every page's cut editor as pic_image when the page is created, both on load
    ''' and when a page is added.
    ''' </summary>
    Public pic As Image
    ''' <summary>
    ''' Id of the dt row that owns these tabs. It is matched against row "id" when saving and
    ''' loading, and against "is_html_tab_item_father" when scoping or deleting child rows.
    ''' </summary>
    Public is_html_tab_item_father As String = ""
    Public item_w As Integer
    Public item_bg As Integer

#Region "键盘-------------------------------------------------------"
    ''' <summary>
    ''' Applies one key press to the rows shown in the selected page's cut editor. It is only
    ''' reached from dlg_tab_KeyDown, which first checks that pages exist and that the editor is in
    ''' selection mode. That caller then runs init_old_position and a repaint after this returns,
    ''' including after the early Return in the zoom-out branch.
    ''' </summary>
    Public Sub key_deal(ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim i As Integer
        ' Each page holds exactly one uc_tab_item_all as Controls(0), so this cast relies on the
        ' page-building code in Load, Button1 and Button4.
        Dim uc_tab_item_all1 As uc_tab_item_all = CType(TabControl1.SelectedTab.Controls(0), uc_tab_item_all)
        Dim uc_div_edit1 As uc_div_edit = uc_tab_item_all1.Uc_div_edit1

        Select Case e.KeyCode

            'Up------------------------------------------------------------------------------------------
            Case Keys.Up

                ' Arrow keys nudge every selected row by one unit. The matching old coordinate is
                ' set to the new value so both stay equal before update_cut_position repositions
                ' row i.
                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("y") = dt.Rows(i)("y") - 1
                        dt.Rows(i)("oldy") = dt.Rows(i)("y")
                        update_cut_position(i)
                    End If
                Next
                'Down------------------------------------------------------------------------------------------
            Case Keys.Down
                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("y") = dt.Rows(i)("y") + 1
                        dt.Rows(i)("oldy") = dt.Rows(i)("y")
                        update_cut_position(i)
                    End If
                Next
                'Right------------------------------------------------------------------------------------------
            Case Keys.Right
                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("x") = dt.Rows(i)("x") + 1
                        dt.Rows(i)("oldx") = dt.Rows(i)("x")
                        update_cut_position(i)
                    End If
                Next
                'Left------------------------------------------------------------------------------------------
            Case Keys.Left
                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("x") = dt.Rows(i)("x") - 1
                        dt.Rows(i)("oldx") = dt.Rows(i)("x")
                        update_cut_position(i)
                    End If
                Next

                'DEL-------------------------------------------------------------------------------------------
            Case Keys.Delete, Keys.Back
                ' Deletes one selected row per pass and restarts the scan from index 0, because
                ' removing a row shifts the indices of the later rows. The outer loop ends on the
                ' first pass that removes nothing.
                Do
                    Dim is_exit As Boolean = False
                    For i = 0 To dt.Rows.Count - 1
                        ' When the editor shows a tab item, rows outside this page are skipped. A
                        ' row is kept unless it is a tab item ("1") with the same father and
                        ' caption as the editor.
                        If uc_div_edit1.Ctl_cut1._is_show_tab_item Then

                            If dt.Rows(i)("is_html_tab_item") <> "1" Or uc_div_edit1.Ctl_cut1._is_html_tab_item_father <> dt.Rows(i)("is_html_tab_item_father") Or uc_div_edit1.Ctl_cut1._is_html_tab_item_caption <> dt.Rows(i)("is_html_tab_item_caption") Then
                                Continue For
                            End If
                        End If
                        If dt.Rows(i)("select") = True Then
                            ' The selected-index list is adjusted by shift_select_index before row
                            ' i is removed, so the index is still valid at that point.
                            flag_select_index = shift_select_index(flag_select_index, i)

                            dt.Rows.Remove(dt.Rows(i))
                            is_exit = True
                            Exit For
                        End If

                    Next

                    If is_exit = False Then Exit Do
                Loop


                If flag_select_all = True Then flag_select_all = False

                ' flag_select_id has the form ",id1,id2,". A single "," means nothing is selected.
                If flag_select_id <> "," Then

                    ' Strips the leading and trailing comma before splitting. For example, ",3,7,"
                    ' becomes "3,7" and then {"3","7"}. Each id is then removed from the tree.
                    Dim ids() As String = flag_select_id.Substring(1, flag_select_id.Length - 2).Split(CChar(","))
                    If uc_div_edit1.TreeView1.Nodes.Count > 0 Then
                        For i = 0 To ids.Length - 1
                            del_tree_node(uc_div_edit1.TreeView1, uc_div_edit1.TreeView1.Nodes, ids(i))
                        Next
                    End If

                    flag_select_id = ","
                End If


                'SPACE-------------------------------------------------------------------------------------------
            Case Keys.Space

                ' Space switches to background panning: a hand cursor and operation_flag
                ' "bg_move". dlg_tab_KeyUp puts operation_flag back to "select" when Space is
                ' released.
                uc_div_edit1.Ctl_cut1.Cursor = Cursors.Hand
                operation_flag = "bg_move"

                uc_div_edit1.Ctl_cut1.PictureBox1.Refresh()


                'A‘--------------------------------------------------------------------------------

            Case Keys.A
                ' Ctrl+A selects only rows that belong to this page: tab-item rows with the
                ' editor's father and caption. With no cut filter enabled, every such row is
                ' selected and flag_select_all is set.
                If e.Control Then
                    For i = 0 To dt.Rows.Count - 1
                        If dt.Rows(i)("is_html_tab_item").ToString = "0" Or dt.Rows(i)("is_html_tab_item_father").ToString <> uc_div_edit1.Ctl_cut1._is_html_tab_item_father Or dt.Rows(i)("is_html_tab_item_caption").ToString <> uc_div_edit1.Ctl_cut1._is_html_tab_item_caption Then Continue For
                        If uc_div_edit1.Ctl_cut1._is_show_cut_bg = False And uc_div_edit1.Ctl_cut1._is_show_cut_img = False And uc_div_edit1.Ctl_cut1._is_show_cut_data_table = False And uc_div_edit1.Ctl_cut1._is_show_cut_control = False And uc_div_edit1.Ctl_cut1._is_show_cut_field = False Then
                            dt.Rows(i)("select") = True

                            flag_select_id &= dt.Rows(i)("id") & ","
                            flag_select_index &= i & ","
                            flag_select_all = True

                        Else

                            ' With filters on, each enabled filter is tested on its own. A row
                            ' that matches two filters has its id and index appended twice to the
                            ' flag lists.
                            If uc_div_edit1.Ctl_cut1._is_show_cut_img And dt.Rows(i)("is_img") Then
                                dt.Rows(i)("select") = True
                                flag_select_id &= dt.Rows(i)("id") & ","
                                flag_select_index &= i & ","
                            End If

                            If uc_div_edit1.Ctl_cut1._is_show_cut_bg And dt.Rows(i)("is_bg_out") Then
                                dt.Rows(i)("select") = True
                                flag_select_id &= dt.Rows(i)("id") & ","
                                flag_select_index &= i & ","
                            End If

                            If uc_div_edit1.Ctl_cut1._is_show_cut_data_table And dt.Rows(i)("data_table").ToString() <> "" Then
                                dt.Rows(i)("select") = True
                                flag_select_id &= dt.Rows(i)("id") & ","
                                flag_select_index &= i & ","
                            End If
                            ' The control filter matches a row if any one of the listed
                            ' control-type columns is "1".
                            If uc_div_edit1.Ctl_cut1._is_show_cut_control And (dt.Rows(i)("is_textbox").ToString() = "1" Or dt.Rows(i)("is_textarea").ToString() = "1" Or dt.Rows(i)("is_label").ToString() = "1" Or dt.Rows(i)("is_combox").ToString() = "1" Or dt.Rows(i)("is_radio").ToString() = "1" Or dt.Rows(i)("is_data_list").ToString() = "1" Or dt.Rows(i)("is_button_img").ToString() = "1" Or dt.Rows(i)("is_checkbox").ToString() = "1" Or dt.Rows(i)("is_data_repeater").ToString() = "1" Or dt.Rows(i)("is_password").ToString() = "1") Then
                                dt.Rows(i)("select") = True
                                flag_select_id &= dt.Rows(i)("id") & ","
                                flag_select_index &= i & ","
                            End If

                            If uc_div_edit1.Ctl_cut1._is_show_cut_field And (dt.Rows(i)("template_item_field_title").ToString() <> "" Or dt.Rows(i)("img_field").ToString() <> "") Then

                                dt.Rows(i)("select") = True
                                flag_select_id &= dt.Rows(i)("id") & ","
                                flag_select_index &= i & ","
                            End If

                        End If

                    Next
                    ' Ctrl+A always ends in the box-select state ("框选"), even when no row matched.
                    operation_flag = "select"
                    flag_select = "框选"
                End If
                'shift---------------------------------------------------------------------------------

            Case Keys.ShiftKey

                ' Shift only raises select_shift. dlg_tab_KeyUp clears it on the release of any
                ' key, not only Shift.
                select_shift = True
                'Z

            Case Keys.Z
                If e.Control Then
                    ' Ctrl+Z and Ctrl+Y step the "cut" history back or forward. Redo is also given
                    ' the current page's editor.
                    go_pre("cut")
                End If
                'Y
            Case Keys.Y
                If e.Control Then
                    go_next(uc_div_edit1.Ctl_cut1, "cut")
                End If
                ' ++++++
            Case Keys.Oemplus
                If e.Control Then

                    ' Ctrl+Plus zooms through fixed steps: 2→5→10, then +10 up to 100, then +100
                    ' up to 1000. For example, 90 goes to 100 and 900 goes to 1000. At 1000 no
                    ' branch matches and nothing changes. bl_deal is called after each change.
                    If uc_div_edit1.Ctl_cut1.view_percent = 2 Then
                        uc_div_edit1.Ctl_cut1.view_percent = 5

                        uc_div_edit1.Ctl_cut1.bl_deal()
                    ElseIf uc_div_edit1.Ctl_cut1.view_percent = 5 Then

                        uc_div_edit1.Ctl_cut1.view_percent = 10

                        uc_div_edit1.Ctl_cut1.bl_deal()

                    ElseIf uc_div_edit1.Ctl_cut1.view_percent >= 10 And uc_div_edit1.Ctl_cut1.view_percent < 100 Then

                        uc_div_edit1.Ctl_cut1.view_percent += 10
                        uc_div_edit1.Ctl_cut1.bl_deal()


                    ElseIf uc_div_edit1.Ctl_cut1.view_percent >= 100 And uc_div_edit1.Ctl_cut1.view_percent < 1000 Then

                        uc_div_edit1.Ctl_cut1.view_percent += 100


                        uc_div_edit1.Ctl_cut1.bl_deal()

                    End If

                End If

                '--------
            Case Keys.OemMinus

                If e.Control Then

                    ' Ctrl+Minus walks the same ladder down. At 2 it returns at once. 10 is caught
                    ' by its own branch, so the next range in practice covers 20–100. For example,
                    ' 100 goes to 90 by the -10 step, and 300 goes to 200.
                    If uc_div_edit1.Ctl_cut1.view_percent = 2 Then

                        Return
                    ElseIf uc_div_edit1.Ctl_cut1.view_percent = 5 Then
                        uc_div_edit1.Ctl_cut1.view_percent = 2

                        uc_div_edit1.Ctl_cut1.bl_deal()
                    ElseIf uc_div_edit1.Ctl_cut1.view_percent = 10 Then
                        uc_div_edit1.Ctl_cut1.view_percent = 5
                        uc_div_edit1.Ctl_cut1.bl_deal()

                    ElseIf uc_div_edit1.Ctl_cut1.view_percent >= 10 And uc_div_edit1.Ctl_cut1.view_percent <= 100 Then

                        uc_div_edit1.Ctl_cut1.view_percent -= 10


                        uc_div_edit1.Ctl_cut1.bl_deal()

                    ElseIf uc_div_edit1.Ctl_cut1.view_percent <= 1000 Then

                        uc_div_edit1.Ctl_cut1.view_percent -= 100
                        uc_div_edit1.Ctl_cut1.bl_deal()

                    End If

                End If


        End Select

    End Sub

#End Region


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets Cancel and closes the dialog. No Handles clause is attached here.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends a new page captioned "unnamed" at the end. Its editor is scoped to this father and
    ''' to that caption, so rows drawn on it are tied to the text "unnamed" until Button3 renames
    ''' the page.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tab As New TabPage

        Dim uc_tab_item_all1 As New uc_tab_item_all()

        tab.Text = "unnamed"
        uc_tab_item_all1.Dock = DockStyle.Fill
        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1.pic_image = pic
        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_show_tab_item = True

        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_show_tab_item = True

        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_html_tab_item_father = is_html_tab_item_father
        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_html_tab_item_caption = tab.Text
        tab.Controls.Add(uc_tab_item_all1)
        Me.TabControl1.TabPages.Add(tab)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Deletes the selected page after confirmation. Every dt row with this father and the
        ' page's caption is removed first, then the page itself.
        If Me.TabControl1.SelectedTab Is Nothing Then Exit Sub

        If MessageBox.Show("Do you want to delete this table page?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            ' Same remove-one-then-rescan loop as in key_deal, because RemoveAt shifts the later
            ' indices.
            Do
                Dim is_exit As Boolean = False
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("is_html_tab_item_father").ToString() = is_html_tab_item_father And dt.Rows(i)("is_html_tab_item_caption").ToString() = Me.TabControl1.SelectedTab.Text Then

                        is_exit = True
                        dt.Rows.RemoveAt(i)
                        Exit For
                    End If


                Next
                If is_exit = False Then Exit Do
            Loop
            Me.TabControl1.TabPages.Remove(Me.TabControl1.SelectedTab)

            ' Rewrites the father row's lists from the pages that remain, so the deleted caption
            ' drops out of the stored settings.
            save_dt()

            Me.Label1.Text = "Delete success!"
        End If
    End Sub

    ''' <summary>
    ''' Saves the per-page settings onto the father row as position-aligned lists, one entry per
    ''' page in tab order. Each entry is followed by its delimiter. For example, pages "A" and "B"
    ''' give captions "A,B,".
    ''' </summary>
    Private Sub save_dt()

        Dim temp As String = ""
        Dim temp1 As String = ""
        Dim temp2 As String = ""

        Dim temp3 As String = ""
        Dim temp11 As String = ""
        Dim temp22 As String = ""


        Dim temp33 As String = ""

        Dim temp33_1 As String = ""

        For i As Integer = 0 To Me.TabControl1.TabPages.Count - 1
            Dim uc_tab_item_all1 As uc_tab_item_all = CType(Me.TabControl1.TabPages(i).Controls(0), uc_tab_item_all)

            temp &= uc_tab_item_all1.Uc_tab_item1.caption.Text & ","
            temp1 &= uc_tab_item_all1.Uc_tab_item1.url.Text & ","
            temp2 &= uc_tab_item_all1.Uc_tab_item1.url_target.Text & ","
            temp3 &= uc_tab_item_all1.Uc_tab_item1.w.Text & ","
            temp11 &= uc_tab_item_all1.Uc_tab_item1.select_bg.Text & ","
            temp22 &= uc_tab_item_all1.Uc_tab_item1.not_select_bg.Text & ","
            ' The menu and selected-condition values are joined with "^" instead of ",".
            ' dlg_tab_Load splits them on the same character.
            temp33 &= uc_tab_item_all1.Uc_tab_item1.is_html_tab_captions_menu & "^"
            temp33_1 &= uc_tab_item_all1.Uc_tab_item1.selected_condition.Text & "^"

        Next

        For i As Integer = 0 To dt.Rows.Count - 1
            ' Only the first row whose id equals the father id is updated. If no row matches,
            ' nothing is written.
            If dt.Rows(i)("id").ToString() = is_html_tab_item_father Then
                dt.Rows(i)("is_html_tab_captions") = temp
                dt.Rows(i)("is_html_tab_captions_link") = temp1
                dt.Rows(i)("is_html_tab_captions_link_target") = temp2
                dt.Rows(i)("is_html_tab_captions_width") = temp3
                dt.Rows(i)("is_html_tab_captions_select_bgs") = temp11
                dt.Rows(i)("is_html_tab_captions_not_select_bgs") = temp22
                dt.Rows(i)("is_html_tab_captions_menu") = temp33

                dt.Rows(i)("is_html_tab_captions_selected_condition") = temp33_1

                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies edited captions in three stages: validate every page, reject duplicate captions,
    ''' then rename the pages and their rows.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim retag As New Dictionary(Of DataRow, String)
        For i As Integer = 0 To Me.TabControl1.TabPages.Count - 1
            Dim uc_tab_item_all1 As uc_tab_item_all = CType(Me.TabControl1.TabPages(i).Controls(0), uc_tab_item_all)
            ' Captions and links are rejected if they contain ",", because save_dt joins them with
            ' commas and Load splits on commas. A comma inside a value would shift every later
            ' entry.
            If uc_tab_item_all1.Uc_tab_item1.caption.Text.Contains(",") Or uc_tab_item_all1.Uc_tab_item1.url.Text.Contains(",") Then
                Me.Label1.Text = "Title and link can't contain ','!"
                uc_tab_item_all1.Uc_tab_item1.caption.Focus()
                Exit Sub
            End If
            If uc_tab_item_all1.Uc_tab_item1.caption.Text = "" Then
                Me.Label1.Text = "Please input title!"
                uc_tab_item_all1.Uc_tab_item1.caption.Focus()
                Exit Sub
            End If
        Next

        For i As Integer = 0 To Me.TabControl1.TabPages.Count - 1
            Dim uc_tab_item_all1 As uc_tab_item_all = CType(Me.TabControl1.TabPages(i).Controls(0), uc_tab_item_all)

            For j As Integer = 0 To Me.TabControl1.TabPages.Count - 1
                Dim uc_tab_item_all2 As uc_tab_item_all = CType(Me.TabControl1.TabPages(j).Controls(0), uc_tab_item_all)
                ' Captions must be unique across pages, since the caption is the key that ties
                ' rows to a page. The i <> j test stops a page from matching itself.
                If uc_tab_item_all1.Uc_tab_item1.caption.Text = uc_tab_item_all2.Uc_tab_item1.caption.Text And i <> j Then
                    Me.Label1.Text = "Title can't be repeated!"
                    uc_tab_item_all1.Uc_tab_item1.caption.Focus()
                    Exit Sub
                End If
            Next

        Next

        For i As Integer = 0 To Me.TabControl1.TabPages.Count - 1
            Dim uc_tab_item_all1 As uc_tab_item_all = CType(Me.TabControl1.TabPages(i).Controls(0), uc_tab_item_all)

            For j As Integer = 0 To dt.Rows.Count - 1
                ' Rows are tagged with the tab's old text, which is the match key. They must be
                ' matched before the page text is overwritten below, or the rows are orphaned.
                If dt.Rows(j)("is_html_tab_item_father").ToString() = is_html_tab_item_father And dt.Rows(j)("is_html_tab_item_caption").ToString() = Me.TabControl1.TabPages(i).Text Then
                    retag(dt.Rows(j)) = uc_tab_item_all1.Uc_tab_item1.caption.Text

                End If
            Next
            ' The editor is re-scoped to the new caption at the same moment the page is renamed,
            ' so its row filters match the retagged rows.
            uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_html_tab_item_caption = uc_tab_item_all1.Uc_tab_item1.caption.Text
            TabControl1.TabPages(i).Text = uc_tab_item_all1.Uc_tab_item1.caption.Text

        Next


        ' Rows are retagged only after every page has been matched against its old text. For
        ' example, if pages "A" and "B" swap names, retagging A's rows to "B" at once would let
        ' the second page (old text "B") catch them again and send them back to "A".
        For Each kv As KeyValuePair(Of DataRow, String) In retag
            kv.Key("is_html_tab_item_caption") = kv.Value
        Next

        save_dt()
        Me.Label1.Text = "Modify success!"

    End Sub

    ''' <summary>
    ''' Releasing any key clears select_shift, ends Space panning, restores the cursor and repaints
    ''' the current page's editor.
    ''' </summary>
    Private Sub dlg_tab_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Space Then
            operation_flag = "select"

        End If
        select_shift = False

        ' Guards the Controls(0) cast below when there are no pages.
        If Me.TabControl1.TabCount = 0 Then Exit Sub
        Dim uc_tab_item_all1 As uc_tab_item_all = CType(Me.TabControl1.SelectedTab.Controls(0), uc_tab_item_all)
        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1.PictureBox1.Refresh()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds one page per stored caption. getSubject is given a column name and an "id=" filter on
    ''' the father id.
    ''' </summary>
    Private Sub dlg_tab_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabControl1.TabPages.Clear()

        Dim is_html_tab_captions As String = getSubject(dt, "is_html_tab_captions", "id=" & is_html_tab_item_father)
        Dim is_html_tab_captions_link As String = getSubject(dt, "is_html_tab_captions_link", "id=" & is_html_tab_item_father)
        Dim is_html_tab_captions_link_target As String = getSubject(dt, "is_html_tab_captions_link_target", "id=" & is_html_tab_item_father)
        Dim is_html_tab_captions_width As String = getSubject(dt, "is_html_tab_captions_width", "id=" & is_html_tab_item_father)
        Dim is_html_tab_captions_select_bgs As String = getSubject(dt, "is_html_tab_captions_select_bgs", "id=" & is_html_tab_item_father)
        Dim is_html_tab_captions_not_select_bgs As String = getSubject(dt, "is_html_tab_captions_not_select_bgs", "id=" & is_html_tab_item_father)
        Dim is_html_tab_captions_menu As String = getSubject(dt, "is_html_tab_captions_menu", "id=" & is_html_tab_item_father)

        Dim is_html_tab_captions_selected_condition As String = getSubject(dt, "is_html_tab_captions_selected_condition", "id=" & is_html_tab_item_father)

        ' With no stored captions, the dialog opens with no pages.
        If is_html_tab_captions = "" Then Exit Sub

        Dim is_html_tab_captions1() As String = is_html_tab_captions.Split(CChar(","))
        Dim is_html_tab_captions_link1() As String = is_html_tab_captions_link.Split(CChar(","))
        Dim is_html_tab_captions_link_target1() As String = is_html_tab_captions_link_target.Split(CChar(","))

        Dim is_html_tab_captions_width1() As String = is_html_tab_captions_width.Split(CChar(","))

        Dim is_html_tab_captions_select_bgs1() As String = is_html_tab_captions_select_bgs.Split(CChar(","))
        Dim is_html_tab_captions_not_select_bgs1() As String = is_html_tab_captions_not_select_bgs.Split(CChar(","))
        Dim is_html_tab_captions_menu1() As String = is_html_tab_captions_menu.Split(CChar("^"))

        Dim is_html_tab_captions_selected_condition1() As String = is_html_tab_captions_selected_condition.Split(CChar("^"))


        ' Entries are matched by position across all the lists. The empty entry that follows the
        ' trailing delimiter is skipped by the caption check. For example, "A,B," splits to
        ' {"A","B",""} and yields two pages.
        For i As Integer = 0 To is_html_tab_captions1.Length - 1
            If is_html_tab_captions1(i) <> "" Then


                Dim tab As New TabPage

                tab.Text = is_html_tab_captions1(i)


                Dim uc_tab_item_all1 As New uc_tab_item_all()


                uc_tab_item_all1.Dock = DockStyle.Fill
                uc_tab_item_all1.Uc_div_edit1.Ctl_cut1.pic_image = pic
                uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_show_tab_item = True



                uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_html_tab_item_father = is_html_tab_item_father
                uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_html_tab_item_caption = is_html_tab_captions1(i)


                uc_tab_item_all1.Uc_tab_item1.caption.Text = is_html_tab_captions1(i)

                ' Each optional list is used only if its whole stored string is non-empty. Then
                ' its entry at the same index i is copied to the page.
                If is_html_tab_captions_link <> "" Then
                    uc_tab_item_all1.Uc_tab_item1.url.Text = is_html_tab_captions_link1(i)

                End If

                If is_html_tab_captions_link_target <> "" Then
                    uc_tab_item_all1.Uc_tab_item1.url_target.Text = is_html_tab_captions_link_target1(i)

                End If


                If is_html_tab_captions_width <> "" Then
                    uc_tab_item_all1.Uc_tab_item1.w.Text = is_html_tab_captions_width1(i)
                End If

                If is_html_tab_captions_select_bgs <> "" Then
                    uc_tab_item_all1.Uc_tab_item1.select_bg.Text = is_html_tab_captions_select_bgs1(i)
                End If

                If is_html_tab_captions_not_select_bgs <> "" Then
                    uc_tab_item_all1.Uc_tab_item1.not_select_bg.Text = is_html_tab_captions_not_select_bgs1(i)
                End If

                If is_html_tab_captions_menu <> "" Then
                    uc_tab_item_all1.Uc_tab_item1.is_html_tab_captions_menu = is_html_tab_captions_menu1(i)
                End If


                If is_html_tab_captions_selected_condition <> "" Then
                    uc_tab_item_all1.Uc_tab_item1.selected_condition.Text = is_html_tab_captions_selected_condition1(i)
                End If

                tab.Controls.Add(uc_tab_item_all1)
                Me.TabControl1.TabPages.Add(tab)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Key presses are handled only while the selected page's editor reports is_in_selected. After
    ''' key_deal, old positions are reset, and a single selection ("单选") refreshes the property
    ''' panel. The editor is repainted in every case where pages exist.
    ''' </summary>
    Private Sub dlg_tab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If Me.TabControl1.TabPages.Count = 0 Then Exit Sub
        Dim uc_tab_item_all1 As uc_tab_item_all = CType(Me.TabControl1.SelectedTab.Controls(0), uc_tab_item_all)


        If uc_tab_item_all1.Uc_div_edit1.Ctl_cut1.is_in_selected Then

            key_deal(e)

            init_old_position()

            If flag_select = "单选" Then


                uc_tab_item_all1.Uc_div_edit1.update_property_panel()

            End If
        End If

        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1.PictureBox1.Refresh()

    End Sub

    ''' <summary>
    ''' On a page change, every page's property panel is set to the shared
    ''' _property_select_tab_index, so the same property tab stays selected across pages.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged


        For i As Integer = 0 To Me.TabControl1.TabPages.Count - 1
            Dim uc_tab_item_all1 As uc_tab_item_all = CType(Me.TabControl1.TabPages(i).Controls(0), uc_tab_item_all)

            uc_tab_item_all1.Uc_div_edit1.Uc_property1.TabControl2.SelectedIndex = _property_select_tab_index

        Next


    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting

    End Sub

    Private Sub is_html_tab_captions_link_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Inserts a new "unnamed" page right after the selected one and selects it. With no page
    ''' selected, SelectedIndex is -1, so the page is inserted at 0 and index 0 is selected.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim tab As New TabPage

        Dim uc_tab_item_all1 As New uc_tab_item_all()

        tab.Text = "unnamed"
        uc_tab_item_all1.Dock = DockStyle.Fill
        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1.pic_image = pic
        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_show_tab_item = True

        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_show_tab_item = True

        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_html_tab_item_father = is_html_tab_item_father
        uc_tab_item_all1.Uc_div_edit1.Ctl_cut1._is_html_tab_item_caption = tab.Text
        tab.Controls.Add(uc_tab_item_all1)


        ' The index is read before Insert so the new page's position, old_index + 1, can be
        ' selected afterwards.
        Dim old_index As Integer = Me.TabControl1.SelectedIndex
        Me.TabControl1.TabPages.Insert(Me.TabControl1.SelectedIndex + 1, tab)

        Me.TabControl1.SelectedIndex = old_index + 1


    End Sub
End Class
