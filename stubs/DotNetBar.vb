' Stand-in for DevComponents.DotNetBar (its SuperTooltip only; the commercial library is not in the
' project): each control's tip, header, body and footer with the markup stripped, shows in a plain
' WinForms ToolTip when the pointer rests on the control. Colours, images and sizes are kept unused.
Imports System.Text.RegularExpressions

Namespace DevComponents.DotNetBar
    Public Enum eTooltipColor
        [Default] = 0
        Gray
        Lemon
        Lime
        Office2003
        Office2007
    End Enum

    Public Class SuperTooltipInfo
        Public HeaderText, FooterText, BodyText As String
        Public BodyImage, FooterImage As Image
        Public Color As eTooltipColor
        Public Sub New(headerText As String, footerText As String, bodyText As String, bodyImage As Image, footerImage As Image, color As eTooltipColor)
            Me.HeaderText = headerText : Me.FooterText = footerText : Me.BodyText = bodyText
            Me.BodyImage = bodyImage : Me.FooterImage = footerImage : Me.Color = color
        End Sub
    End Class

    Public Class MarkupLinkClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property HRef As String
        Public Sub New(href As String)
            Me.HRef = href
        End Sub
    End Class

    Public Class SuperTooltip
        Inherits System.ComponentModel.Component
        Private ReadOnly tip As New ToolTip With {.AutoPopDelay = 30000, .InitialDelay = 500}
        Public Property DefaultFont As Font
        Public Property MinimumTooltipSize As Size
        ' Declared for the callers; a plain ToolTip cannot be clicked, so it is never raised.
        Public Event MarkupLinkClick(sender As Object, e As MarkupLinkClickEventArgs)

        Public Sub SetSuperTooltip(c As Control, info As SuperTooltipInfo)
            If info Is Nothing Then tip.SetToolTip(c, Nothing) : Return
            Dim parts = {info.HeaderText, info.BodyText, info.FooterText}.Select(AddressOf Plain).Where(Function(t) t <> "")
            tip.SetToolTip(c, String.Join(vbLf, parts))
        End Sub

        Private Shared Function Plain(markup As String) As String
            Dim t = Regex.Replace(If(markup, ""), "<br\s*/?>", vbLf, RegexOptions.IgnoreCase)
            Return System.Net.WebUtility.HtmlDecode(Regex.Replace(t, "<[^>]*>", "")).Trim()
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace

' Only so that the namespace imported by the program exists (nothing in it is used).
Namespace DevComponents.DotNetBar.Rendering
    Friend Module NamespaceMarker
    End Module
End Namespace
