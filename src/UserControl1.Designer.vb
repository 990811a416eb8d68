<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.l9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.l1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ls_b = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.l9, Me.l8, Me.l7, Me.l6, Me.l5, Me.l4, Me.l3, Me.l2, Me.l1, Me.ls_b})
        Me.ShapeContainer1.Size = New System.Drawing.Size(257, 16)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'l9
        '
        Me.l9.BorderColor = System.Drawing.Color.Silver
        Me.l9.Name = "l9"
        Me.l9.X1 = 242
        Me.l9.X2 = 242
        Me.l9.Y1 = -6
        Me.l9.Y2 = 6
        '
        'l8
        '
        Me.l8.BorderColor = System.Drawing.Color.Silver
        Me.l8.Name = "l8"
        Me.l8.X1 = 212
        Me.l8.X2 = 212
        Me.l8.Y1 = -5
        Me.l8.Y2 = 7
        '
        'l7
        '
        Me.l7.BorderColor = System.Drawing.Color.Silver
        Me.l7.Name = "l7"
        Me.l7.X1 = 182
        Me.l7.X2 = 182
        Me.l7.Y1 = -5
        Me.l7.Y2 = 7
        '
        'l6
        '
        Me.l6.BorderColor = System.Drawing.Color.Silver
        Me.l6.Name = "l6"
        Me.l6.X1 = 152
        Me.l6.X2 = 152
        Me.l6.Y1 = -5
        Me.l6.Y2 = 7
        '
        'l5
        '
        Me.l5.BorderColor = System.Drawing.Color.Silver
        Me.l5.Name = "l5"
        Me.l5.X1 = 122
        Me.l5.X2 = 122
        Me.l5.Y1 = -5
        Me.l5.Y2 = 7
        '
        'l4
        '
        Me.l4.BorderColor = System.Drawing.Color.Silver
        Me.l4.Name = "l4"
        Me.l4.X1 = 92
        Me.l4.X2 = 92
        Me.l4.Y1 = -5
        Me.l4.Y2 = 7
        '
        'l3
        '
        Me.l3.BorderColor = System.Drawing.Color.Silver
        Me.l3.Name = "l3"
        Me.l3.X1 = 62
        Me.l3.X2 = 62
        Me.l3.Y1 = -5
        Me.l3.Y2 = 7
        '
        'l2
        '
        Me.l2.BorderColor = System.Drawing.Color.Silver
        Me.l2.Name = "l2"
        Me.l2.X1 = 32
        Me.l2.X2 = 32
        Me.l2.Y1 = -5
        Me.l2.Y2 = 7
        '
        'l1
        '
        Me.l1.BorderColor = System.Drawing.Color.Silver
        Me.l1.Name = "l1"
        Me.l1.X1 = 2
        Me.l1.X2 = 2
        Me.l1.Y1 = -5
        Me.l1.Y2 = 7
        '
        'ls_b
        '
        Me.ls_b.BorderColor = System.Drawing.Color.Silver
        Me.ls_b.Name = "ls_b"
        Me.ls_b.X1 = 2
        Me.ls_b.X2 = 242
        Me.ls_b.Y1 = 7
        Me.ls_b.Y2 = 7
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(236, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(13, 10)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'UserControl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Name = "UserControl1"
        Me.Size = New System.Drawing.Size(257, 16)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ls_b As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents l2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
