Public Class {className}
    Inherits System.Windows.Forms.UserControl

{控件声明}

    Public Sub New()
{控件创建}
        Me.SuspendLayout()
{控件属性}
{控件添加}
        Me.ResumeLayout(False)
    End Sub

    Private Sub {className}_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
{初始化控件}
{初始化代码}
    End Sub

    Private Sub btn_save_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not check() Then Exit Sub
{添加保存}
    End Sub

    Private Function check() As Boolean
{检查}
        Return True
    End Function

{事件处理}
End Class
