Public Class {className}

    Public id As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub {className}_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
{初始化}
    End Sub

    Private Sub btn_save_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' saves the record of table {tablename}
{添加保存}
    End Sub

{事件处理}
End Class
