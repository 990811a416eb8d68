<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class {className}
    Inherits System.Windows.Forms.Form

{控件声明}

    Private Sub InitializeComponent()
{控件创建}
        Me.SuspendLayout()
{控件属性}
{控件添加}
        Me.Text = "{tablename}"
        Me.ResumeLayout(False)
    End Sub
End Class
