Public Class view_{tablename}
    Inherits System.Windows.Forms.Form

{field_define}

    Public Sub show_record(ByVal id As String)
        Dim dt As System.Data.DataTable = cls_db.GetDataTable("select * from {tablename} where id=" & Val(id))
        If dt.Rows.Count = 0 Then Exit Sub
{field_get_value}
    End Sub

{table_list}
{table_code}
End Class
