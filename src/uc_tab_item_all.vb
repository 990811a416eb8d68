''' <summary>
''' On load, sets the caption of a tab page nested inside Uc_div_edit1.
''' </summary>
Public Class uc_tab_item_all

    Private Sub uc_tab_item_all_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Uc_div_edit1.Uc_property1.TabPage滑动门.Text = "Sub-Slidingdoor"
    End Sub
End Class
