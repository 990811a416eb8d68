' Edits the settings of a combo-box menu effect and packs them into one delimited string. The
' values property joins nineteen control values with "♂" in a fixed order, and its setter splits
' such a string and writes each field back by the same position, so both sides must change
' together. Three button handlers fill the menu content text box: one from an HTML editor dialog,
' one from a menu dialog, and one from a subject dialog that builds a server-side getSubject
' expression chosen by the file extension in the system settings table. OK and Cancel only set
' DialogResult and close the form.
Imports System.Drawing.Imaging
Imports System.Drawing
Imports VB = Microsoft.VisualBasic
Public Class dlg_Special_effects_组合框
    ''' <summary>
    ''' The caller reads this after the dialog returns OK to store the settings, and assigns it
    ''' before showing the dialog to load saved settings.
    ''' </summary>
    Public Property values() As String
        Get
            Dim value = ""
            ' Every value, including the last, is followed by "♂", so the nineteen fields produce
            ' a string that ends with a separator.
            value &= is_menu_bg_color.color & "♂"
            value &= is_menu_bg.Text & "♂"
            value &= is_menu_width.Value & "♂"
            value &= is_menu_height.Text & "♂"
            value &= is_menu_border_color.color & "♂"
            value &= is_menu_border_width.Value & "♂"

            value &= is_menu_space_bg.Text & "♂"
            value &= is_menu_space_bg_height.Value & "♂"
            value &= is_menu_color.color & "♂"
            value &= is_menu_font_size.Value & "♂"
            ' The bold flag is stored as "1" when checked and "0" otherwise, and the setter reads
            ' it back the same way.
            If is_menu_font_bold.Checked = True Then
                value &= "1" & "♂"
            Else
                value &= "0" & "♂"
            End If

            value &= is_menu_text_align.Text & "♂"
            value &= is_menu_content.Text & "♂"
            value &= item_bg_color.color & "♂"
            value &= item_bg_img.Text & "♂"

            value &= item_select_bg_color.color & "♂"
            value &= item_select_bg_img.Text & "♂"
            value &= line_height.Value & "♂"
            value &= is_menu_space_bg_color.color & "♂"


            Return value

        End Get
        Set(ByVal value As String)
            Try

                ' This exact literal or an empty string leaves every control as it is.
                If value = "0~~0~~~~0~~~0~0~~~0~~0~" Then Return
                If value = "" Then Return


                ' Because of the trailing separator, splitting a getter string yields twenty
                ' items; the last one is empty and never read. Index n here must match the nth
                ' value the getter appends.
                Dim lst = value.Split("♂")

                is_menu_bg_color.color = lst(0)
                is_menu_bg.Text = lst(1)
                is_menu_width.Value = lst(2)
                is_menu_height.Text = lst(3)
                is_menu_border_color.color = lst(4)
                is_menu_border_width.Value = lst(5)

                is_menu_space_bg.Text = lst(6)
                is_menu_space_bg_height.Value = lst(7)
                is_menu_color.color = lst(8)
                is_menu_font_size.Value = lst(9)
                ' Any text other than "1", such as "0" or "true", clears the bold box.
                If lst(10) = "1" Then
                    is_menu_font_bold.Checked = True
                Else
                    is_menu_font_bold.Checked = False
                End If

                is_menu_text_align.Text = lst(11)
                is_menu_content.Text = lst(12)
                item_bg_color.color = lst(13)
                item_bg_img.Text = lst(14)

                item_select_bg_color.color = lst(15)
                item_select_bg_img.Text = lst(16)

                line_height.Value = lst(17)
                is_menu_space_bg_color.color = lst(18)
            Catch ex As Exception
                MessageBox.Show("升级原因造成的，可以重新设置！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try



        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The caller checks this result before reading values.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub bt_menu_content_html_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim _dlg As New dlg_text_edit
        _dlg.htmlText = is_menu_content.Text

        If _dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Only upper- and lower-case paragraph tags are removed, so the editor's HTML goes
            ' into the single text box without them; other tags stay.
            Dim str As String = _dlg.htmlText
            str = str.Replace("<p>", "")
            str = str.Replace("</p>", "")
            str = str.Replace("<P>", "")
            str = str.Replace("</P>", "")

            is_menu_content.Text = str

        End If
    End Sub

    Private Sub bt_menu_content_item_Click( _
      ByVal sender As System.Object, ByVal e As System.EventArgs) _
      Handles bt_menu_content_item.Click

        Dim _dlg As New dlg_menu
        ' The current content is handed to the menu dialog and replaced only when that dialog
        ' returns OK.
        _dlg.filenames = is_menu_content.Text

        If _dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            is_menu_content.Text = _dlg.filenames
        End If
    End Sub

    Private Sub bt_menu_content_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _dlg_set_subject.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The output language comes from the first row of the system settings table, so that
            ' table needs at least one row.
            Dim dyt As Object = dt_system_set.Rows(0).Item("file_ext")


            ' Example: table "news", title field "title", condition "id>0", order field "id" and
            ' order index 1 give <%=getSubject("news","title","id>0 order by  id desc")%>.
            If dyt = ".asp" Or dyt = ".asp(Include)" Then
                If _dlg_set_subject.data_order_field.Text <> "" Then
                    If _dlg_set_subject.data_order_by.SelectedIndex = 0 Then
                        is_menu_content.Text = "<%=getSubject(""" + _dlg_set_subject.data_table.Text + """,""" + _dlg_set_subject.template_item_field_title.Text + """,""" + _dlg_set_subject.data_tj.Text + " order by  " + _dlg_set_subject.data_order_field.Text + " asc"")%>"
                    End If

                    ' An order index other than 0 or 1 leaves the content text unchanged when an
                    ' order field is given.
                    If _dlg_set_subject.data_order_by.SelectedIndex = 1 Then
                        is_menu_content.Text = "<%=getSubject(""" + _dlg_set_subject.data_table.Text + """,""" + _dlg_set_subject.template_item_field_title.Text + """,""" + _dlg_set_subject.data_tj.Text + " order by  " + _dlg_set_subject.data_order_field.Text + " desc"")%>"

                    End If

                Else
                    is_menu_content.Text = "<%=getSubject(""" + _dlg_set_subject.data_table.Text + """,""" + _dlg_set_subject.template_item_field_title.Text + """,""" + _dlg_set_subject.data_tj.Text + """)%>"
                End If
            End If

            ' Same expressions as the ASP branch, but the call goes through cls_db.
            If dyt = ".aspx" Or dyt = ".ascx" Then
                If _dlg_set_subject.data_order_field.Text <> "" Then
                    If _dlg_set_subject.data_order_by.SelectedIndex = 0 Then
                        is_menu_content.Text = "<%=cls_db.getSubject(""" + _dlg_set_subject.data_table.Text + """,""" + _dlg_set_subject.template_item_field_title.Text + """,""" + _dlg_set_subject.data_tj.Text + " order by  " + _dlg_set_subject.data_order_field.Text + " asc"")%>"
                    End If

                    If _dlg_set_subject.data_order_by.SelectedIndex = 1 Then
                        is_menu_content.Text = "<%=cls_db.getSubject(""" + _dlg_set_subject.data_table.Text + """,""" + _dlg_set_subject.template_item_field_title.Text + """,""" + _dlg_set_subject.data_tj.Text + " order by  " + _dlg_set_subject.data_order_field.Text + " desc"")%>"

                    End If

                Else
                    is_menu_content.Text = "<%=cls_db.getSubject(""" + _dlg_set_subject.data_table.Text + """,""" + _dlg_set_subject.template_item_field_title.Text + """,""" + _dlg_set_subject.data_tj.Text + """)%>"

                End If
            End If

            If dyt = ".php" Or dyt = ".php(Include)" Then
            End If

            If dyt = ".jsp" Or dyt = ".jsp(Include)" Then
            End If

        End If



    End Sub

    Private Sub dlg_Special_effects_组合框_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
