''' <summary>
''' As dlg_set_subject, plus the value field, for a createCombox call. The value field lists the
''' same fields as the title field once a table is picked.
''' </summary>
Public Class dlg_set_subject1
    Inherits dlg_set_subject
    Public WithEvents template_item_field_value As New System.Windows.Forms.ComboBox

    Public Sub New()
        MyBase.New()
        ' The value row goes under the title row; the rows below it move down.
        For Each c As Control In Controls
            If c.Top > 60 Then c.Top += 30
        Next
        template_item_field_value.SetBounds(100, 74, 180, 22)
        Controls.AddRange(New Control() {New Label With {.AutoSize = True, .Location = New Point(12, 77), .Text = "Value field:"}, template_item_field_value})
        ClientSize = New Size(ClientSize.Width, ClientSize.Height + 30)
        Name = "dlg_set_subject1"
        Text = "Data drop-down list"
        AddHandler Button1.Click, Sub(s, e)
                                      template_item_field_value.Items.Clear()
                                      For Each f As Object In template_item_field_title.Items
                                          template_item_field_value.Items.Add(f)
                                      Next
                                      If template_item_field_value.Items.Count > 0 Then template_item_field_value.SelectedIndex = 0
                                  End Sub
    End Sub
End Class
