' Exports the slice rows selected in a DataTable as image files cut from the picture in a ctl_cut
' control, and runs one generation pass for a named document. out_pic first counts the selected
' rows, then takes one of two paths. With one selected row, a save dialog picks the full path, and
' the typed extension decides the format. With several rows, a folder dialog picks the folder, and
' cut.out_format decides the format for every file. run checks the document name, saves, clears
' module-level buffers, blocks on dlg_progress, and then copies div_content and the _err log into
' the editor and property panel.
Imports System.Runtime.InteropServices

Imports System.IO
Imports System.Data.OleDb


Imports System.Data.SqlClient
Partial Public Module power
    ''' <summary>
    ''' Returns False if the registration gate is refused, nothing is selected, a dialog is
    ''' cancelled, or a selected slice has a non-positive w or h. Otherwise it returns True. Each
    ''' row supplies the columns select, name, w, h, x, y, is_bg_repert_x, is_bg_repert_y and
    ''' bg_width, and the pixels come from Ctl_cut1.pic_image.
    ''' </summary>
    Public Function out_pic(ByVal dt As DataTable, ByVal Ctl_cut1 As ctl_cut, ByVal div_name As String, ByVal is_edit As Boolean) As Boolean

        ' When reg.is_reg is False and reg.use_time is 10 or more, export goes on only if the
        ' login dialog returns OK. Any other result returns False before anything else happens.
        If reg.is_reg = False And reg.use_time >= 10 Then
            MessageBox.Show("Sorry, unregistered version cannot be used to export image slice!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim _login As New login
            If _login.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Return False
            End If
        End If
        Dim sele As Boolean = False
        Ctl_cut1.PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        Dim sele_row As Integer = 0

        Dim file_name, file_name2 As String
        file_name = ""
        file_name2 = ""
        Dim i As Integer

        ' This first pass only counts the selected rows and builds a default file name. The name
        ' left at the end belongs to the last selected row, and it is used only when exactly one
        ' row is selected.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("select") = True Then
                sele = True
                sele_row += 1
                ' If out_format is not jpg, gif or png, file_name stays empty, so the single-row
                ' save dialog opens with no suggested name.
                Select Case cut.out_format
                    Case "jpg"
                        file_name = div_name & "_" & dt.Rows(i)("name").ToString & ".jpg"
                    Case "gif"
                        file_name = div_name & "_" & dt.Rows(i)("name").ToString & ".gif"
                    Case "png"
                        file_name = div_name & "_" & dt.Rows(i)("name").ToString & ".png"

                End Select
            End If
        Next
        ' Nothing selected means a message and False before any dialog opens.
        If sele = False Then
            MessageBox.Show("Please select the slices you want to export!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim file_path As String
        file_path = ""
        Dim objSave As New SaveFileDialog()
        Dim filter_txt As String = "All Image Files' Formats(*.psd,*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.psd;*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PSD(*.psd)|*.psd|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
        objSave.Filter = filter_txt
        ' FilterIndex is 1-based, so 3 preselects the third filter entry, PNG(*.png).
        objSave.FilterIndex = 3
        Dim out_path As String
        Dim fullpath_filename As String
        Dim myWidth, myHeight As Integer
        Dim recResized As Rectangle
        Dim bmpResized As Bitmap

        Dim gResize As Graphics
        ' Single-row path: the user chooses the whole file name here, so the format comes from the
        ' chosen extension and not from cut.out_format.
        If sele_row = 1 Then
            ' With out_path "C:\out" and div_name "top", the dialog starts in "C:\out\images\top"
            ' and suggests a name such as "top_logo.png".
            objSave.InitialDirectory = dt_system_set.Rows(0)("out_path") & "\images\" & div_name
            objSave.Title = "Export Path:" & dt_system_set.Rows(0)("out_path")
            objSave.OverwritePrompt = True
            objSave.FileName = file_name
            If objSave.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                Return False
            End If
            fullpath_filename = objSave.FileName

            ' file_path is the text after the last dot, with its case kept as typed. "x.PNG" gives
            ' "PNG", which matches no Case below. A name with no dot gives the whole path, because
            ' LastIndexOf returns -1 and adding 1 gives 0.
            file_path = fullpath_filename.Substring(fullpath_filename.LastIndexOf(".") + 1)
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("select") = True Then
                    myWidth = dt.Rows(i)("w")
                    myHeight = dt.Rows(i)("h")
                    ' These checks stop the whole export at the first bad row. Files already
                    ' written for earlier rows stay on disk.
                    If myWidth <= 0 Then
                        MessageBox.Show("The width of slice is 0 or negative, please check the slice named as :" & dt.Rows(i)("name").ToString, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If



                    If myHeight <= 0 Then
                        MessageBox.Show("The width of slice is 0 or negative, please check the slice named as :" & dt.Rows(i)("name").ToString, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                    ' A horizontally repeating background keeps only a narrow strip. Width comes
                    ' from bg_width when that cell is non-empty, otherwise it is capped at 2. For
                    ' example, w 300 becomes 2, and w 1 stays 1.
                    If dt.Rows(i)("is_bg_repert_x") = True Then
                        If dt.Rows(i)("bg_width").ToString <> "" Then
                            myWidth = dt.Rows(i)("bg_width").ToString
                        Else
                            If myWidth > 2 Then
                                myWidth = 2
                            End If
                        End If

                    End If
                    ' The vertical repeat case reads the same bg_width column, but assigns it to
                    ' the height.
                    If dt.Rows(i)("is_bg_repert_y") = True Then
                        If dt.Rows(i)("bg_width").ToString <> "" Then
                            myHeight = dt.Rows(i)("bg_width").ToString
                        Else
                            If myHeight > 2 Then
                                myHeight = 2
                            End If
                        End If

                    End If
                    ' The crop is drawn 1:1 from the source rectangle at (x, y), so nothing is
                    ' scaled. With x 10, y 20, w 300, repeat-x and an empty bg_width, the
                    ' 2-pixel-wide strip starting at (10, 20) is copied.
                    bmpResized = New Bitmap(myWidth, myHeight)
                    gResize = Graphics.FromImage(bmpResized)
                    recResized = New Rectangle(0, 0, myWidth, myHeight)
                    gResize.DrawImage(Ctl_cut1.pic_image, recResized, New Rectangle(dt.Rows(i)("x"), dt.Rows(i)("y"), myWidth, myHeight), GraphicsUnit.Pixel)
                    Select Case file_path
                        Case "jpg"

                            Dim jpgEncoder As System.Drawing.Imaging.ImageCodecInfo
                            Dim myEncoderParameters As System.Drawing.Imaging.EncoderParameters
                            Dim myEncoderParameter As System.Drawing.Imaging.EncoderParameter
                            Dim Params As Integer
                            Params = 100 '自定义取值范围0-100，值越大精度越高
                            ' The quality parameter is handed to the JPEG codec that
                            ' GetEncoderInfo finds for the "image/jpeg" MIME type.
                            myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, Params)
                            jpgEncoder = GetEncoderInfo("image/jpeg")
                            myEncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)
                            myEncoderParameters.Param(0) = myEncoderParameter

                            Dim file_name_ As String
                            file_name_ = fullpath_filename

                            ' The overwrite was already confirmed through OverwritePrompt, so the
                            ' old file is removed before the new one is saved.
                            If File.Exists(file_name_) Then
                                File.Delete(file_name_)
                            End If

                            bmpResized.Save(os_path(file_name_), jpgEncoder, myEncoderParameters)
                            If is_edit = True Then
                                picEdit(file_name_)
                            End If

                            ' Exit For leaves the loop after the first selected row is written. In
                            ' this branch that row is the only one.
                            Exit For

                        Case "gif"

                            ' The GIF is saved from a palette-quantized copy that OctreeQuantizer
                            ' returns, not from bmpResized itself.
                            Dim myQuant As New ImageQuantization.OctreeQuantizer(255, 8)
                            Dim dst_new As Bitmap = myQuant.Quantize(bmpResized)
                            Dim file_name_ As String
                            file_name_ = fullpath_filename

                            If File.Exists(file_name_) Then
                                File.Delete(file_name_)
                            End If

                            dst_new.Save(os_path(file_name_), Drawing.Imaging.ImageFormat.Gif)
                            If is_edit = True Then
                                picEdit(file_name_)
                            End If
                            Exit For
                        Case "png"

                            Dim file_name_ As String
                            file_name_ = fullpath_filename

                            If File.Exists(file_name_) Then
                                File.Delete(file_name_)
                            End If
                            ' fullpath_filename is reused here as the folder, with a trailing
                            ' separator. file_name becomes the chosen name with its leading
                            ' separator.
                            fullpath_filename = file_name_.Substring(0, file_name_.LastIndexOfAny("\/".ToCharArray()) + 1)
                            file_name = file_name_.Substring(file_name_.LastIndexOfAny("\/".ToCharArray()))


                            ' The raw image goes to an intermediate file whose name is the chosen
                            ' name with a trailing underscore, for example "top_logo_.png". deal_png
                            ' then writes the final file from it.
                            file_name2 = file_name.Substring(0, file_name.Length - 4) & "_.png"
                            bmpResized.Save(os_path(fullpath_filename & file_name2), Drawing.Imaging.ImageFormat.Png)
                            ' deal_png takes the intermediate path first and the final path
                            ' second. The final file is what gets opened for editing.
                            deal_png(fullpath_filename & file_name2, fullpath_filename & file_name)
                            If is_edit = True Then
                                picEdit(fullpath_filename & file_name)
                            End If

                            Exit For
                        ' Extensions the filter offers but this Select does not handle, such as
                        ' psd, bmp or tif, write nothing. The success tip below is still shown.
                        Case Else
                            Exit For
                    End Select
                End If
            Next

            ' Show is modeless, so out_pic returns True without waiting for the tip to close.
            Dim dlg As New dlg_tip_ok
            dlg.Show()
        Else
            ' Multi-row path: each selected row is saved into one folder as div_name_name plus the
            ' extension from cut.out_format.
            Dim brow As New FolderBrowserDialog
            ' Answering No leaves the folder missing, but the browser is still pointed at that
            ' path.
            If System.IO.Directory.Exists(dt_system_set.Rows(0)("out_path") & "\images\" & div_name) = False Then
                If MessageBox.Show("Export directory """ & dt_system_set.Rows(0)("out_path") & "\images\" _
                                   & div_name & """ does not exist, do you want to create?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    Call createDir(dt_system_set.Rows(0)("out_path") & "\images\" & div_name)
                End If

            End If
            brow.SelectedPath = dt_system_set.Rows(0)("out_path") & "\images\" & div_name
            brow.Description = "Export Path:" & vbCrLf & brow.SelectedPath
            If brow.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                Return False
            End If
            out_path = brow.SelectedPath
            ' The export loop runs only when a non-empty folder path was returned.
            If out_path <> "" Then

                For i = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        myWidth = dt.Rows(i)("w")
                        myHeight = dt.Rows(i)("h")
                        If myWidth <= 0 Then
                            MessageBox.Show("The width of slice is 0 or negative, please check the slice named as :" & dt.Rows(i)("name").ToString, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            Return False
                        End If



                        If myHeight <= 0 Then
                            MessageBox.Show("The width of slice is 0 or negative, please check the slice named as :" & dt.Rows(i)("name").ToString, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return False

                        End If
                        If dt.Rows(i)("is_bg_repert_x") = True Then
                            If dt.Rows(i)("bg_width").ToString <> "" Then
                                myWidth = dt.Rows(i)("bg_width").ToString
                            Else
                                If myWidth > 2 Then
                                    myWidth = 2
                                End If
                            End If

                        End If
                        If dt.Rows(i)("is_bg_repert_y") = True Then
                            If dt.Rows(i)("bg_width").ToString <> "" Then
                                myHeight = dt.Rows(i)("bg_width").ToString
                            Else
                                If myHeight > 2 Then
                                    myHeight = 2
                                End If
                            End If

                        End If
                        bmpResized = New Bitmap(myWidth, myHeight)
                        gResize = Graphics.FromImage(bmpResized)
                        recResized = New Rectangle(0, 0, myWidth, myHeight)
                        gResize.DrawImage(Ctl_cut1.pic_image, recResized, New Rectangle(dt.Rows(i)("x"), dt.Rows(i)("y"), myWidth, myHeight), GraphicsUnit.Pixel)

                        ' Unlike the single-row branch, an unsupported out_format matches no Case
                        ' here. Each row is skipped and the loop carries on.
                        Select Case cut.out_format
                            Case "jpg"
                                Dim jpgEncoder As System.Drawing.Imaging.ImageCodecInfo
                                Dim myEncoderParameters As System.Drawing.Imaging.EncoderParameters
                                Dim myEncoderParameter As System.Drawing.Imaging.EncoderParameter
                                Dim Params As Integer
                                Params = 100 '自定义取值范围0-100，值越大精度越高
                                myEncoderParameter = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, Params)
                                jpgEncoder = GetEncoderInfo("image/jpeg")
                                myEncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)
                                myEncoderParameters.Param(0) = myEncoderParameter

                                Dim file_name_ As String
                                ' With out_path "C:\out", div_name "top" and name "logo", this
                                ' gives "C:\out/top_logo.jpg", joined with a forward slash.
                                file_name_ = out_path & "/" & div_name & "_" & dt.Rows(i)("name").ToString & ".jpg"

                                If File.Exists(file_name_) Then
                                    File.Delete(file_name_)
                                End If

                                bmpResized.Save(os_path(out_path & "/" & div_name & "_" & dt.Rows(i)("name").ToString & ".jpg"), jpgEncoder, myEncoderParameters)
                                If is_edit = True Then
                                    picEdit(out_path & "/" & div_name & "_" & dt.Rows(i)("name").ToString & ".jpg")
                                End If
                            Case "gif"
                                Dim myQuant As New ImageQuantization.OctreeQuantizer(255, 8)
                                Dim dst_new As Bitmap = myQuant.Quantize(bmpResized)

                                Dim file_name_ As String
                                file_name_ = out_path & "/" & div_name & "_" & dt.Rows(i)("name").ToString & ".gif"
                                If File.Exists(file_name_) Then
                                    File.Delete(file_name_)
                                End If

                                dst_new.Save(os_path(out_path & "/" & div_name & "_" & dt.Rows(i)("name").ToString & ".gif"), Drawing.Imaging.ImageFormat.Gif)
                                If is_edit = True Then
                                    picEdit(out_path & "/" & div_name & "_" & dt.Rows(i)("name").ToString & ".gif")
                                End If
                            Case "png"


                                Dim file_name_ As String
                                file_name_ = out_path & "/" & div_name & "_" & dt.Rows(i)("name").ToString & ".png"
                                If File.Exists(file_name_) Then
                                    File.Delete(file_name_)
                                End If


                                ' Here the path is built with backslashes. "top_logo_.png" is
                                ' written first, and deal_png then produces "top_logo.png" from
                                ' it. The existence check above used the forward-slash form of the
                                ' final name.
                                bmpResized.Save(os_path(out_path & "\" & div_name & "_" & dt.Rows(i)("name").ToString & "_.png"), Drawing.Imaging.ImageFormat.Png)
                                deal_png(out_path & "\" & div_name & "_" & dt.Rows(i)("name").ToString & "_.png", out_path & "\" & div_name & "_" & dt.Rows(i)("name").ToString & ".png")

                                If is_edit = True Then
                                    picEdit(out_path & "\" & div_name & "_" & dt.Rows(i)("name").ToString & ".png")
                                End If
                        End Select
                    End If

                Next
            End If
            ' The tip appears whenever the folder dialog was accepted, even if no row was written.
            Dim dlg As New dlg_tip_ok
            dlg.Show()
        End If
        Return True

    End Function


    ''' <summary>
    ''' Validates the document name and saves. It then clears the shared output state and shows
    ''' dlg_progress modally for file_name.Text with TreeView1. After that it puts div_content in
    ''' the editor and the _err log in the property panel. Uc_property1 may be Nothing, and every
    ''' use of it is guarded.
    ''' </summary>
    Public Sub run(ByVal file_name As ToolStripTextBox, ByVal Uc_property1 As uc_property, ByVal TextBox1 As ScintillaNet.Scintilla, ByVal TreeView1 As TreeView, ByVal Ctl_cut1 As ctl_cut)
        ' An empty name stops the run before anything is saved or cleared, and focus returns to
        ' the name box.
        If file_name.Text = "" Then
            MessageBox.Show("Please enter the file name!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            file_name.Focus()
            Exit Sub
        End If

        ' Only a fully numeric trimmed name is rejected. "123" stops here, but "1abc" passes.
        If IsNumeric(file_name.Text.Trim) = True Then
            MessageBox.Show("The first character of Document name can't be a number!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            file_name.Focus()
            Exit Sub
        End If
        ' Data is saved before generation starts, and the panel label reports that save.
        Call save_dt1()


        If Uc_property1 Is Nothing = False Then
            Uc_property1.lbl_tip.Text = "Auto Successfully saved"
        End If
        ' These module-level buffers are emptied so that text from an earlier run does not carry
        ' into this one. The editor is cleared too, until div_content is copied back.
        all.is_out_cancel = False
        TextBox1.Text = ""
        code_cs = ""
        js = ""
        js_file = ""

        _err = ""
        cut.css_files = ""

        Dim dlg_progress1 As New dlg_progress
        dlg_progress1.div_name = file_name.Text
        dlg_progress1.treeview = TreeView1
        ' ShowDialog blocks until the progress dialog closes. The flag resets and result reads
        ' below happen only after that.
        dlg_progress1.ShowDialog()
        ' The variant flags that a command set before this run hold for this run only.
        is_create_edit_code = False
        is_create_data_banner_admin = False
        _is_out_all = False


        ' The editor shows whatever div_content holds once the dialog has closed.
        TextBox1.Text = div_content

        ' A non-empty _err brings up a warning. "Operation Success!" is appended either way, so
        ' the log ends with it even after errors.
        If _err <> "" Then
            MessageBox.Show("Abnormality occurred, please check it out!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
        _err = _err & "Operation Success!"

        If Uc_property1 Is Nothing = False Then
            ' The property panel shows the full log and switches to its output tab.
            Uc_property1.RichTextBox1.Text = _err
        End If
        If Uc_property1 Is Nothing = False Then
            Uc_property1.TabControl2.SelectedTab = Uc_property1.TabPage输出
        End If
        ' The picture is repainted once the run has finished.
        Ctl_cut1.PictureBox1.Refresh()

    End Sub

End Module
