' Stand-in for SimplePsd (a native PSD reader, not in the project): a managed reader of the merged
' image that a PSD file keeps after its layers, 8 bits per channel, RGB, Grayscale or CMYK, raw or
' RLE (PackBits). Load answers 0, or the failing section's code: -1 file, -2 header, -3 colour mode
' data, -4 image resources, -5 layer and mask information, -6 image data (ZIP data is not read).
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Namespace SimplePsd
    Public Class CPSD
        Private bmp As Bitmap, compression As Integer

        Public Function Load(fileName As String) As Int32
            Dim f() As Byte
            Try
                f = IO.File.ReadAllBytes(fileName)
            Catch
                Return -1
            End Try
            Dim U16 = Function(p As Integer) CInt(f(p)) << 8 Or f(p + 1)
            Dim U32 = Function(p As Integer) U16(p) << 16 Or U16(p + 2)
            If f.Length < 26 OrElse Text.Encoding.ASCII.GetString(f, 0, 4) <> "8BPS" OrElse U16(4) <> 1 Then Return -2
            Dim channels = U16(12), h = U32(14), w = U32(18), depth = U16(22), mode = U16(24)
            Dim used = If(mode = 1, 1, If(mode = 3, 3, If(mode = 4, 4, 0)))
            If depth <> 8 OrElse used = 0 OrElse channels < used OrElse w < 1 OrElse h < 1 Then Return -2
            Dim pos = 26
            For code = -3 To -5 Step -1
                If pos + 4 > f.Length Then Return code
                Dim length = U32(pos)
                pos += 4 + length
                If length < 0 OrElse pos > f.Length Then Return code
            Next
            Try
                compression = U16(pos)
                pos += 2
                Dim planes(used - 1)() As Byte
                Dim q = pos + channels * h * 2
                For c = 0 To used - 1
                    planes(c) = New Byte(w * h - 1) {}
                    If compression = 0 Then
                        Buffer.BlockCopy(f, pos + c * w * h, planes(c), 0, w * h)
                    ElseIf compression = 1 Then
                        For y = 0 To h - 1
                            Dim rowEnd = q + U16(pos + (c * h + y) * 2), x = 0
                            While x < w
                                Dim n As Integer = f(q)
                                If n > 127 Then n -= 256
                                If n >= 0 Then
                                    Buffer.BlockCopy(f, q + 1, planes(c), y * w + x, n + 1)
                                    x += n + 1
                                ElseIf n <> -128 Then
                                    For i = 0 To -n : planes(c)(y * w + x + i) = f(q + 1) : Next
                                    x += 1 - n
                                End If
                                q += If(n >= 0, n + 2, If(n = -128, 1, 2))
                            End While
                            q = rowEnd
                        Next
                    Else
                        Return -6
                    End If
                Next

                bmp = New Bitmap(w, h, PixelFormat.Format24bppRgb)
                Dim d = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, PixelFormat.Format24bppRgb)
                Dim row(w * 3 - 1) As Byte
                For y = 0 To h - 1
                    For x = 0 To w - 1
                        Dim i = y * w + x, r, g, b As Integer
                        If used = 1 Then
                            r = planes(0)(i) : g = r : b = r
                        ElseIf used = 3 Then
                            r = planes(0)(i) : g = planes(1)(i) : b = planes(2)(i)
                        Else
                            ' PSD stores CMYK inverted: 255 means no ink.
                            Dim k As Integer = planes(3)(i)
                            r = planes(0)(i) * k \ 255 : g = planes(1)(i) * k \ 255 : b = planes(2)(i) * k \ 255
                        End If
                        row(x * 3) = CByte(b) : row(x * 3 + 1) = CByte(g) : row(x * 3 + 2) = CByte(r)
                    Next
                    Marshal.Copy(row, 0, d.Scan0 + y * d.Stride, row.Length)
                Next
                bmp.UnlockBits(d)
            Catch
                Return -6
            End Try
            Return 0
        End Function

        Public Function GetCompression() As Int32
            Return compression
        End Function

        Public Function GetHBitmap() As IntPtr
            Return bmp.GetHbitmap()
        End Function
    End Class
End Namespace
