''' <summary>
''' A user control that edits the settings of a menu and packs them into one "♂"-separated string
''' through the values property. The getter writes 25 fields in a fixed order, and the setter reads
''' them back by the same index, so both sides must change together. The content box can be filled
''' by hand or by one of several dialogs. The two content radio buttons decide which dialog buttons
''' are shown. The data dialog builds a server-side getSubject expression whose form depends on the
''' file extension stored in power.dt_system_set.
''' </summary>
Public Class uc_ctrl_menu
    ''dialog
    Private _dlg_set_subject As New dlg_set_subject
    ''' <summary>
    ''' Index map: 0 menu on, 1 direction, 2 width, 3 height, 4 background color, 5 background, 6
    ''' HTML-content flag, 7 content, 8 color, 9 font size, 10 bold, 11 align, 12–13 border color
    ''' and width, 14–15 spacer background and height, 16–17 hover color and background, 18–24
    ''' margins, paddings and font left margin.
    ''' </summary>
    Public Property values() As String
        Get
            Dim str As String = ""
            ' Check boxes are stored as "1" or "0" so the setter can compare against "1".
            If Me.is_menu.Checked Then
                str &= "1" & "♂"
            Else
                str &= "0" & "♂"
            End If

            str &= Me.is_menu_Direction.Text & "♂"
            str &= Me.is_menu_width.Value & "♂"
            str &= Me.is_menu_height.Text & "♂"
            str &= Me.is_menu_bg_color.color & "♂"
            str &= Me.is_menu_bg.Text & "♂"
            ' Only the is_menu_html_content1 radio is read; "0" means the other radio of the pair.
            If Me.is_menu_html_content1.Checked Then
                str &= "1" & "♂"
            Else
                str &= "0" & "♂"
            End If
            str &= Me.is_menu_content.Text & "♂"
            str &= Me.is_menu_color.color & "♂"
            str &= Me.is_menu_font_size.Value & "♂"
            If Me.is_menu_font_bold.Checked Then
                str &= "1" & "♂"
            Else
                str &= "0" & "♂"
            End If
            str &= Me.is_menu_text_align.Text & "♂"
            str &= Me.is_menu_border_color.color & "♂"
            str &= Me.is_menu_border_width.Value & "♂"
            str &= Me.is_menu_space_bg.Text & "♂"
            str &= Me.is_menu_space_bg_height.Value & "♂"
            str &= Me.is_menu_over_color.color & "♂"
            str &= Me.is_menu_over_bg.Text & "♂"
            str &= Me.margin_left.Value & "♂"
            str &= Me.margin_top.Value & "♂"
            str &= Me.padding_left.Value & "♂"
            str &= Me.padding_right.Value & "♂"
            str &= Me.padding_top.Value & "♂"
            str &= Me.padding_bottom.Value & "♂"
            ' Every field, this last one included, is followed by a separator, so Split in the
            ' setter yields 26 parts with an empty last part.
            str &= Me.font_margin_left.Value & "♂" '新增的
            Return str

        End Get
        Set(ByVal value As String)

            ' Either this exact literal or an empty string leaves every control as it is.
            If value = "0~~0~~~~0~~~0~0~~~0~~0~" Then Exit Property
            If value = "" Then Exit Property
            ' Each field is applied only if its index exists, so a shorter string from before
            ' later fields were added still loads, and the missing fields keep their current
            ' values.
            Dim str As String() = value.Split("♂")
            ' Only "1" changes the check box; "0" sets nothing, so an already checked box stays
            ' checked. The bold flag at index 10 works the same way.
            If str.Length > 0 AndAlso str(0) = "1" Then
                Me.is_menu.Checked = True
            End If

            If str.Length > 1 Then
                Me.is_menu_Direction.Text = str(1)
            End If
            If str.Length > 2 Then
                ' Numeric controls take the text through implicit conversion, so the field must
                ' hold a number.
                Me.is_menu_width.Value = str(2)
            End If
            If str.Length > 3 Then
                Me.is_menu_height.Text = str(3)
            End If
            If str.Length > 4 Then
                Me.is_menu_bg_color.color = str(4)
            End If
            If str.Length > 5 Then
                Me.is_menu_bg.Text = str(5)
            End If
            If str.Length > 6 Then
                ' Checking either radio raises its CheckedChanged handler below, which shows the
                ' matching content buttons.
                If str(6) = "1" Then
                    Me.is_menu_html_content1.Checked = True
                Else
                    Me.is_menu_html_content.Checked = True
                End If

            End If
            If str.Length > 7 Then
                Me.is_menu_content.Text = str(7)
            End If
            If str.Length > 8 Then
                Me.is_menu_color.color = str(8)
            End If
            If str.Length > 9 Then
                Me.is_menu_font_size.Value = str(9)
            End If
            If str.Length > 10 AndAlso str(10) = "1" Then
                Me.is_menu_font_bold.Checked = True
            End If
            If str.Length > 11 Then
                Me.is_menu_text_align.Text = str(11)
            End If
            If str.Length > 12 Then
                Me.is_menu_border_color.color = str(12)
            End If
            If str.Length > 13 Then
                Me.is_menu_border_width.Value = str(13)
            End If
            If str.Length > 14 Then
                Me.is_menu_space_bg.Text = str(14)
            End If
            If str.Length > 15 Then
                Me.is_menu_space_bg_height.Value = str(15)
            End If
            If str.Length > 16 Then
                Me.is_menu_over_color.color = str(16)
            End If
            If str.Length > 17 Then
                Me.is_menu_over_bg.Text = str(17)
            End If

            ' From index 18 on, empty fields are also skipped, so "" keeps the current value
            ' instead of being converted.
            If str.Length > 18 AndAlso str(18) <> "" Then
                Me.margin_left.Value = str(18)
            End If
            If str.Length > 19 AndAlso str(19) <> "" Then
                Me.margin_top.Value = str(19)
            End If
            If str.Length > 20 AndAlso str(20) <> "" Then
                Me.padding_left.Value = str(20)
            End If
            If str.Length > 21 AndAlso str(21) <> "" Then
                Me.padding_right.Value = str(21)
            End If
            If str.Length > 22 AndAlso str(22) <> "" Then
                Me.padding_top.Value = str(22)
            End If
            If str.Length > 23 AndAlso str(23) <> "" Then
                Me.padding_bottom.Value = str(23)
            End If
            If str.Length > 24 AndAlso str(24) <> "" Then
                Me.font_margin_left.Value = str(24)
            End If
        End Set
    End Property

    Private Sub uc_ctrl_menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Edits the content as a list of items. The dialog is created per click and disposed after
    ''' use, whether or not OK was pressed.
    ''' </summary>
    Private Sub bt_menu_content_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_menu_content_item.Click
        Dim dd As New dlg_menu
        dd.filenames = Me.is_menu_content.Text
        If dd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.is_menu_content.Text = dd.filenames
        End If
        dd.Dispose()
    End Sub

    Private Sub bt_menu_content_html_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_menu_content_html.Click
        Dim dd As New dlg_text_edit
        dd.htmlText = Me.is_menu_content.Text
        If dd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim str As String = dd.htmlText
            ' Removes only bare lowercase and uppercase paragraph tags. Example: "<p>Home</p>"
            ' becomes "Home". A tag with attributes such as "<p class=x>" stays.
            str = str.Replace("<p>", "")
            str = str.Replace("</p>", "")
            str = str.Replace("<P>", "")
            str = str.Replace("</P>", "")
            Me.is_menu_content.Text = str
        End If
        dd.Dispose()
    End Sub

    ''' <summary>
    ''' The content is replaced only on OK, and only for the ASP and ASP.NET branches. The PHP and
    ''' JSP branches, and any other extension, leave the text unchanged.
    ''' </summary>
    Private Sub bt_menu_content_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_menu_content_data.Click
        If Me._dlg_set_subject.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Reads the first row of the shared settings table, so the table must have at least
            ' one row.
            Dim ftype = power.dt_system_set.Rows(0).Item("file_ext")
            If ftype = ".asp" OrElse ftype = ".asp(Include)" Then
                ' With an order field, SelectedIndex 0 appends asc and 1 appends desc, and any
                ' other index changes nothing. Example: table news, title field title, condition
                ' id>0, order field id, index 1 gives <%=getSubject("news","title","id>0 order by
                ' id desc")%>.
                If Me._dlg_set_subject.data_order_field.Text <> "" Then

                    If Me._dlg_set_subject.data_order_by.SelectedIndex = 0 Then
                        Me.is_menu_content.Text = "<%=getSubject(""" & Me._dlg_set_subject.data_table.Text & """,""" & Me._dlg_set_subject.template_item_field_title.Text & """,""" & Me._dlg_set_subject.data_tj.Text & " order by  " & Me._dlg_set_subject.data_order_field.Text & " asc" & """)%>"
                    End If
                    If Me._dlg_set_subject.data_order_by.SelectedIndex = 1 Then
                        Me.is_menu_content.Text = "<%=getSubject(""" & Me._dlg_set_subject.data_table.Text & """,""" & Me._dlg_set_subject.template_item_field_title.Text & """,""" & Me._dlg_set_subject.data_tj.Text & " order by  " & Me._dlg_set_subject.data_order_field.Text & " desc" & """)%>"
                    End If
                Else
                    ' Without an order field, the condition text is passed as it is.
                    Me.is_menu_content.Text = "<%=getSubject(""" & Me._dlg_set_subject.data_table.Text & """,""" & Me._dlg_set_subject.template_item_field_title.Text & """,""" & Me._dlg_set_subject.data_tj.Text & """)%>"
                End If
            ElseIf ftype = ".aspx" OrElse ftype = ".ascx" Then
                If Me._dlg_set_subject.data_order_field.Text <> "" Then

                    If Me._dlg_set_subject.data_order_by.SelectedIndex = 0 Then
                        ' Same as the ASP branch, but the call is qualified as cls_db.getSubject.
                        Me.is_menu_content.Text = "<%=cls_db.getSubject(""" & Me._dlg_set_subject.data_table.Text & """,""" & Me._dlg_set_subject.template_item_field_title.Text & """,""" & Me._dlg_set_subject.data_tj.Text & " order by  " & Me._dlg_set_subject.data_order_field.Text & " asc" & """)%>"
                    End If
                    If Me._dlg_set_subject.data_order_by.SelectedIndex = 1 Then
                        Me.is_menu_content.Text = "<%=cls_db.getSubject(""" & Me._dlg_set_subject.data_table.Text & """,""" & Me._dlg_set_subject.template_item_field_title.Text & """,""" & Me._dlg_set_subject.data_tj.Text & " order by  " & Me._dlg_set_subject.data_order_field.Text & " desc" & """)%>"
                    End If
                Else
                    Me.is_menu_content.Text = "<%=cls_db.getSubject(""" & Me._dlg_set_subject.data_table.Text & """,""" & Me._dlg_set_subject.template_item_field_title.Text & """,""" & Me._dlg_set_subject.data_tj.Text & """)%>"
                End If

            ElseIf ftype = ".php" OrElse ftype = ".php(Include)" Then


            ElseIf ftype = ".jsp" OrElse ftype = ".jsp(Include)" Then

            End If
        End If
    End Sub

    ''' <summary>
    ''' This radio means plain content: only the item-list button is shown.
    ''' </summary>
    Private Sub is_menu_html_content_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_menu_html_content.CheckedChanged
        Me.bt_menu_content_data.Visible = False
        Me.bt_menu_content_html.Visible = False
        Me.bt_menu_content_item.Visible = True
    End Sub

    ''' <summary>
    ''' This radio means HTML or data content: the HTML and data buttons are shown, and the item
    ''' button is hidden.
    ''' </summary>
    Private Sub is_menu_html_content1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles is_menu_html_content1.CheckedChanged
        Me.bt_menu_content_data.Visible = True
        Me.bt_menu_content_html.Visible = True
        Me.bt_menu_content_item.Visible = False
    End Sub

    ''' <summary>
    ''' Uses a different text editor dialog and, unlike the HTML button, writes its result back
    ''' without stripping paragraph tags.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Dim dd As New dlg_text_eidt1
        dd.htmlText = Me.is_menu_content.Text
        If dd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim va As String = dd.htmlText
            Me.is_menu_content.Text = va
        End If
        dd.Dispose()
    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles padding_top.ValueChanged

    End Sub
End Class
