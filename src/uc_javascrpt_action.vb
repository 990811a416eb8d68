''' <summary>
''' Keeps an ordered list of action entries in the action_click ListView, each with display text
''' and, when added through add_item or edited, a Tag value shown in a second column. Entries come
''' from add_item, from dlg_js_action, or from handlers that build text out of layer names picked in
''' dlg_select_layer and image paths made relative to power.site_path. Other buttons move, delete,
''' clear or edit entries. After each of these changes, and often after a cancelled one too,
''' SelectChanged is raised so the host can re-read the list.
''' </summary>
Public Class uc_javascrpt_action
    ''' <summary>
    ''' Splits on "☂": the first piece becomes the Text and the second becomes both the Tag and the
    ''' second column, so "Show☂doShow()" gives Text "Show" and Tag "doShow()". Pieces after the
    ''' second are dropped. A string without the separator fills all three with itself.
    ''' </summary>
    Public Sub add_item(ByVal values As String)
        If values.IndexOf("☂") <> -1 Then
            Dim tmp() As String = values.Split("☂")
            Dim item As New ListViewItem
            item.Text = tmp(0)
            item.Tag = tmp(1)
            item.SubItems.Add(tmp(1))
            action_click.Items.Add(item)
        Else
            Dim item As New ListViewItem
            item.Text = values
            item.Tag = values
            item.SubItems.Add(values)
            action_click.Items.Add(item)
        End If

    End Sub
    Private Sub uc_javascrpt_action_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Details view is needed for the second column, which holds the Tag copy, to be visible.
        action_click.View = View.Details
    End Sub

    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        ' The dialog gets the same ListView reference, so it works on this list directly, and the
        ' event is raised only when it returns OK.
        Dim dlg As New dlg_js_action

        dlg.action_click = action_click
        If dlg.ShowDialog() = DialogResult.OK Then

            RaiseEvent SelectChanged(sender, e)
        End If

    End Sub

    Public Event SelectChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' Index > 0 keeps the top item in place. The event below is raised even when nothing
        ' moves.
        If action_click.SelectedItems.Count > 0 AndAlso action_click.SelectedItems.Item(0).Index > 0 Then
            Dim lvitem As New ListViewItem
            ' The clone is inserted before the original is removed, so SelectedItems(0) still
            ' refers to the original. With the item at 3, the clone goes to 2, the original shifts
            ' to 4 and is removed, and the clone ends at 2.
            lvitem = action_click.SelectedItems.Item(0).Clone
            action_click.Items.Insert(action_click.SelectedItems.Item(0).Index - 1, lvitem)
            action_click.SelectedItems.Item(0).Remove()
            lvitem.Selected = True
            action_click.Focus()

        End If
        RaiseEvent SelectChanged(sender, e)

    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        ' The last item is excluded because it cannot move down.
        If (action_click.SelectedItems.Count > 0) AndAlso (action_click.SelectedItems.Item(0).Index < (action_click.Items.Count - 1)) Then
            Dim oNewItem As New ListViewItem
            oNewItem = action_click.SelectedItems.Item(0).Clone
            ' The insert goes to Index + 2 so the clone lands after the following item. From index
            ' 1 in four items, the clone is inserted at 3, the original at 1 is removed, and the
            ' clone ends at 2.
            action_click.Items.Insert(action_click.SelectedItems.Item(0).Index + 2, oNewItem)
            action_click.SelectedItems.Item(0).Remove()
            oNewItem.Selected = True
            action_click.Focus()

        End If
        RaiseEvent SelectChanged(sender, e)

    End Sub


    Private Sub Button5_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        action_click.Items.Clear()
        RaiseEvent SelectChanged(sender, e)

    End Sub
    
    Private Sub Button7_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A site directory is required because chosen file paths are stored relative to it.
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim dlg As New dlg_select_layer
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Separators are stripped from the selection, so several chosen layers run
                ' together into one name.
                Dim tmp As String = dlg._select_cut.Replace("|", "")
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' String.Replace is case-sensitive, so the site prefix is removed only on an
                    ' exact match. "C:\site\img\a.png" with site_path "C:\site" becomes
                    ' "/img/a.png". Items added as plain strings get no Tag or second column,
                    ' unlike add_item.
                    action_click.Items.Add("改变" & tmp & "的背景为" & OpenFileDialog1.FileName.Replace(power.site_path, "").Replace("\", "/"))

                End If
            End If
            ' Raised whether or not a layer or file was chosen, but only when site_path is set.
            RaiseEvent SelectChanged(sender, e)

        End If

    End Sub

    Private Sub Button27_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim dlg As New dlg_select_layer
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim tmp As String = dlg._select_cut.Replace("|", "")
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    action_click.Items.Add("从外部改变" & tmp & "的图片为" & OpenFileDialog1.FileName.Replace(power.site_path, "").Replace("\", "/"))

                End If
            End If
            RaiseEvent SelectChanged(sender, e)

        End If

    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If action_click.SelectedItems.Count > 0 Then
            ' Walks the selection from the end because each removal also shrinks SelectedIndices.
            ' With 1 and 3 selected, going forward would remove 1, leave [2] and then run past the
            ' end. Going backward removes 3 and then 1.
            For i As Integer = action_click.SelectedItems.Count - 1 To 0 Step -1
                action_click.Items.Remove(action_click.Items(action_click.SelectedIndices(i)))
            Next
        Else
            ' Nothing is removed, but SelectedChanged is still raised below.
            MsgBox("Please Select the Item You Want to Delete!", MsgBoxStyle.Information, "消息")
        End If
        RaiseEvent SelectChanged(sender, e)

    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg As New dlg_select_layer
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim tmp As String = dlg._select_cut
            ' One entry per layer name, with empty pieces from leading, trailing or doubled
            ' separators skipped.
            Dim tmp2() As String = tmp.Split("|")
            Dim tmp3 As String = ""
            For i As Integer = 0 To tmp2.Length - 1

                If tmp2(i) <> "" Then
                    action_click.Items.Add("显示层" & tmp2(i))

                End If
            Next

        End If
        RaiseEvent SelectChanged(sender, e)

    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg As New dlg_select_layer
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim tmp As String = dlg._select_cut
            Dim tmp2() As String = tmp.Split("|")
            Dim tmp3 As String = ""
            For i As Integer = 0 To tmp2.Length - 1

                If tmp2(i) <> "" Then
                    ' Same splitting as the show-layer handler, with a different prefix.
                    action_click.Items.Add("隐藏层" & tmp2(i))

                End If
            Next

        End If
        RaiseEvent SelectChanged(sender, e)

    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg As New dlg_select_layer
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim tmp As String = dlg._select_cut
            ' The raw selection string is kept, including any "|" separators.
            action_click.Items.Add("弹出提示" & tmp)
        End If
        RaiseEvent SelectChanged(sender, e)

    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim dlg As New dlg_select_layer
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim tmp As String = dlg._select_cut.Replace("|", "")
                ' No file is chosen here; site_path only gates the action.
                action_click.Items.Add("用自己改变" & tmp & "的图片")

            End If
            RaiseEvent SelectChanged(sender, e)
        End If

    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The path is made relative in the same way as in the layer background handler,
                ' and no layer is involved.
                action_click.Items.Add("改变自己的图片为" & OpenFileDialog1.FileName.Replace(power.site_path, "").Replace("\", "/"))

            End If
            RaiseEvent SelectChanged(sender, e)
        End If

    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "All Image Files(*.jpg,*.jpeg,*.bmp,*.gif,*.png,*.tif)|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tif;|PNG(*.png)|*.png|GIF(*.gif)|*.gif|JPG(*.jpg)|*.jpg|JEPG(*.jpeg)|*.jpeg|BMP(*.bmp)|*.bmp|TIF(*.tif)|*.tif"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                action_click.Items.Add("改变自己的背景为" & OpenFileDialog1.FileName.Replace(power.site_path, "").Replace("\", "/"))

            End If
            RaiseEvent SelectChanged(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' One dialog instance is shown twice, first for the source and then for the target, with its
    ''' caption changed between the two.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If power.site_path = "" Then
            MessageBox.Show("Please firstly set the directory where your website resides!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim tmp0 As String = ""
            Dim dlg As New dlg_select_layer
            dlg.Text = "Select Source Layer"
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim tmp As String = dlg._select_cut.Replace("|", "")
                ' If the first dialog is cancelled, tmp0 stays empty and the entry is still built
                ' when a target is chosen.
                tmp0 = tmp
            End If
            dlg.Text = "Select Target Layer"
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim tmp1 As String = dlg._select_cut.Replace("|", "")
                action_click.Items.Add("用层" & tmp0 & "的值改变" & tmp1 & "的内容")

            End If
            RaiseEvent SelectChanged(sender, e)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With no selection nothing is edited, but the event below still fires.
        If action_click.SelectedItems.Count = 0 Then
        Else
            Dim dlg As New dlg_edit_text2

            ' The first editor holds the display text and the second holds the Tag. Both are
            ' written back only on OK, and the second column is left unchanged.
            dlg.TextEditorControl1.Text = action_click.SelectedItems.Item(0).Text

            dlg.TextEditorControl2.Text = action_click.SelectedItems.Item(0).Tag
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                action_click.SelectedItems.Item(0).Tag = dlg.TextEditorControl2.Text
                action_click.SelectedItems.Item(0).Text = dlg.TextEditorControl1.Text

            End If
        End If
        RaiseEvent SelectChanged(sender, e)

    End Sub
End Class
