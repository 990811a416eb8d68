''' <summary>
''' Dialog that loads power.newImage into Ctl_cut1 with the same scroll-bar sizing and centering as
''' dlg_select_layer, and stores the viewer's selection string unparsed in _select_cut. Button1
''' clears that selection. FormClosing restores the saved viewer position and sets the result from
''' the selection alone, so closing with a slice picked returns OK even after Cancel, and OK with
''' nothing picked returns Cancel.
''' </summary>
Public Class dlg_select_layer_condition


    Public _select_cut As String = "" '选择的切片名称

    Private old_x As Integer
    ' 画布原x坐标
    Private old_y As Integer

    Private Sub dlg_select_layer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Ctl_cut1._x = old_x
        Ctl_cut1._y = old_y

        If Me._select_cut <> "" Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub dlgLayer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no image, old_x/old_y stay 0, and closing moves the viewer to 0,0.
        If power.newImage Is Nothing Then Return

        old_x = Ctl_cut1._x
        old_y = Ctl_cut1._y

        Ctl_cut1.pic_image = power.newImage

        Ctl_cut1.VScrollBar1.Value = 0
        Ctl_cut1.HScrollBar1.Value = 0
        If (power.newImage.Height - Me.Ctl_cut1.PictureBox1.Height <= 0) Then
            Me.Ctl_cut1.VScrollBar1.Visible = False
        Else
            Me.Ctl_cut1.VScrollBar1.Visible = True
            ' The range is the overflow plus 80 pixels. For example, a 900-high image in a
            ' 600-high box gives 380.
            Me.Ctl_cut1.VScrollBar1.Maximum = power.newImage.Height - Me.Ctl_cut1.PictureBox1.Height + 80
        End If

        If (power.newImage.Width - Me.Ctl_cut1.PictureBox1.Width <= 0) Then
            Me.Ctl_cut1.HScrollBar1.Visible = False
        Else
            Me.Ctl_cut1.HScrollBar1.Visible = True
            Me.Ctl_cut1.HScrollBar1.Maximum = power.newImage.Width - Me.Ctl_cut1.PictureBox1.Width + 80
        End If
        ' This centers a smaller image, and an offset of zero or below becomes 40.
        Ctl_cut1._x = (Ctl_cut1.PictureBox1.ClientRectangle.Width - power.newImage.Width) / 2
        Ctl_cut1._y = (Ctl_cut1.PictureBox1.ClientRectangle.Height - power.newImage.Height) / 2
        If Ctl_cut1._x <= 0 Then Ctl_cut1._x = 40
        If Ctl_cut1._y <= 0 Then Ctl_cut1._y = 40


    End Sub
    Private Sub Ctl_cut1__select_cut(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctl_cut1._select_cut
        Me._select_cut = Ctl_cut1._select_cut_name
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' FormClosing turns this into Cancel when _select_cut is empty.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This clears both this copy and the viewer's own copy, then refreshes the picture box so
        ' the viewer redraws from the empty selection.
        Me._select_cut = ""
        Ctl_cut1._select_cut_name = ""
        Ctl_cut1.PictureBox1.Refresh()
    End Sub
End Class
