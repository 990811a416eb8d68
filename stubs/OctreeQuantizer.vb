' Stand-in for ImageQuantization.OctreeQuantizer (an octree colour quantizer, not in the project):
' reduces a picture to an 8-bit indexed bitmap of at most maxColors palette entries for GIF export.
' Fully transparent pixels share one transparent entry, counted within maxColors.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace ImageQuantization
    Public Class OctreeQuantizer
        Private Class Node
            Public Kids(7) As Node, Leaf As Boolean, N, R, G, B As Long, Index As Integer
        End Class

        Private ReadOnly maxColors, maxBits As Integer
        Private root As Node, leaves As Integer, reducible() As List(Of Node)

        Public Sub New(maxColors As Integer, maxColorBits As Integer)
            ' Out-of-range arguments are clamped here, to 1 to 256 colours and 1 to 8 bits, unlike
            ' the public OctreeQuantizer, which throws ArgumentOutOfRangeException when maxColors
            ' is over 255 or maxColorBits is outside 1 to 8.
            Me.maxColors = Math.Max(1, Math.Min(256, maxColors))
            maxBits = Math.Max(1, Math.Min(8, maxColorBits))
        End Sub

        Public Function Quantize(source As Image) As Bitmap
            Dim w = source.Width, h = source.Height
            Dim px(w * h - 1) As Integer
            Using argb As New Bitmap(w, h, PixelFormat.Format32bppArgb)
                Using g = Graphics.FromImage(argb)
                    g.DrawImage(source, 0, 0, w, h)
                End Using
                Dim d = argb.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
                For y = 0 To h - 1
                    Marshal.Copy(d.Scan0 + y * d.Stride, px, y * w, w)
                Next
                argb.UnlockBits(d)
            End Using
            root = New Node : leaves = 0
            ReDim reducible(maxBits - 1)
            For i = 0 To maxBits - 1 : reducible(i) = New List(Of Node) : Next
            reducible(0).Add(root)
            Dim hasClear = px.Any(Function(c) (c >> 24 And 255) = 0)
            Dim limit = If(hasClear, Math.Max(1, maxColors - 1), maxColors)
            For Each c In px
                If (c >> 24 And 255) <> 0 Then
                    Find(c, True)
                    While leaves > limit : Reduce() : End While
                End If
            Next

            Dim result As New Bitmap(w, h, PixelFormat.Format8bppIndexed)
            Dim pal = result.Palette, count = 0
            Number(root, pal.Entries, count)
            Dim clear = count
            If hasClear Then pal.Entries(clear) = Color.FromArgb(0, 0, 0, 0)
            result.Palette = pal
            Dim o = result.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format8bppIndexed)
            Dim row(w - 1) As Byte
            For y = 0 To h - 1
                For x = 0 To w - 1
                    Dim c = px(y * w + x)
                    row(x) = CByte(If((c >> 24 And 255) = 0, clear, Find(c, False).Index))
                Next
                Marshal.Copy(row, 0, o.Scan0 + y * o.Stride, w)
            Next
            result.UnlockBits(o)
            Return result
        End Function

        ' Walks the tree by the colour's bits down to its leaf; while adding, the missing nodes are made
        ' and the colour is summed into the leaf.
        Private Function Find(c As Integer, add As Boolean) As Node
            Dim r = c >> 16 And 255, g = c >> 8 And 255, b = c And 255
            Dim n = root
            For level = 0 To maxBits - 1
                If n.Leaf Then Exit For
                Dim s = 7 - level
                Dim k = ((r >> s) And 1) << 2 Or ((g >> s) And 1) << 1 Or ((b >> s) And 1)
                If n.Kids(k) Is Nothing Then
                    Dim kid As New Node
                    If level + 1 = maxBits Then kid.Leaf = True : leaves += 1 Else reducible(level + 1).Add(kid)
                    n.Kids(k) = kid
                End If
                n = n.Kids(k)
            Next
            If add Then n.N += 1 : n.R += r : n.G += g : n.B += b
            Return n
        End Function

        ' Folds the children of the deepest reducible node into it, making it one leaf.
        Private Sub Reduce()
            Dim level = maxBits - 1
            While reducible(level).Count = 0 : level -= 1 : End While
            Dim n = reducible(level)(reducible(level).Count - 1)
            reducible(level).RemoveAt(reducible(level).Count - 1)
            For k = 0 To 7
                Dim kid = n.Kids(k)
                If kid IsNot Nothing Then
                    n.N += kid.N : n.R += kid.R : n.G += kid.G : n.B += kid.B
                    leaves -= 1 : n.Kids(k) = Nothing
                End If
            Next
            n.Leaf = True : leaves += 1
        End Sub

        Private Sub Number(n As Node, entries() As Color, ByRef count As Integer)
            If n.Leaf Then
                If n.N = 0 Then Return
                n.Index = count
                entries(count) = Color.FromArgb(CInt(n.R \ n.N), CInt(n.G \ n.N), CInt(n.B \ n.N))
                count += 1
            Else
                For Each kid In n.Kids
                    If kid IsNot Nothing Then Number(kid, entries, count)
                Next
            End If
        End Sub
    End Class
End Namespace
