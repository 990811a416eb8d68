''' <summary>
''' Dialog that shows power.newImage in the Ctl_cut1 viewer so the user can pick slices, and exposes
''' the pick as the raw string plus comma-joined names and ids. Load saves the viewer's _x/_y, sizes
''' the scroll bars and centers the image. The viewer's _select_cut event records and parses the
''' selection. Button1 and FormClosing put the saved position back and settle the result.
''' </summary>
Public Class dlg_select_layer


    Public _select_cut As String = ""
    '选择的切片序列
    Public _select_names As String = ""
    Public _select_ids As String = ""

    Private old_x As Integer 'Canvas x坐标
    Private old_y As Integer 'Canvas y坐标

    ''' <summary>
    ''' Restores the viewer position saved at load. OK only if OK was pressed and a slice is selected,
    ''' so Cancel with a selection returns Cancel.
    ''' </summary>
    Private Sub dlg_select_layer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Ctl_cut1._x = old_x
        Ctl_cut1._y = old_y

        If Me._select_cut <> "" AndAlso Me.DialogResult = DialogResult.OK Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub dlg_select_layer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no image, old_x/old_y stay 0, so closing later sets the viewer's _x/_y to 0.
        If power.newImage Is Nothing Then Return
        old_x = Ctl_cut1._x
        old_y = Ctl_cut1._y

        Ctl_cut1.pic_image = power.newImage
        Ctl_cut1._is_show_cut = True 'show cut

        Ctl_cut1.VScrollBar1.Value = 0
        Ctl_cut1.HScrollBar1.Value = 0
        If (power.newImage.Height - Me.Ctl_cut1.PictureBox1.Height <= 0) Then
            Me.Ctl_cut1.VScrollBar1.Visible = False
        Else
            Me.Ctl_cut1.VScrollBar1.Visible = True
            ' The range is the overflow plus an 80-pixel margin. For example, a 1000-high image in
            ' a 600-high box gives a Maximum of 480.
            Me.Ctl_cut1.VScrollBar1.Maximum = power.newImage.Height - Me.Ctl_cut1.PictureBox1.Height + 80
        End If

        If (power.newImage.Width - Me.Ctl_cut1.PictureBox1.Width <= 0) Then
            Me.Ctl_cut1.HScrollBar1.Visible = False
        Else
            Me.Ctl_cut1.HScrollBar1.Visible = True
            Me.Ctl_cut1.HScrollBar1.Maximum = power.newImage.Width - Me.Ctl_cut1.PictureBox1.Width + 80
        End If
        ' This centers a smaller image. A larger one gives a zero or negative offset, which
        ' becomes a 40-pixel margin: 300 wide in 500 gives 100, while 800 wide gives -150 and then
        ' 40.
        Ctl_cut1._x = (Ctl_cut1.PictureBox1.ClientRectangle.Width - power.newImage.Width) / 2
        Ctl_cut1._y = (Ctl_cut1.PictureBox1.ClientRectangle.Height - power.newImage.Height) / 2
        If Ctl_cut1._x <= 0 Then Ctl_cut1._x = 40
        If Ctl_cut1._y <= 0 Then Ctl_cut1._y = 40

    End Sub
    Private Sub Ctl_cut1__select_cut(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctl_cut1._select_cut
        Me._select_cut = Ctl_cut1._select_cut_name

        ' Segments split on '|' carry an id and a name split on ','. For example, "3,Top|5,Base|"
        ' yields names "Top,Base," and ids "3,5,", and the empty last segment is skipped.
        Dim temp As String() = Ctl_cut1._select_cut_name.Split("|"c)
        ' Both lists are reset so that each event rebuilds them from the current selection instead
        ' of appending to the previous one.
        _select_names = ""
        _select_ids = ""
        For i As Integer = 0 To temp.Length - 1
            If temp(i) <> "" Then
                Dim temp1 As String() = temp(i).Split(","c)
                _select_names += temp1(1) + ","
                _select_ids += temp1(0) + ","
            End If
        Next
    End Sub

    Private Sub Ctl_cut1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ctl_cut1.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Ctl_cut1._x = old_x
        Ctl_cut1._y = old_y

        ' With no selection, the message shows and the dialog stays open.
        If Me._select_cut <> "" Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("请选择切片", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' FormClosing then keeps Cancel even if a slice is selected.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


End Class
