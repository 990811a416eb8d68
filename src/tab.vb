''' <summary>
''' Holds a Bitmap image alongside two public Integer fields, w and h.
''' </summary>
Public Class tab
    Public image As Bitmap
    Public w As Integer
    Public h As Integer
End Class
