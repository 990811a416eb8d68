''' <summary>
''' The main window. It hosts one uc_div_edit (slice tree, canvas and property panel), the page
''' code and CSS views and the menus, and hands its parts to the routines of the power, cut and
''' data modules, which do the work.
''' </summary>
Public Class frm_main
    ''' <summary>
    ''' Shortcuts to the parts of Uc_div_edit1. frm_main_Load sets them, and the menu lambdas, key
    ''' handlers and start-up calls below all use them. They are Nothing until Load has run.
    ''' </summary>
    Private Ctl_cut1 As ctl_cut
    Private TreeView1 As TreeView
    Private Uc_property1 As uc_property
    Private lbl_tip As Label
    ''' <summary>
    ''' The Database menu's table picker. Its text is the table that Field settings, Generate data
    ''' code and the JSP list / add page act on.
    ''' </summary>
    Private data_table_pick As New ToolStripComboBox

    ''' <summary>
    ''' Assigning to the function name gives the new item as the return value, so it can be added to
    ''' MenuStrip1 before the function returns it.
    ''' </summary>
    Private Function top_menu(ByVal name As String, ByVal text As String) As ToolStripMenuItem
        top_menu = New ToolStripMenuItem(text, Nothing, Nothing, name)
        MenuStrip1.Items.Add(top_menu)
    End Function

    ''' <summary>
    ''' h is Nothing for entries that only hold sub-entries, such as the language and recent file
    ''' entries. The entry is returned so callers can nest under it or keep it.
    ''' </summary>
    Private Function item(ByVal parent As ToolStripMenuItem, ByVal name As String, ByVal text As String, ByVal h As EventHandler) As ToolStripMenuItem
        item = New ToolStripMenuItem(text, Nothing, h, name)
        parent.DropDownItems.Add(item)
    End Function

    Private Sub frm_main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These assignments come first: the menus, the import handler and the start-up routines
        ' below all reach the editor's parts through these fields.
        Ctl_cut1 = Uc_div_edit1.Ctl_cut1
        TreeView1 = Uc_div_edit1.TreeView1
        Uc_property1 = Uc_div_edit1.Uc_property1
        lbl_tip = Uc_property1.lbl_tip
        AddHandler Ctl_cut1._import_pic, AddressOf Ctl_cut1__import_pic
        ' The main canvas starts at 100%, shows its guides and takes dropped picture files. Mono's
        ' tool strip lays a text box out at its text's width, so each gets its designed width.
        Ctl_cut1.view_percent = 100
        Ctl_cut1.show_help_line = True
        Ctl_cut1.PictureBox1.AllowDrop = True
        file_name.TextBox.MinimumSize = New Size(120, 0)
        Ctl_cut1.tsb_pic_file.TextBox.MinimumSize = New Size(300, 0)
        Ctl_cut1.ts_show.Size = Ctl_cut1.ts_show.GetPreferredSize(Size.Empty)
        ' enable_after_modal runs on every idle pass from here on. FormClosing removes it again.
        AddHandler Application.Idle, AddressOf enable_after_modal
        init_menu()

        ' Start-up: lib.ini, the name, sprite and undo tables, pending update archives, the trial
        ' count, the recent files menu, then the blank design.
        If IO.File.Exists(all.iniPath) Then
            ' Only the pic_edit_soft line is used. Its value is everything after the 14-character
            ' key, e.g. "pic_edit_soft=editor.exe" gives "editor.exe". Any other line is ignored.
            For Each line As String In IO.File.ReadAllLines(all.iniPath)
                If line.StartsWith("pic_edit_soft=") Then pic_edit_soft = line.Substring(14)
            Next
        End If
        names.fill_array()
        out_bgs.init_dt_tj()
        repeater.init_dt_rp()
        power.un_rar()
        reg.count_use()
        ' Inside the loop r is typed Object, so these assignments are late-bound. Each of rc, rc1
        ' and rc2 must have these members at run time.
        For Each r As Object In New Object() {rc, rc1, rc2}
            r.form = Me : r.TreeView1 = TreeView1 : r.Ctl_cut1 = Ctl_cut1 : r.lbl_tip = lbl_tip
            r.SaveFileDialog1 = SaveFileDialog1 : r.SaveFileDialog2 = SaveFileDialog2 : r.FolderBrowserDialog1 = FolderBrowserDialog1
            r.TextBox1 = TextBox1 : r.rtb_css = rtb_css : r.file_name = file_name : r.file_ext = file_ext
        Next
        ' Only rc is initialised here. rc1 and rc2 get their file name and init in init_history,
        ' each time the File menu opens.
        rc.init()
        open_design1(design_file_name, Me, TreeView1, Ctl_cut1, lbl_tip, SaveFileDialog1, SaveFileDialog2, FolderBrowserDialog1, TextBox1, rtb_css, file_name, file_ext)
        ' The state flags are set last, so init_ok is True only after the design has been opened.
        operation_flag = "select"
        node_select_status = True
        init_ok = True
    End Sub

    ''' <summary>
    ''' Both history lists point at the design that is open now and are rebuilt from it.
    ''' </summary>
    Private Sub init_history()
        rc1.cut_full_file_name = design_file_name
        rc2.cut_full_file_name = design_file_name
        rc1.init()
        rc2.init()
    End Sub

    ''' <summary>
    ''' The whole menu bar is built in code. Entries that change slices run through edit, so the
    ''' tree is rebuilt and the canvas redrawn after them.
    ''' </summary>
    Private Sub init_menu()
        Dim m As ToolStripMenuItem = top_menu("mnu_file", "&File")
        item(m, "mnu_new", "&New", Sub(s, e)
                            new_design(Ctl_cut1, TreeView1)
                            Me.Text = design_file_name
                        End Sub)
        item(m, "mnu_open", "&Open...", Sub(s, e) open_design(Me, TreeView1, Ctl_cut1, lbl_tip, SaveFileDialog1, SaveFileDialog2, FolderBrowserDialog1, TextBox1, rtb_css, file_name, file_ext))
        ' The history menus are built as File opens, from the design open then (whichever way it
        ' was opened or saved) and the versions beside it.
        AddHandler m.DropDownOpening, Sub(s, e) init_history()
        ' This entry has no click handler of its own. It is handed to rc as mLastFile; Clear
        ' recent files asks rc to clear the list and then read it again.
        rc.mLastFile = item(m, "mnu_recent", "Recent files", Nothing)
        item(m, "mnu_clear_recent", "Clear recent files", Sub(s, e)
                                          rc.ClearRecentFiles()
                                          rc.ReadRecentFiles()
                                      End Sub)
        ' The two history entries go to rc1 and rc2 the same way, and init_history refills them.
        rc1.mLastFile = item(m, "mnu_history", "History versions", Nothing)
        rc2.mLastFile = item(m, "mnu_history_more", "History versions (more)", Nothing)
        item(m, "mnu_save", "&Save", Sub(s, e)
                             ' The blank design beside the program is a template: it is saved under a new name.
                             If design_file_name = Application.StartupPath & "\resouce.gl.xml" Then save_design(Me) Else save_dt1()
                         End Sub)
        item(m, "mnu_save_as", "Save &As...", Sub(s, e) save_design(Me))
        ' The name keeps everything before the last ".gl" and appends an underscore, fourteen
        ' timestamp digits and ".gl", e.g. site.gl.xml becomes site_ plus the digits plus .gl.
        item(m, "mnu_save_history", "Save history version", Sub(s, e)
                                            ' <design name>_<date-time>.gl beside the design, written as Save writes it.
                                            Dim fn As String = design_file_name.Substring(0, design_file_name.LastIndexOf(".gl")) & "_" & Now.ToString("yyyyMMddHHmmss") & ".gl"
                                            ' The schema is written along with the data, then the
                                            ' file goes through XMLEncrypt.EncryptFile.
                                            ds.WriteXml(fn, XmlWriteMode.WriteSchema)
                                            XMLEncrypt.EncryptFile(fn, "NewDataSet")
                                        End Sub)
        item(m, "mnu_exit", "E&xit", Sub(s, e) Me.Close())

        m = top_menu("mnu_edit", "&Edit")
        ' Undo and redo both use repeater's "cut" history. go_next takes the canvas and go_pre
        ' does not. Both are followed by edit's tree and canvas refresh.
        item(m, "mnu_undo", "&Undo", Sub(s, e) edit(Sub() repeater.go_pre("cut")))
        item(m, "mnu_redo", "&Redo", Sub(s, e) edit(Sub() repeater.go_next(Ctl_cut1, "cut")))
        ' Copy alone is not wrapped in edit, so copying leaves the tree and canvas as they are.
        item(m, "mnu_copy", "&Copy slices", Sub(s, e) copyDiv())
        item(m, "mnu_cut", "Cu&t slices", Sub(s, e) edit(Sub() cutDiv()))
        item(m, "mnu_paste", "&Paste slices", Sub(s, e) edit(Sub() PasteDiv(Ctl_cut1)))
        item(m, "mnu_delete_branch", "&Delete branch", Sub(s, e) edit(Sub() DeleteTreeDiv(TreeView1)))
        item(m, "mnu_find_replace", "&Find and replace...", Sub(s, e) edit(Sub() Call New dlg_find_replace().ShowDialog()))
        item(m, "mnu_add_text", "Add &text to slices...", Sub(s, e) edit(Sub() Call New dlg_add_text().ShowDialog()))

        m = top_menu("mnu_view", "&View")
        ' Each View check item sets one of the canvas's _is_show_cut_* flags through show_only.
        show_only(m, "mnu_only_bg", "Only backgrounds", Sub(v) Ctl_cut1._is_show_cut_bg = v)
        show_only(m, "mnu_only_img", "Only images", Sub(v) Ctl_cut1._is_show_cut_img = v)
        show_only(m, "mnu_only_data_table", "Only data tables", Sub(v) Ctl_cut1._is_show_cut_data_table = v)
        show_only(m, "mnu_only_control", "Only controls", Sub(v) Ctl_cut1._is_show_cut_control = v)
        show_only(m, "mnu_only_field", "Only fields", Sub(v) Ctl_cut1._is_show_cut_field = v)
        Dim lang As ToolStripMenuItem = item(m, "mnu_language", "Interface language", Nothing)
        ' The two language entries pass this form and a culture name ("en" or "zh-CN") to
        ' LanguageHelper.SetLanguage.
        item(lang, "mnu_english", "English", Sub(s, e) LanguageHelper.SetLanguage("en", Me))
        item(lang, "mnu_chinese", "中文", Sub(s, e) LanguageHelper.SetLanguage("zh-CN", Me))
        ' open_path does nothing while preview_file_name is empty.
        item(m, "mnu_preview", "&Preview", Sub(s, e) open_path(preview_file_name))
        ' Clicks the canvas's own toolbar button in code, so both do the same thing.
        item(m, "mnu_site_folder", "Open site folder", Sub(s, e) Ctl_cut1.ToolStripButton1.PerformClick())

        m = top_menu("mnu_slices", "&Slices")
        item(m, "mnu_auto_slice", "Auto-slice the whole picture", Sub(s, e)
                                                    ' A picture must be loaded. The whole picture and a
                                                    ' black-and-white copy go to cut.autoDraw1 at offset
                                                    ' 0,0, and edit(Nothing) then only refreshes.
                                                    If newImage Is Nothing Then Exit Sub
                                                    cut.autoDraw1(Ctl_cut1, newImage, cut.SetBitMapToBlackAndWhite(New Bitmap(newImage)), 0, 0, True)
                                                    edit(Nothing)
                                                End Sub)
        item(m, "mnu_split_frame", "Split the selected frame", Sub(s, e) split_selected(False))
        item(m, "mnu_split_analysis", "Split the selected slice by image analysis", Sub(s, e) split_selected(True))
        item(m, "mnu_top_middle_bottom", "Top / middle / bottom...", Sub(s, e)
                                                ' dlg_auto_set is created anew on each click.
                                                Dim dlg As New dlg_auto_set
                                                dlg.Ctl_cut1 = Ctl_cut1
                                                edit(Sub() dlg.ShowDialog())
                                            End Sub)
        item(m, "mnu_equal_across", "Equal slices across...", Sub(s, e)
                                              ' The equal-slice dialogs are shared instances. Each
                                              ' gets the canvas and the selected slice's width or
                                              ' height, which is 0 when nothing is selected.
                                              _dlg_create_cut.Ctl_cut1 = Ctl_cut1
                                              _dlg_create_cut.old_w = selected_size("w")
                                              edit(Sub() _dlg_create_cut.ShowDialog())
                                          End Sub)
        item(m, "mnu_equal_down", "Equal slices down...", Sub(s, e)
                                            _dlg_create_cut_h.Ctl_cut1 = Ctl_cut1
                                            _dlg_create_cut_h.old_h = selected_size("h")
                                            edit(Sub() _dlg_create_cut_h.ShowDialog())
                                        End Sub)
        item(m, "mnu_aspnet_form", "Add ASP.NET form region", Sub(s, e) edit(Sub() add_aspnet_form(Ctl_cut1)))
        item(m, "mnu_rebuild_nesting", "Rebuild nesting", Sub(s, e) edit(Sub() refresh_structure()))

        m = top_menu("mnu_generate", "&Generate")
        item(m, "mnu_generate_page", "Generate page (F5)", Sub(s, e) generate())
        item(m, "mnu_static", "Static page and program files", Sub(s, e)
                                                     ' is_create_static is True only around this one
                                                     ' generate call.
                                                     is_create_static = True
                                                     generate()
                                                     is_create_static = False
                                                 End Sub)
        item(m, "mnu_batch_inner", "Batch inner pages...", Sub(s, e)
                                            ' Batch mode runs only when the dialog returns OK, and
                                            ' _is_out_all is set before generate runs.
                                            If _dlg_out_all.ShowDialog() <> DialogResult.OK Then Exit Sub
                                            _is_out_all = True
                                            generate()
                                        End Sub)
        item(m, "mnu_jsp_list_add", "JSP list / add page", Sub(s, e)
                                           ' The JSP pages are for the table picked in the
                                           ' Database menu, handed over through all.nowTable.
                                           all.nowTable = data_table_pick.Text
                                           is_create_edit_code = True
                                           generate()
                                       End Sub)
        item(m, "mnu_banner_admin", "Data banner admin", Sub(s, e)
                                         is_create_data_banner_admin = True
                                         generate()
                                     End Sub)
        item(m, "mnu_export_slices", "Export slices", Sub(s, e) out_pic(dt, Ctl_cut1, div_name, False))

        m = top_menu("mnu_database", "&Database")
        item(m, "mnu_connect", "&Connect...", Sub(s, e) Call New dlg_connet().ShowDialog())
        item(m, "mnu_save_data_design", "Save data design", Sub(s, e) autoSave())
        item(m, "mnu_open_data_design", "Open data design...", Sub(s, e) open_data_design())
        ' The picker is a combo box placed inside the Database menu itself, above the entries that
        ' use its text.
        m.DropDownItems.Add(data_table_pick)
        ' The picker is refilled on every opening, so tables from Connect or Open data design
        ' appear. "Tables" and "DataSet" are skipped; DataSet holds the connection values that
        ' open_data_design reads.
        AddHandler m.DropDownOpening, Sub(s, e)
                                          data_table_pick.Items.Clear()
                                          For Each t As DataTable In ds_data.Tables
                                              If t.TableName <> "Tables" And t.TableName <> "DataSet" Then data_table_pick.Items.Add(t.TableName)
                                          Next
                                      End Sub
        item(m, "mnu_field_settings", "Field settings...", Sub(s, e) field_settings(data_table_pick.Text))
        item(m, "mnu_data_code", "Generate data code...", Sub(s, e) generate_data_code(data_table_pick.Text))
        item(m, "mnu_code_library", "Code library...", Sub(s, e) Call New dlg_code_select().ShowDialog())

        m = top_menu("mnu_tools", "&Tools")
        item(m, "mnu_options", "&Options...", Sub(s, e) Call New systemSet().ShowDialog())
        item(m, "mnu_register", "&Register...", Sub(s, e) Call New login().ShowDialog())
        item(m, "mnu_buy", "&Buy...", Sub(s, e)
                               ' A plain host form is built around uc_memberAdd and shown modal.
                               Dim f As New Form
                               f.Size = New Size(720, 560)
                               f.Controls.Add(New uc_memberAdd With {.Dock = DockStyle.Fill})
                               f.ShowDialog()
                           End Sub)
    End Sub

    ' A check item of the View menu: the canvas shows only the slices of that kind while it is checked.
    Private Sub show_only(ByVal parent As ToolStripMenuItem, ByVal name As String, ByVal text As String, ByVal show As Action(Of Boolean))
        Dim mi As ToolStripMenuItem = item(parent, name, text, Nothing)
        ' CheckOnClick toggles the check by itself. The handler passes the new state to the flag
        ' setter and repaints, so the canvas applies the flag on that paint.
        mi.CheckOnClick = True
        AddHandler mi.CheckedChanged, Sub(s, e)
                                          show(mi.Checked)
                                          Ctl_cut1.PictureBox1.Refresh()
                                      End Sub
    End Sub

    ' The command runs, then the tree is built anew and the canvas redrawn.
    Private Sub edit(ByVal command As Action)
        ' Passing Nothing skips the command and gives only the refresh. The slice routines that
        ' change dt themselves are called that way.
        If command IsNot Nothing Then command()
        Uc_div_edit1.refresh_tree()
        Ctl_cut1.PictureBox1.Refresh()
    End Sub

    Private Sub generate()
        ' run receives the page name, property panel, code box, tree and canvas. Afterwards the
        ' code tab, TabPage代码, is selected.
        run(file_name, Uc_property1, TextBox1, TreeView1, Ctl_cut1)
        TabControl1.SelectedTab = TabPage代码
    End Sub

    ' The first selected slice's row, or Nothing while nothing is selected (flag_select_id ",").
    Private Function selected_row() As DataRow
        If flag_select_id = "," Then Return Nothing
        ' flag_select_id has the form ",id1,id2,". Substring drops the outer commas, e.g.
        ' ",12,15," gives "12,15" for the in list, and (0) takes the first row Select returns.
        Return dt.Select("id in (" & flag_select_id.Substring(1, flag_select_id.Length - 2) & ")")(0)
    End Function

    Private Function selected_size(ByVal field As String) As Integer
        Dim dr As DataRow = selected_row()
        ' Returns 0 while nothing is selected, so the equal-slice dialogs then start from a size
        ' of 0.
        Return If(dr Is Nothing, 0, CInt(dr(field)))
    End Function

    ' The selected slice's part of the picture is split: by its frame (cut.autoDrawSubDiv) or by
    ' image analysis (pic_Distinguish.auto_split_div).
    Private Sub split_selected(ByVal by_analysis As Boolean)
        Dim dr As DataRow = selected_row()
        If newImage Is Nothing Or dr Is Nothing Then Exit Sub
        ' The slice's rectangle is copied out of the picture at 1:1. For example, a 200x100 slice
        ' at 40,60 gives a 200x100 bitmap of picture pixels 40–239 across and 60–159 down.
        Dim part As New Bitmap(CInt(dr("w")), CInt(dr("h")))
        Using g As Graphics = Graphics.FromImage(part)
            g.DrawImage(newImage, New Rectangle(0, 0, part.Width, part.Height), New Rectangle(dr("x"), dr("y"), part.Width, part.Height), GraphicsUnit.Pixel)
        End Using
        If by_analysis Then
            ' Set up as its other callers do: the picture, then init, which reads the part's pixels.
            Dim pd As New pic_Distinguish With {.bmp = part}
            pd.init()
            ' The slice's x and y are passed along so that the new slices are placed in picture
            ' coordinates rather than part coordinates.
            pd.auto_split_div(dr, Ctl_cut1, part, pd.bmp_2_color, dr("x"), dr("y"))
        Else
            cut.autoDrawSubDiv(Ctl_cut1, cut.SetBitMapToBlackAndWhite(part), dr("x"), dr("y"))
        End If
        edit(Nothing)
    End Sub

    Private Sub open_path(ByVal path As String)
        Try
            ' Process.Start opens the path with its associated program. A failure is shown
            ' together with the path instead of being thrown.
            If path <> "" Then Process.Start(path)
        Catch ex As Exception
            MessageBox.Show(path & NL & ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ' The reverse of autoSave: the tables, then the connection values from the "DataSet" table.
    Private Sub open_data_design()
        Dim f As New OpenFileDialog
        f.Filter = "xml|*.xml"
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub
        dsfile = f.FileName
        ds_data = New DataSet
        ds_data.ReadXml(dsfile)
        ' The field rows are checked and the maximum lengths updated on the new set before the
        ' connection values are taken.
        all.compareFields(ds_data)
        all.update_maxlen()
        ' A table named dataset with at least one row must exist; the lookup is case-insensitive,
        ' so the DataSet table matches. Row 0 holds every connection value, and its codeType
        ' chooses the generator in generate_data_code.
        Dim r As DataRow = ds_data.Tables("dataset").Rows(0)
        _data_type = r("dataType").ToString : _data_ip = r("ip").ToString : _data_port = r("port").ToString
        _data_username = r("username").ToString : _data_password = r("password").ToString
        _data_base = r("database").ToString : _data_codeType = r("codeType").ToString
    End Sub

    ''' <summary>
    ''' Raised by the canvas after a picture import. The canvas's picture becomes the design
    ''' picture, and pic_file is taken from the source_pic setting in row 0 of dt_system_set.
    ''' </summary>
    Private Sub Ctl_cut1__import_pic()
        newImage = Ctl_cut1.pic_image
        pic_file = dt_system_set.Rows(0)("source_pic").ToString
        Ctl_cut1.PictureBox1.Refresh()
    End Sub

    Private Sub file_name_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles file_name.TextChanged
        ' The page name goes into div_name and, once the settings row exists, into row 0 of
        ' dt_system_set.
        div_name = file_name.Text
        If dt_system_set.Rows.Count > 0 Then dt_system_set.Rows(0)("div_name") = file_name.Text
    End Sub

    Private Sub file_ext_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles file_ext.SelectedIndexChanged
        ' With no settings row yet, the change is neither stored nor applied to the code box.
        If dt_system_set.Rows.Count = 0 Then Exit Sub
        dt_system_set.Rows(0)("file_ext") = file_ext.Text
        SetLanguage(TextBox1, "")
    End Sub

    Private Sub ToolStripUcSlider1_ScroolChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripUcSlider1.ScroolChanged
        Ctl_cut1.PictureBox1.Refresh()
    End Sub

    Private Sub frm_main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Keys go to key_deal only while slices are selected on the canvas, except F5, which
        ' always does. The canvas is repainted after every key either way.
        If Ctl_cut1.is_in_selected Or e.KeyCode = Keys.F5 Then
            key_deal(Me, Ctl_cut1, TreeView1, e, file_name, Uc_property1, TextBox1)
            ' init_old_position runs after key_deal, and the property panel is refreshed only
            ' while flag_select holds "单选".
            init_old_position()
            If flag_select = "单选" Then Uc_div_edit1.update_property_panel()
            ' Keys that delete, undo or redo slices leave the tree as the Edit menu does.
            Select Case e.KeyCode
                Case Keys.Delete, Keys.Back, Keys.Z, Keys.Y : Uc_div_edit1.refresh_tree()
            End Select
        End If
        Ctl_cut1.PictureBox1.Refresh()
    End Sub

    ' Under Mono the arrow keys never reach KeyDown (the focused control takes them): over the
    ' canvas they go to key_deal, which moves the selected slices.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                If Ctl_cut1.is_in_selected Then
                    ' A new KeyEventArgs replays the arrow through the KeyDown path. Returning
                    ' True keeps the key from the focused control. Arrows outside a selection, and
                    ' all other keys, take the normal route.
                    frm_main_KeyDown(Me, New KeyEventArgs(keyData))
                    Return True
                End If
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ' Under Mono a modal dialog that ends by Hide leaves the window that showed it disabled: once
    ' no modal dialog is shown, the main window takes input again.
    Private Sub enable_after_modal(ByVal sender As Object, ByVal e As EventArgs)
        ' This runs on every idle pass. It scans the open forms only while the window is disabled
        ' and enables it once no visible modal form remains.
        If Not Enabled AndAlso Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Modal AndAlso f.Visible) Then Enabled = True
    End Sub

    Private Sub frm_main_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing Space sets operation_flag back to select. Releasing any key clears
        ' select_shift and repaints.
        If e.KeyCode = Keys.Space Then operation_flag = "select"
        select_shift = False
        Ctl_cut1.PictureBox1.Refresh()
    End Sub

    Private Sub frm_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With unsaved changes, Yes saves and No closes without saving. Cancel keeps the window
        ' open and skips the cleanup, so temp files and the idle handler are removed only when the
        ' close goes ahead.
        If Not _is_Save Then
            Select Case MessageBox.Show("Save the changes to the current document?", "Information", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes : save_dt1()
                Case DialogResult.Cancel : e.Cancel = True : Exit Sub
            End Select
        End If
        cut.clear_tmpfile()
        RemoveHandler Application.Idle, AddressOf enable_after_modal
    End Sub
End Class
