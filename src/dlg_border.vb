''' <summary>
''' Dialog that copies border color, style and width for all four sides into every row of the shared
''' table power.dt marked as selected, but only when OK is pressed. Choosing a color for a side
''' resets that side's width to 1 and its style to "solid". Cancel closes the dialog without writing
''' anything.
''' </summary>
Public Class dlg_border

    ''' <summary>
    ''' Walks every row of power.dt and writes the same twelve control values into each row whose
    ''' "select" column is True. If no row is selected, nothing is written, but the dialog still
    ''' closes with OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        For i As Integer = 0 To power.dt.Rows.Count - 1
            If power.dt.Rows(i).Item("select") = True Then
                power.dt.Rows(i).Item("border_bottom_color") = Me.border_bottom_color.color
                power.dt.Rows(i).Item("border_bottom_style") = Me.border_bottom_style.Text
                power.dt.Rows(i).Item("border_bottom_width") = Me.border_bottom_width.Value

                power.dt.Rows(i).Item("border_top_color") = Me.border_top_color.color
                power.dt.Rows(i).Item("border_top_style") = Me.border_top_style.Text
                power.dt.Rows(i).Item("border_top_width") = Me.border_top_width.Value

                power.dt.Rows(i).Item("border_left_color") = Me.border_left_color.color
                power.dt.Rows(i).Item("border_left_style") = Me.border_left_style.Text
                power.dt.Rows(i).Item("border_left_width") = Me.border_left_width.Value

                power.dt.Rows(i).Item("border_right_color") = Me.border_right_color.color
                power.dt.Rows(i).Item("border_right_style") = Me.border_right_style.Text
                power.dt.Rows(i).Item("border_right_width") = Me.border_right_width.Value
            End If
        Next
        ' Setting DialogResult lets the code that opened the dialog tell an applied change from a
        ' cancel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The table is left untouched on this path.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg_border_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Forcing width 1 and "solid" makes a newly colored side visible even if its width or style
    ''' was unset before. The other three sides follow the same rule.
    ''' </summary>
    Private Sub border_top_color_ColorChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles border_top_color.ColorChange
        border_top_width.Value = 1
        border_top_style.Text = "solid"
    End Sub

    Private Sub border_bottom_color_ColorChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles border_bottom_color.ColorChange
        border_bottom_width.Value = 1
        border_bottom_style.Text = "solid"
    End Sub

    Private Sub border_left_color_ColorChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles border_left_color.ColorChange
        border_left_width.Value = 1
        border_left_style.Text = "solid"
    End Sub

    Private Sub border_right_color_ColorChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles border_right_color.ColorChange
        border_right_width.Value = 1
        border_right_style.Text = "solid"
    End Sub
End Class
