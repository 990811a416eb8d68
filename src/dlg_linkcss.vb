''' <summary>
''' Holds extra CSS text for the normal, visited, hover and active link boxes, and closes itself
''' with OK or Cancel for whoever shows it modally. Each of four buttons opens a new dlg_css with
''' the matching box's text. It copies the edited text back only when that dialog returns OK.
''' </summary>
Public Class dlg_linkcss

    ''' <summary>
    ''' Setting DialogResult on a modally shown form closes it and hands Cancel back to the caller.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Closes the form and returns OK to the caller.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub link_normal_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub link_visited_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub link_hover_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub link_active_other_css_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Edits the normal box; a fresh dlg_css each click means only the text seeded here reaches it.
    ''' </summary>
    Private Sub Button56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button56.Click
        Dim cssdlg As New dlg_css
        cssdlg.RichTextBox1.Text = Me.link_normal_other_css.Text
        ' Any other result, such as closing the window, leaves the box unchanged.
        If cssdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.link_normal_other_css.Text = cssdlg.RichTextBox1.Text
        End If
    End Sub

    ''' <summary>
    ''' Same round trip for the visited box.
    ''' </summary>
    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click
        Dim cssdlg As New dlg_css
        cssdlg.RichTextBox1.Text = Me.link_visited_other_css.Text
        If cssdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.link_visited_other_css.Text = cssdlg.RichTextBox1.Text
        End If
    End Sub

    ''' <summary>
    ''' Same round trip for the hover box.
    ''' </summary>
    Private Sub Button57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button57.Click
        Dim cssdlg As New dlg_css
        cssdlg.RichTextBox1.Text = Me.link_hover_other_css.Text
        If cssdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.link_hover_other_css.Text = cssdlg.RichTextBox1.Text
        End If
    End Sub

    ''' <summary>
    ''' Same round trip for the active box.
    ''' </summary>
    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click
        Dim cssdlg As New dlg_css
        cssdlg.RichTextBox1.Text = Me.link_active_other_css.Text
        If cssdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.link_active_other_css.Text = cssdlg.RichTextBox1.Text
        End If
    End Sub

End Class
