' Exports the rows of a DataTable as web pages after the user confirms an output-settings dialog,
' with a row limit checked first for unregistered use. When is_create_static is set, the site,
' code and copy folders come from _dlg_out_set1, the page name is built from the configured
' extension, and everything is passed to out_div2. Otherwise _dlg_out_set is used, and the code
' either builds all inner pages or calls out_div1 for the site folder and again for the copy
' folder. Cancelling any dialog returns False, and a completed export shows a tip dialog and
' returns True.
Partial Module power

      Public Function out_div(ByVal dt As DataTable, ByVal pic As Image, ByVal filename As String, ByVal lbl As Label, _
      ByVal fb As FolderBrowserDialog, ByVal pb As ProgressBar) As Boolean

            ' Without registration only 30 rows may be exported unless the login dialog returns
            ' OK; for example, 31 rows with a cancelled login return False before any export.
            If is_reg = False And dt.Rows.Count > 30 Then
                  MessageBox.Show("During the 30-day evaluation period, users can only generate webpage within 30 slices.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                  Dim fm As New login
                  Dim d As DialogResult
                  d = fm.ShowDialog()
                  If d <> Windows.Forms.DialogResult.OK Then
                        Return False
                  End If
            End If

            Dim file As String = ""
            Dim file_asp As String = ""
            Dim site_path As String = ""
            Dim file1 As String = filename
            ' The folder dialog only receives a description here, and the paths used below come
            ' from the settings dialogs.
            fb.Description = "You want to export to the directory location is:" & NL & fb.SelectedPath
            Dim dr As DialogResult
            Dim copy_path As String = ""
            Dim code_path As String = ""
            If is_create_static = True Then
                  dr = _dlg_out_set1.ShowDialog()
            Else
                  dr = _dlg_out_set.ShowDialog()
            End If

            If is_create_static = True Then
                  If dr = Windows.Forms.DialogResult.OK Then
                        site_path = _dlg_out_set1.txt_site_path.Text
                        code_path = _dlg_out_set1.txt_code_path.Text
                        copy_path = _dlg_out_set1.txt_copy_path.Text

                        ' The "(Include)" variants give the same extension as the plain ones. A
                        ' server-side extension still writes the page as .htm under site_path and
                        ' adds a second path with the real extension under code_path; for example,
                        ' "a" with ".php" gives site_path\a.htm and code_path\a.php. An unlisted
                        ' extension leaves file empty.
                        Select Case dt_system_set.Rows(0).Item("file_ext")
                              Case ".html", ".html(Include)"
                                    file = site_path & "\" & file1 & ".html"
                              Case ".htm", ".htm(Include)"
                                    file = site_path & "\" & file1 & ".htm"
                              Case ".asp"
                                    file = site_path & "\" & file1 & ".htm"
                                    file_asp = code_path & "\" & file1 & dt_system_set.Rows(0).Item("file_ext")
                              Case ".php"
                                    file = site_path & "\" & file1 & ".htm"
                                    file_asp = code_path & "\" & file1 & dt_system_set.Rows(0).Item("file_ext")
                              Case ".jsp"
                                    file = site_path & "\" & file1 & ".htm"
                                    file_asp = code_path & "\" & file1 & dt_system_set.Rows(0).Item("file_ext")
                              Case ".aspx"
                                    file = site_path & "\" & file1 & ".htm"
                                    file_asp = code_path & "\" & file1 & dt_system_set.Rows(0).Item("file_ext")
                        End Select

                        preview_file_name = file
                        out_div2(dt, pic, filename, _dlg_out_set1, file, file_asp, site_path, code_path, copy_path, file1, lbl, pb)
                  Else
                        Return False
                  End If
            Else
                  If dr = Windows.Forms.DialogResult.OK Then
                        If _is_out_all Then
                              create_all_inner_page(dt, pic, _dlg_out_set, file1, lbl, pb)
                        Else
                              site_path = _dlg_out_set.txt_site_path.Text.Trim
                              copy_path = _dlg_out_set.txt_copy_path.Text.Trim

                              ' The last argument marks the pass: 1 writes to the site folder and
                              ' 2 to the copy folder. Unlike the static branch, these paths are
                              ' trimmed.
                              out_div1(dt, pic, _dlg_out_set, site_path, file1, lbl, 1, pb)
                              If _dlg_out_set.is_copy.Checked = True Then
                                    out_div1(dt, pic, _dlg_out_set, copy_path, file1, lbl, 2, pb)
                              End If
                        End If
                  Else
                        Return False
                  End If
            End If

            ' Forms shown with ShowDialog are not disposed on close, so the tip dialog is disposed
            ' explicitly.
            Dim dlg_tip_ok As New dlg_tip_ok
            dlg_tip_ok.ShowDialog()
            dlg_tip_ok.Dispose()
            Return True
      End Function


End Module
