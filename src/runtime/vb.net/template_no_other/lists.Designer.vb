<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class {文件名}
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents txt_seek As System.Windows.Forms.TextBox
    Friend WithEvents btn_seek As System.Windows.Forms.Button
{列声明}
{搜索组合框声明}

    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.txt_seek = New System.Windows.Forms.TextBox
        Me.btn_seek = New System.Windows.Forms.Button
{列创建}
{搜索组合框创建}
        Me.SuspendLayout()
{列属性}
{搜索组合框属性}
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.AutoGenerateColumns = False
{列添加}
        Me.btn_seek.Text = "Search"
        Me.btn_seek.Dock = System.Windows.Forms.DockStyle.Top
        Me.txt_seek.Dock = System.Windows.Forms.DockStyle.Top
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btn_seek)
        Me.Controls.Add(Me.txt_seek)
{搜索组合框添加}
        Me.Text = "{tablename}"
        Me.ResumeLayout(False)
    End Sub
End Class
