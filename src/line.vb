''' <summary>
''' Plain data holder for a segment's endpoints, length, direction text and colour text.
''' </summary>
Public Class line
    Public x1 As Integer
    Public y1 As Integer
    Public x2 As Integer
    Public y2 As Integer
    Public len As Integer
    Public direct As String
    Public color As String
End Class
