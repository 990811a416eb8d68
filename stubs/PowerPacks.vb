' Stand-in for Microsoft.VisualBasic.PowerPacks (the Visual Basic Power Packs line shapes, not in the
' project): a container control that paints the straight lines it holds, as the slider's tick marks.
Namespace Microsoft.VisualBasic.PowerPacks
    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.ControlText
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each l As LineShape In Shapes.OfType(Of LineShape)()
                Using p As New Pen(l.BorderColor)
                    e.Graphics.DrawLine(p, l.X1, l.Y1, l.X2, l.Y2)
                End Using
            Next
        End Sub
    End Class
End Namespace
