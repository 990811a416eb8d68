''' <summary>
''' Edits the menu item list. filenames holds the items joined by "~", each item's fields joined by
''' "|": title|link|target|table|param field|title field|fixed link|fixed target|condition|param
''' value field|use link function (as cut.22/cut.24 and menu.vb read it). An item with a table is a
''' data list (uc_menu's first panel), one without a table a fixed link (its second panel).
''' filenames changes only on OK.
''' </summary>
Public Class dlg_menu
    Public filenames As String = ""

    Private Sub dlg_menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FlowLayoutPanel1.Controls.Clear()
        For Each item As String In filenames.Split("~")
            Dim f() As String = item.Split("|")
            If item <> "" Then add_item(f, f.Length > 3 AndAlso f(3) <> "")
        Next
    End Sub

    Private Sub add_item(ByVal f() As String, ByVal is_data As Boolean)
        Dim v(10) As String
        For i As Integer = 0 To Math.Min(f.Length, 11) - 1
            v(i) = f(i)
        Next
        Dim m As New uc_menu
        m.menu_title.Text = v(0) : m.menu_link.Text = v(1) : m.url_target.Text = v(2)
        m.data_table.Text = v(3) : m.data_tj.Text = v(8)
        If is_data Then m.init_data_control()
        m.para_field.Text = v(4) : m.template_item_field_title.Text = v(5)
        m.menu_link1.Text = v(6) : m.url_target1.Text = v(7) : m.para_value_field.Text = v(9)
        m.is_link_function.Checked = (v(10) = "True")
        ' Both panels sit on the same row (uc_menu_Load), so only the one for the item's kind shows.
        m.Panel1.Visible = is_data
        m.Panel2.Visible = Not m.Panel1.Visible
        FlowLayoutPanel1.Controls.Add(m)
    End Sub

    ''' <summary>
    ''' "-Select-" is the lists' empty entry, so it is stored as no field.
    ''' </summary>
    Private Function field(ByVal s As String) As String
        Return If(s = "-Select-", "", s)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        add_item(New String() {"", "", "_self", "", "", "", "", "_self"}, False)
    End Sub

    ''' <summary>
    ''' A data list item: its table is picked with the item's own table button.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        add_item(New String() {"", "", "_self", "", "", "", "", "_self"}, True)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        For i As Integer = FlowLayoutPanel1.Controls.Count - 1 To 0 Step -1
            If CType(FlowLayoutPanel1.Controls(i), uc_menu).CheckBox1.Checked Then FlowLayoutPanel1.Controls(i).Dispose()
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim s As String = ""
        For Each m As uc_menu In FlowLayoutPanel1.Controls
            If s <> "" Then s &= "~"
            s &= m.menu_title.Text & "|" & m.menu_link.Text & "|" & m.url_target.Text & "|" & m.data_table.Text & "|" & _
                field(m.para_field.Text) & "|" & field(m.template_item_field_title.Text) & "|" & m.menu_link1.Text & "|" & _
                m.url_target1.Text & "|" & m.data_tj.Text & "|" & field(m.para_value_field.Text) & "|" & m.is_link_function.Checked
        Next
        filenames = s
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
