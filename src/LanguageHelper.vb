Imports System.Windows.Forms
Imports System.Globalization
Imports System.ComponentModel
Imports System.Threading

Public Class LanguageHelper

    ''' <summary>
    ''' Sets both the UI and the formatting culture on the calling thread, then reapplies the form's
    ''' localized resources; "$this" is the resource key for the form's own properties. An unknown
    ''' culture name or any resource error returns False, possibly after the culture has already
    ''' changed.
    ''' </summary>
    Public Shared Function SetLanguage(languageName As String, ByVal frm As Form) As Boolean
        Try
            Thread.CurrentThread.CurrentUICulture = CultureInfo.GetCultureInfo(languageName)
            Thread.CurrentThread.CurrentCulture = CultureInfo.GetCultureInfo(languageName)
            Dim res As New ComponentResourceManager(frm.GetType())
            res.ApplyResources(frm, "$this")
            ApplyResouce(frm, res)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Private Shared Sub ApplyResouce(control As Control, res As ComponentResourceManager)
        ' Each child is matched to its resource entries by Name, and its own children are walked
        ' recursively.
        For Each component As Control In control.Controls
            res.ApplyResources(component, component.Name)
            ApplyResouce(component, res)

            ' A ToolStrip's items are not in Controls, so they are applied through the ToolStrip
            ' overload.
            If TypeOf component Is ToolStrip Then
                ApplyResouce(DirectCast(component, ToolStrip), res)
            End If
        Next
    End Sub

    Private Shared Sub ApplyResouce(toolstrip As ToolStrip, resources As ComponentResourceManager)
        If toolstrip.Items.Count > 0 Then
            For Each item As ToolStripItem In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub

    Private Shared Sub ApplyResouce(item As ToolStripItem, resources As ComponentResourceManager)
        resources.ApplyResources(item, item.Name)

        ' Menu items with drop-downs recurse into their sub-items at any depth.
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            Dim dropDownItem As ToolStripDropDownItem = DirectCast(item, ToolStripDropDownItem)

            If dropDownItem.DropDownItems.Count > 0 Then
                For Each subItem As ToolStripItem In dropDownItem.DropDownItems
                    ApplyResouce(subItem, resources)
                Next
            End If
        End If
    End Sub
End Class
