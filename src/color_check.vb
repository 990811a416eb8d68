' Compares colors in two ways. One path converts RGB to hue, saturation and brightness, then picks
' the nearest entry of an HSB list by a weighted distance. The other packs colors into integers
' with RGB, unpacks them again and measures the straight RGB distance. GetCloseColor and
' ColorValueIsBorder both go through ColorValueComp, which decodes two packed values and passes
' them to ColorRGBComp. The module keeps no state between calls.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Module color_check
    ''' <summary>
    ''' Hue is in degrees from 0 up to 360, and saturation and brightness are fractions from 0 to 1,
    ''' as RGBtoHSB produces them.
    ''' </summary>
    Public Class HSB '制作颜色蒙板属性数组
        Public Hue, Saturation, Brightness As Double
        Public Sub New(ByVal h As Double, ByVal s As Double, ByVal b As Double)
            Hue = h : Saturation = s : Brightness = b
        End Sub
    End Class
    Private Function RGBtoHSB(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer) As HSB '颜色转换RGB到HSB
        Dim r, g, b, max, min, tmp As Double
        r = red / 255.0 : g = green / 255.0 : b = blue / 255.0 '将rgb值转为[0,1]之间
        max = Math.Max(r, Math.Max(g, b))
        min = Math.Min(r, Math.Min(g, b))
        tmp = 0.0
        ' Gray (max = min) has no hue and gets 0. Otherwise the largest channel picks the sector,
        ' e.g. (0,0,255) gives 240, and the +360 keeps reds with blue above green positive.
        If max = min Then : tmp = 0.0
        ElseIf max = r And g >= b Then : tmp = 60.0 * (g - b) / (max - min)
        ElseIf max = r And g < b Then : tmp = 60.0 * (g - b) / (max - min) + 360.0
        ElseIf max = g Then : tmp = 60.0 * (b - r) / (max - min) + 120.0
        ElseIf max = b Then : tmp = 60.0 * (r - g) / (max - min) + 240.0
        End If
        Dim sat As Double
        ' Black gets saturation 0 to avoid dividing by zero; brightness is simply the largest
        ' channel.
        If max = 0 Then : sat = 0 : Else : sat = 1 - min / max : End If
        Return New HSB(tmp, sat, max) : End Function

    Private Function GetNearestColorLabelIndex(ByVal color As Color, ByVal LabelColorsHSB As List(Of HSB)) As Integer
        Dim d As Double = Double.MaxValue, l As Integer = 255, HSBcolor As HSB = RGBtoHSB(color.R, color.G, color.B)
        For i As Integer = 0 To LabelColorsHSB.Count - 1
            '颜色距离计算
            Dim dh As Double = LabelColorsHSB(i).Hue - HSBcolor.Hue
            ' Wraps the hue difference around the circle, so hues 350 and 10 differ by 20, not
            ' 340.
            If Math.Abs(dh) > 180.0 Then dh = 360.0 - Math.Abs(dh)
            Dim ds As Double = LabelColorsHSB(i).Saturation - HSBcolor.Saturation
            Dim db As Double = LabelColorsHSB(i).Brightness - HSBcolor.Brightness
            ' Hue differences reach 180 while saturation and brightness differences stay within 1,
            ' so hue decides nearly every match.
            Dim _d As Double = Math.Sqrt(0.8 * Math.Pow(dh, 2) + 0.1 * Math.Pow(ds, 2) + 0.1 * Math.Pow(db, 2))
            ' The stored index is 1-based, and an empty list leaves the result at 255.
            If _d < d Then : d = _d : l = i + 1 : End If
        Next '距离判断
        Return l : End Function

    Private Function GetCloseColor(ByVal pDC As Color, ByVal ColorList As List(Of Color)) As Integer
        Dim pIndex As Integer = 0
        Dim pValList As New List(Of Long)
        Dim pHashtable As New Hashtable
        '遍历色列表
        For i As Integer = 0 To ColorList.Count - 1
            Dim pCompVal1 = ColorValueComp(RGB(pDC.R, pDC.G, pDC.B), RGB(ColorList.Item(i).R, ColorList.Item(i).G, ColorList.Item(i).B))
            pValList.Add(pCompVal1)
            If pHashtable.Contains(pCompVal1) = False Then
                ' Only the first index for each distance is kept, so ties go to the earliest
                ' color; the stored index is 1-based.
                pHashtable.Add(pCompVal1, i + 1)
            End If
        Next
        pValList.Sort() '按数值大小排序
        ' After sorting, the smallest distance picks the index; an empty ColorList makes Item(0)
        ' throw.
        pIndex = CInt(pHashtable.Item(pValList.Item(0)))
        '返回索引
        Return pIndex
    End Function

    Private Function ColorValueIsBorder(ByVal pColorA As Long, ByVal pColorB As Long, ByVal pValve As Long) As Boolean
        Dim pCodeVal As Long = ColorValueComp(pColorA, pColorB)
        If pCodeVal <= pValve Then
            '按<=pValue计算,符合条件<=pValve
            Return True
        Else
            Return False
        End If
    End Function

    Private Function ColorGetByValue(ByVal pColorValue As Long) As Color
        Dim pColor As Color
        ' Decodes the packed value RGB builds (red + green*256 + blue*65536) and always sets alpha
        ' to fully opaque.
        pColor = Color.FromArgb(255, pColorValue Mod 256, pColorValue \ 256 Mod 256, pColorValue \ 65536 Mod 256)
        Return pColor
    End Function

    Public Function ColorValueComp(ByVal pColorA As Long, ByVal pColorB As Long) As Long
        Dim pColorArgb1 As Color = ColorGetByValue(pColorA)
        Dim pColorArgb2 As Color = ColorGetByValue(pColorB)
        Dim pCodeVal As Long = ColorRGBComp(pColorArgb1, pColorArgb2)
        Return pCodeVal
    End Function

    Public Function ColorRGBComp(ByRef pColorA As Color, ByRef pColorB As Color) As Long
        Dim pR As Long = Math.Abs(CLng(pColorA.R) - CLng(pColorB.R))
        Dim pG As Long = Math.Abs(CLng(pColorA.G) - CLng(pColorB.G))
        Dim pB As Long = Math.Abs(CLng(pColorA.B) - CLng(pColorB.B))
        ' Euclidean distance in RGB space, rounded to a whole number when stored as Long. For
        ' example, channel differences 3,4,0 give 5 and 1,1,0 give 1.
        Dim pError As Long = Math.Sqrt(Math.Pow(pR, 2) + Math.Pow(pG, 2) + Math.Pow(pB, 2))
        Return pError
    End Function
End Module
