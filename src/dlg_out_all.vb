''' <summary>
''' Confirms or cancels an output step and, on load, pre-fills four name boxes from the file
''' extension in the first row of power.dt_system_set. The .asp, .aspx, .php and .jsp settings,
''' including the Include variants, all get the same four defaults. The .html and .htm settings
''' leave the boxes as designed. Callers read DialogResult once the dialog closes.
''' </summary>
Public Class dlg_out_all

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' DialogResult is set before Close so the ShowDialog caller sees OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg_out_all_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads row 0, so the settings table needs at least one row before the dialog loads.
        Dim tmp_file_ext As Object = power.dt_system_set.Rows(0)("file_ext")
        If tmp_file_ext = ".html" OrElse tmp_file_ext = ".htm" Then

        ElseIf tmp_file_ext = ".asp" OrElse tmp_file_ext = ".asp(Include)" Then
            txt_inner_page.Text = "inner_page"
            txt_news.Text = "news"
            txt_pics.Text = "pics"
            txt_new_view.Text = "new_view"

        ElseIf tmp_file_ext = ".aspx" Then
            txt_inner_page.Text = "inner_page"
            txt_news.Text = "news"
            txt_pics.Text = "pics"
            txt_new_view.Text = "new_view"

        ElseIf tmp_file_ext = ".php" OrElse tmp_file_ext = ".php(Include)" Then
            txt_inner_page.Text = "inner_page"
            txt_news.Text = "news"
            txt_pics.Text = "pics"
            txt_new_view.Text = "new_view"

        ElseIf tmp_file_ext = ".jsp" OrElse tmp_file_ext = ".jsp(Include)" Then
            txt_inner_page.Text = "inner_page"
            txt_news.Text = "news"
            txt_pics.Text = "pics"
            txt_new_view.Text = "new_view"
        Else
            ' An unlisted extension, for example ".cgi", ends up here and blanks only the inner
            ' page box.
            txt_inner_page.Text = ""
        End If
    End Sub

    Private Sub txt_inner_page_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_inner_page.TextChanged

    End Sub
End Class
