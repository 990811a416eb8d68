Public Class {文件名}
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New System.Windows.Forms.DataGridView
    Friend WithEvents txt_seek As New System.Windows.Forms.TextBox
    Friend WithEvents btn_seek As New System.Windows.Forms.Button
{列声明}
{搜索组合框声明}

    Public Sub New()
        Me.SuspendLayout()
{列创建}
{搜索组合框创建}
{列属性}
{搜索组合框属性}
        DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        DataGridView1.AutoGenerateColumns = False
{列添加}
        btn_seek.Text = "Search"
        btn_seek.Dock = System.Windows.Forms.DockStyle.Top
        txt_seek.Dock = System.Windows.Forms.DockStyle.Top
        Me.Controls.Add(DataGridView1)
        Me.Controls.Add(btn_seek)
        Me.Controls.Add(txt_seek)
{搜索组合框添加}
        Me.Text = "{表名}"
        Me.ResumeLayout(False)
    End Sub

    Private Sub bind(ByVal tj As String)
        DataGridView1.DataSource = cls_db.GetDataTable("select * from {表名} where 1=1 " & tj)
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
        f.ShowDialog()
        bind("")
    End Sub

{搜索控件事件}
End Class
