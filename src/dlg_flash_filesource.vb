''' <summary>
''' Builds a list of picture entries in Panel1 and returns them to the caller through the public
''' filenames string. Each entry is a uc_pic_list with a preview image and three text boxes. Load
''' parses a preset filenames value into entries, the OK handler writes them back in the same comma
''' and pipe format, and pic_left and pic_top act as a shared layout cursor for every routine that
''' places entries. The other controls let the user pick a table from data_all.ds_data and fill
''' field combo boxes from that table's rows.
''' </summary>
Public Class dlg_flash_filesource
    ''' <summary>
    ''' Layout cursor in panel content coordinates with a 5 pixel margin. Each placed entry moves it
    ''' right by its width plus a 10 pixel gap.
    ''' </summary>
    Dim pic_left As Integer = 5
    Dim pic_top As Integer = 5

    Public filenames As String = ""
    Public data_set As String = ""

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Every entry is written as a leading comma plus "text1|text2|path|", so two entries give
        ' ",a|b|p1|,c|d|p2|". Every child of Panel1 is treated as a uc_pic_list.
        filenames = ""
        Dim dd As uc_pic_list

        For i As Integer = 0 To Panel1.Controls.Count - 1
            dd = Panel1.Controls(i)
            filenames = filenames & "," & dd.TextBox1.Text & "|" & dd.TextBox2.Text & "|" & dd.TextBox3.Text & "|"
        Next

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes only the comma-prefixed CheckBox1 captions with no pipe fields, so Load would read
    ''' each item back as a bare path.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        filenames = ""
        Dim dd As uc_pic_list

        For i As Integer = 0 To Panel1.Controls.Count - 1
            dd = Panel1.Controls(i)
            filenames = filenames & "," & dd.CheckBox1.Text
        Next

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    'Click the button to choose pic
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The file dialog may return several files, and each one becomes its own entry.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim fname As String
            Dim fs As System.IO.FileStream
            Dim c_img As Image
            Dim c_img_ctrl As uc_pic_list
            Dim iRead As Int32
            Dim b() As Byte

            For i As Integer = 0 To OpenFileDialog1.FileNames.Length() - 1
                fname = OpenFileDialog1.FileNames.GetValue(i)

                ' A path outside power.site_path only triggers a notice, and the entry is still
                ' added.
                If fname.IndexOf(power.site_path) = -1 Then
                    MessageBox.Show("The path of the image you’ve selected is not in web root directory, please use absolute path.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

                ' The whole file is read into a byte array and the image is built from a
                ' MemoryStream, so the file is closed before the Image exists.
                fs = New System.IO.FileStream(fname, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                iRead = CInt(fs.Length)
                ReDim b(0 To CInt(iRead - 1))
                fs.Read(b, 0, iRead)
                fs.Close()
                c_img = Image.FromStream(New System.IO.MemoryStream(b))

                c_img_ctrl = New uc_pic_list
                c_img_ctrl.PictureBox1.Image = c_img

                c_img_ctrl.TextBox1.Text = ""
                c_img_ctrl.TextBox2.Text = ""
                c_img_ctrl.TextBox3.Text = fname

                Panel1.Controls.Add(c_img_ctrl)

                ' Wrap check, for example with Panel1 400 wide and entries 120 wide: they go at 5,
                ' 135 and 265, then 395+120 exceeds 400, so the next row starts at 5.
                If pic_left + c_img_ctrl.Width > Panel1.Width Then
                    pic_left = 5
                    pic_top = pic_top + c_img_ctrl.Height + 10
                End If

                ' AutoScrollPosition is zero or negative, so adding it maps the cursor onto the
                ' scrolled view and new entries line up with existing ones after scrolling.
                c_img_ctrl.Left = pic_left + Panel1.AutoScrollPosition.X
                c_img_ctrl.Top = pic_top + Panel1.AutoScrollPosition.Y
                pic_left = pic_left + c_img_ctrl.Width + 10
            Next
        End If
    End Sub

    ''' <summary>
    ''' Hides both Panel2 and Panel3 and then shows p, so exactly one of them is visible when p is
    ''' one of the two.
    ''' </summary>
    Public Sub set_panel(ByVal p As Panel)
        Panel2.Visible = False
        Panel3.Visible = False
        p.Visible = True
    End Sub

    Private Sub dlg_flash_filesource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Resets the cursor so a reused form instance starts layout at the top-left. Panel3 is
        ' moved onto Panel2's position so set_panel swaps them in place.
        pic_left = 5
        pic_top = 5
        Panel3.Left = Panel2.Left
        Panel3.Top = Panel2.Top

        If filenames <> "" Then
            Dim fnames() As String
            Dim f_item() As String
            Dim fname As String
            Dim c_img_ctrl As uc_pic_list

            Dim fs As System.IO.FileStream
            Dim iRead As Int32
            Dim b() As Byte
            Dim c_img As Image

            ' Splitting ",a|b|p1|" on commas gives an empty first item, which is skipped.
            ' Splitting "a|b|p1|" on pipes gives four parts, so the path is f_item(2).
            fnames = filenames.Split(",")
            For i As Integer = 0 To fnames.Length - 1
                If fnames(i) <> "" Then
                    f_item = fnames(i).Split("|")
                    c_img_ctrl = New uc_pic_list

                    ' An item with no pipe is treated as a bare path and fills only TextBox3.
                    If f_item.Length = 1 Then
                        fname = fnames(i)
                    Else
                        fname = f_item(2)
                    End If

                    ' If the file cannot be opened or decoded, the exception is swallowed and the
                    ' entry is still added with its text but no image.
                    Try
                        fs = New System.IO.FileStream(fname, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        iRead = CInt(fs.Length)
                        ReDim b(0 To CInt(iRead - 1))
                        fs.Read(b, 0, iRead)
                        fs.Close()
                        c_img = Image.FromStream(New System.IO.MemoryStream(b))

                        c_img_ctrl.PictureBox1.Image = c_img

                    Catch ex As Exception

                    End Try

                    If f_item.Length = 1 Then
                        c_img_ctrl.TextBox3.Text = fnames(i)
                    Else
                        c_img_ctrl.TextBox1.Text = f_item(0)
                        c_img_ctrl.TextBox2.Text = f_item(1)
                        c_img_ctrl.TextBox3.Text = f_item(2)
                    End If

                    Panel1.Controls.Add(c_img_ctrl)

                    If pic_left + c_img_ctrl.Width > Panel1.Width Then
                        pic_left = 5
                        pic_top = pic_top + c_img_ctrl.Height + 10
                    End If

                    c_img_ctrl.Left = pic_left
                    c_img_ctrl.Top = pic_top
                    pic_left = pic_left + c_img_ctrl.Width + 10
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Removes every checked entry and then lays out the survivors again from the top-left.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim c_img_ctrl As uc_pic_list
        pic_left = 5
        pic_top = 5

        Dim has_next As Boolean = True
        ' The scan restarts after each removal because RemoveAt shifts later indices and shrinks
        ' the count the For bound was computed from. The loop ends once a full pass finds nothing
        ' checked.
        While (has_next)
            has_next = False
            For i As Integer = 0 To Panel1.Controls.Count - 1
                c_img_ctrl = Panel1.Controls(i)
                If c_img_ctrl.CheckBox1.Checked Then
                    has_next = True
                    Panel1.Controls.RemoveAt(i)
                    ' The image is disposed along with the control that held it.
                    If c_img_ctrl.PictureBox1.Image IsNot Nothing Then c_img_ctrl.PictureBox1.Image.Dispose()
                    c_img_ctrl.Dispose()
                    Exit For
                End If
            Next
        End While

        ' Uses the same wrapping rule and scroll offset as Button3, so the remaining entries close
        ' up the gaps left by removed ones.
        For i As Integer = 0 To Panel1.Controls.Count - 1
            c_img_ctrl = Panel1.Controls(i)
            If pic_left + c_img_ctrl.Width > Panel1.Width Then
                pic_left = 5
                pic_top = pic_top + c_img_ctrl.Height + 10
            End If

            c_img_ctrl.Left = pic_left + Panel1.AutoScrollPosition.X
            c_img_ctrl.Top = pic_top + Panel1.AutoScrollPosition.Y
            pic_left = pic_left + c_img_ctrl.Width + 10
        Next
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim c_img_ctrl As uc_pic_list

        For i As Integer = 0 To Panel1.Controls.Count - 1
            c_img_ctrl = Panel1.Controls(i)
            c_img_ctrl.CheckBox1.Checked = True
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim c_img_ctrl As uc_pic_list

        For i As Integer = 0 To Panel1.Controls.Count - 1
            c_img_ctrl = Panel1.Controls(i)
            c_img_ctrl.CheckBox1.Checked = False
        Next
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim c_img_ctrl As uc_pic_list

        For i As Integer = 0 To Panel1.Controls.Count - 1
            c_img_ctrl = Panel1.Controls(i)
            ' Inverts each entry's check state.
            If Not c_img_ctrl.CheckBox1.Checked Then
                c_img_ctrl.CheckBox1.Checked = True
            Else
                c_img_ctrl.CheckBox1.Checked = False
            End If

        Next
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Field lists come from data_all.ds_data, so nothing happens until at least one table is
        ' loaded.
        If data_all.ds_data.Tables.Count = 0 Then
            MessageBox.Show("Please open database design files/documents!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The table name is taken from the shared power._dlg_data_tj dialog's data_table box.
        If power._dlg_data_tj.ShowDialog() = Windows.Forms.DialogResult.OK Then
            data_table.Text = (power._dlg_data_tj.data_table).Text

            template_item_field_id.Items.Clear()
            template_item_field_title.Items.Clear()
            link_field.Items.Clear()
            img_field.Items.Clear()
            data_order_field.Items.Clear()

            ' The "-Select-" placeholder sits at index 0, so the SelectedIndex = 0 calls below
            ' show no field chosen.
            template_item_field_id.Items.Add("-Select-")
            template_item_field_title.Items.Add("-Select-")
            link_field.Items.Add("-Select-")
            img_field.Items.Add("-Select-")
            data_order_field.Items.Add("-Select-")

            ' Each row of the chosen table describes one field, and its "field" column fills all
            ' five combo boxes.
            Dim t_table As DataTable = data_all.ds_data.Tables(power._dlg_data_tj.data_table.Text)
            For k As Integer = 0 To t_table.Rows.Count - 1
                template_item_field_id.Items.Add(t_table.Rows(k)("field"))
                template_item_field_title.Items.Add(t_table.Rows(k)("field"))
                link_field.Items.Add(t_table.Rows(k)("field"))
                img_field.Items.Add(t_table.Rows(k)("field"))
                data_order_field.Items.Add(t_table.Rows(k)("field"))
            Next

            template_item_field_id.SelectedIndex = 0
            template_item_field_title.SelectedIndex = 0
            link_field.SelectedIndex = 0
            img_field.SelectedIndex = 0
            data_order_field.SelectedIndex = 0
            data_order_by.SelectedIndex = 0

            ' An empty condition from the dialog leaves the existing data_tj text unchanged.
            If power._dlg_data_tj.TextBox1.Text <> "" Then
                data_tj.Text = power._dlg_data_tj.TextBox1.Text
            End If

            ' If a field named "id" exists, the default sort is id in reverse order, which
            ' overrides the placeholder selected above.
            If data_order_field.Items.Contains("id") Then
                data_order_field.Text = "id"
                data_order_by.Text = "Reverse Order"
            End If

        End If
    End Sub


    ''' <summary>
    ''' Clears the chosen table name. The field combo boxes keep their items.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        data_table.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        data_tj.Text = ""
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        data_link.Text = ""
    End Sub
End Class
