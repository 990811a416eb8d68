''' <summary>
''' Drop-down menu settings of a tab caption: is_html_tab_captions_menu is the "♂" string that
''' uc_ctrl_menu.values reads and writes. It is written back only on OK.
''' </summary>
Public Class dlg_menu_set
    Public is_html_tab_captions_menu As String = ""

    Private Sub dlg_menu_set_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Uc_ctrl_menu1.values = is_html_tab_captions_menu
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        is_html_tab_captions_menu = Uc_ctrl_menu1.values
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
