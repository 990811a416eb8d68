' Event handlers for a settings form that builds server-side snippets, opens and saves page
' templates, and picks paths. The subject button turns the choices made in a reusable dialog into
' a getSubject call whose syntax follows the file_ext in the first row of power.dt_system_set. The
' template buttons all go through loadFile, which records the opened path in template_file, and
' the save button writes the editor back to that path, so a template must be opened before saving.
' The site path box strips a trailing backslash, keeps power.site_path in step and mirrors its
' text into out_path.
Partial Public Class systemSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One dialog instance is created with the form and shown again on each click, so its field
    ''' choices are still there when it reopens.
    ''' </summary>
    Dim frm As New dlg_set_subject
    ''' <summary>
    ''' Full path of the last template opened without error; saving writes to this path.
    ''' </summary>
    Dim template_file As String

    Friend WithEvents title As System.Windows.Forms.TextBox
    Friend WithEvents out_path As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents edit_pic_software As System.Windows.Forms.TextBox


    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim scode As String = ""
            Dim order_by As String = ""
            Dim asc As String = ""
            Dim data_tj As String = ""
            scode = frm.data_order_field.Text
            ' Index 0 adds " asc" and index 1 adds " desc"; any other index adds no direction.
            If frm.data_order_by.SelectedIndex = 0 Then
                asc = " asc"
            End If
            If frm.data_order_by.SelectedIndex = 1 Then
                asc = " desc"
            End If
            ' Example: field "id" with index 1 gives " order by id desc"; leaving "-Select-" adds
            ' no ordering.
            If scode <> "-Select-" Then
                order_by = " order by " & scode & asc
            End If
            ' A non-empty condition is prefixed with " 1=1 ", so "and x=1" becomes " 1=1 and x=1".
            If frm.data_tj.Text<>"" Then
                data_tj=" 1=1 "
            End If
            ' Only the first settings row is read, so the table must hold at least one row; the
            ' .jsp extensions match a case that sets nothing, which leaves description unchanged.
            Select Case power.dt_system_set.Rows(0).Item("file_ext")
                Case ".asp", ".asp(Include)"
                    description.Text = "<%=getSubject(""" & frm.data_table.Text & """,""" & frm.template_item_field_title.Text & """,""" & data_tj & frm.data_tj.Text & order_by & """)%>"
                Case ".aspx", ".ascx"
                    description.Text = "<%=cls_db.getSubject(""" & frm.data_table.Text & """,""" & frm.template_item_field_title.Text & """,""" & data_tj & frm.data_tj.Text & order_by & """)%>"
                Case ".php", ".php(Include)"
                    description.Text = "<?=getSubject(""" & frm.data_table.Text & """,""" & frm.template_item_field_title.Text & """,""" & data_tj & frm.data_tj.Text & order_by & """)?>"
                Case ".jsp", ".jsp(Include)"
            End Select
        End If
    End Sub


    Private Sub img_auto_size_bg_color_ColorChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles img_auto_size_bg_color.ColorChange

    End Sub

    ''' <summary>
    ''' Each step of the font size rebuilds the preview at once.
    ''' </summary>
    Private Sub font_size_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles font_size.ValueChanged
        create_body()
    End Sub
 
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Fills the three boxes with placeholder tokens.
        title.Text = "{title}"
        keyword.Text = "{keyword}"
        description.Text = "{description}"
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Opens the picker at the stored site path when one is set.
        If power.site_path <> "" Then
            FolderBrowserDialog1.SelectedPath = power.site_path
        End If
        If (FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            out_path.Text = FolderBrowserDialog1.SelectedPath
            ' The chosen folder is also copied to the shared power.fb dialog so later pickers
            ' start there.
            power.fb.SelectedPath = FolderBrowserDialog1.SelectedPath
        End If
    End Sub


    Private Sub link_active_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles link_active.Load, txt_bgcolor.Load

    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

   
    Private Sub site_url_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles site_url.TextChanged
 
    End Sub

    Private Sub loadFile(ByVal tt As String)
        Try
            ' tt must start with "\" because it is appended directly to the startup folder.
            ' template_file is set only after the read succeeds, so a failed read keeps the
            ' previous file.
            Dim path As String = Application.StartupPath & tt
            RichTextBox1.Text = power.ReadTextFile(path)
            template_file = path
            ' Only reached after a successful read, so the status line names the file that is
            ' actually loaded.
            Label33.Text = tt & " has been opened."
        Catch ex As Exception
            ' On a failed read the editor, template_file and status label keep their earlier
            ' values, and the error goes to power.WriteErr.
            power.WriteErr(ex, "")
        End Try
     
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Call loadFile("\web.html.bin")
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' Writes the editor text to whichever template was opened most recently, not to a file
        ' chosen here.
        Call power.writeText(template_file, 0, RichTextBox1.Text)
        Label33.Text = "Saved!"
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        Call loadFile("\web.php.bin")
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Call loadFile("\web.php.include.bin")
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Call loadFile("\web.asp.bin")
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Call loadFile("\web.asp.include.bin")
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Call loadFile("\web.jsp.bin")
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        Call loadFile("\web.jsp.include.bin")

    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        Call loadFile("\web.aspx.bin")
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Call loadFile("\web.ascx.bin")
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Dim file As New OpenFileDialog
        If (file.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Only the chosen path is stored; nothing is opened or run here.
            edit_pic_software.Text = file.FileName
        End If
    End Sub

    Private Sub GroupBox9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox9.Enter

    End Sub

    ''' <summary>
    ''' Covers the template buttons Button26 to Button34 only; Button25 and Button35 are not
    ''' highlighted.
    ''' </summary>
    Private Sub Button34_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button33.MouseMove, Button32.MouseMove, Button31.MouseMove, Button30.MouseMove, Button29.MouseMove, Button28.MouseMove, Button27.MouseMove, Button26.MouseMove, Button34.MouseMove
        Dim l As Button = CType(sender, Button)
        l.BackColor = Color.LightPink
    End Sub

    Private Sub Button34_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.MouseLeave, Button32.MouseLeave, Button31.MouseLeave, Button30.MouseLeave, Button29.MouseLeave, Button28.MouseLeave, Button27.MouseLeave, Button26.MouseLeave, Button34.MouseLeave
        Dim l As Button = CType(sender, Button)
        l.BackColor = Color.White
    End Sub

    Private Sub txt_site_path_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_site_path.TextChanged
        ' Setting Text inside its own TextChanged raises the event again, so each pass removes one
        ' more trailing backslash until none is left.
        If txt_site_path.Text.Length > 0 AndAlso txt_site_path.Text(txt_site_path.Text.Length - 1) = "\" Then
            txt_site_path.Text = txt_site_path.Text.Substring(0, txt_site_path.Text.Length - 1)
            ' power.site_path is updated only when a backslash was trimmed, so typing a path with
            ' no trailing backslash does not change it.
            power.site_path = txt_site_path.Text
        End If
        ' Runs on every change, so out_path always follows the site path and overwrites any folder
        ' picked with Button24.
        out_path.Text = txt_site_path.Text
    End Sub

    Private Sub GroupBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox10.Enter

    End Sub


  
End Class
