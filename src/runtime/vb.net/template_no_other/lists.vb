Public Class {文件名}

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub bind(ByVal tj As String)
        DataGridView1.DataSource = cls_db.GetDataTable("select * from {表名} where 1=1 " & tj & "{orderby}")
    End Sub

    Private Sub {文件名}_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
{组合框初始化}
        bind("")
    End Sub

    Private Sub btn_seek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_seek.Click
        Dim tj As String = ""
        Dim field_type As String = "{combox_field_type}"
        Dim field_type_value As String = "{combox_field_type_value}"
{组合框搜索代码}
{文本框搜索代码}
{日期搜索代码}
        bind(tj)
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim f As New {编辑文件名}
        f.id = DataGridView1.Rows(e.RowIndex).Cells("{primaryKey}").Value.ToString()
        f.ShowDialog()
        bind("")
    End Sub

{搜索控件事件}
End Class
