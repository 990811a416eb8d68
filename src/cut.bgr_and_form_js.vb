Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Module cut

    ''' <summary>
    ''' Reads b as 24bpp BGR bytes; the row padding is kept, so index = y * stride + x * 3.
    ''' </summary>
    Private Function get_bgr(ByVal b As Bitmap, ByRef stride As Integer) As Byte()
        Dim d As BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
        stride = d.Stride
        Dim v(d.Stride * b.Height - 1) As Byte
        Marshal.Copy(d.Scan0, v, 0, v.Length)
        b.UnlockBits(d)
        Return v
    End Function

    ''' <summary>
    ''' Writes bytes from get_bgr back into b (GDI+ converts them to b's own format on unlock).
    ''' </summary>
    Private Sub put_bgr(ByVal b As Bitmap, ByVal v() As Byte)
        Dim d As BitmapData = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), ImageLockMode.WriteOnly, PixelFormat.Format24bppRgb)
        Marshal.Copy(v, 0, d.Scan0, v.Length)
        b.UnlockBits(d)
    End Sub

    ''' <summary>
    ''' A new 24bpp bitmap holding only pure black and pure white: every pixel that is not pure
    ''' white (channel sum below 765, what the slicers count as content) becomes black.
    ''' </summary>
    Public Function SetBitMapToBlackAndWhite(ByVal b As Bitmap) As Bitmap
        Dim stride As Integer
        Dim v() As Byte = get_bgr(b, stride)
        For y As Integer = 0 To b.Height - 1
            For x As Integer = 0 To b.Width - 1
                Dim i As Integer = y * stride + x * 3
                Dim c As Byte = If(CInt(v(i)) + v(i + 1) + v(i + 2) < 765, CByte(0), CByte(255))
                v(i) = c : v(i + 1) = c : v(i + 2) = c
            Next
        Next
        Dim r As New Bitmap(b.Width, b.Height, PixelFormat.Format24bppRgb)
        put_bgr(r, v)
        Return r
    End Function

    ''' <summary>
    ''' In place: a non-white pixel whose eight neighbours are all pure white is made white.
    ''' </summary>
    Public Sub 清除杂点(ByVal b As Bitmap)
        Dim stride As Integer
        Dim v() As Byte = get_bgr(b, stride)
        Dim w() As Byte = CType(v.Clone(), Byte())
        Dim changed As Boolean = False
        For y As Integer = 0 To b.Height - 1
            For x As Integer = 0 To b.Width - 1
                Dim i As Integer = y * stride + x * 3
                If CInt(v(i)) + v(i + 1) + v(i + 2) = 765 Then Continue For
                Dim alone As Boolean = True
                For dy As Integer = -1 To 1
                    For dx As Integer = -1 To 1
                        Dim xx As Integer = x + dx, yy As Integer = y + dy
                        If (dx <> 0 Or dy <> 0) AndAlso xx >= 0 AndAlso yy >= 0 AndAlso xx < b.Width AndAlso yy < b.Height Then
                            Dim j As Integer = yy * stride + xx * 3
                            If CInt(v(j)) + v(j + 1) + v(j + 2) < 765 Then alone = False
                        End If
                    Next
                Next
                If alone Then w(i) = 255 : w(i + 1) = 255 : w(i + 2) = 255 : changed = True
            Next
        Next
        If changed Then put_bgr(b, w)
    End Sub

    ''' <summary>
    ''' In place, for text recognition: pixels darker than mid-grey (luminance below 128) become
    ''' black, the rest white.
    ''' </summary>
    Public Sub 文字识别二值化(ByVal b As Bitmap)
        Dim stride As Integer
        Dim v() As Byte = get_bgr(b, stride)
        For y As Integer = 0 To b.Height - 1
            For x As Integer = 0 To b.Width - 1
                Dim i As Integer = y * stride + x * 3
                Dim c As Byte = If(v(i + 2) * 0.299 + v(i + 1) * 0.587 + v(i) * 0.114 < 128, CByte(0), CByte(255))
                v(i) = c : v(i + 1) = c : v(i + 2) = c
            Next
        Next
        put_bgr(b, v)
    End Sub

    ''' <summary>
    ''' The script that a form region's onsubmit calls: form_&lt;name&gt;_submit() (and
    ''' form_&lt;id&gt;_submit() for the AJAX path) runs the checks of the controls inside the form
    ''' (create_js, returning false on the first failure), then the form_js_submit actions
    ''' (create_js_action_detail), and returns true.
    ''' </summary>
    Public Function create_form_js_submit(ByVal dt As DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal a As DataRow) As String
        Dim page_js As String = power.js
        power.js = ""
        add_form_checks(dt, _space_level, div_name, a("id").ToString)
        Dim checks As String = power.js
        power.js = page_js
        Dim r As String = _space_level & "<script type=""text/javascript"">" & NL
        r &= _space_level & "function form_" & a("name") & "_submit(){" & NL & checks
        If a("form_js_submit").ToString <> "" Then r &= "     " & create_js_action_detail(dt, div_name, a, "", a("form_js_submit").ToString) & NL
        r &= "     return true;" & NL & _space_level & "}" & NL
        If a("id").ToString <> a("name").ToString Then r &= _space_level & "function form_" & a("id") & "_submit(){ return form_" & a("name") & "_submit(); }" & NL
        Return r & _space_level & "</script>" & NL
    End Function

    Private Sub add_form_checks(ByVal dt As DataTable, ByVal _space_level As String, ByVal div_name As String, ByVal upid As String)
        For Each r As DataRow In dt.Select("upid=" & upid)
            create_js(dt, _space_level, div_name, r)
            add_form_checks(dt, _space_level, div_name, r("id").ToString)
        Next
    End Sub
End Module
