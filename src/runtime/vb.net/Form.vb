Public Class {className}
    Inherits System.Windows.Forms.Form

{控件声明}

    Public Sub New()
{控件创建}
        Me.SuspendLayout()
{控件属性}
{控件添加}
        Me.Text = "{className}"
        Me.ResumeLayout(False)
    End Sub

    Private Sub {className}_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
{初始化}
    End Sub

    Private Sub btn_save_Click(ByVal sender As Object, ByVal e As System.EventArgs)
{添加保存}
    End Sub

{事件处理}
End Class
