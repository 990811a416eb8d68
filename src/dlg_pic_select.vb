' A picture-picker dialog: a tree lists the site's folders, and the folder chosen in it is shown
' as a wrapped grid of uc_pic thumbnails. Clicking a thumbnail or a file node records its full
' path in selectedFile. A double-click, or the OK button, calls ok_return, which turns that path
' into a site-relative web path, writes it to return_file and to the optional obj TextBox, then
' either closes the form or hides it. selectedPath must be set before refresh_pic runs, because
' refresh_pic reads only that field.
Imports System.IO

Public Class dlg_pic_select
    ''' <summary>
    ''' Full path of the chosen file; while it is empty, ok_return does nothing.
    ''' </summary>
    Public selectedFile As String = ""
    Public selectedPath As String = ""
    Public return_file As String = ""
    Public obj As System.Windows.Forms.TextBox '返回到此对象
    ''' <summary>
    ''' When "1", ok_return sets DialogResult to OK and closes the form; any other value only hides
    ''' it.
    ''' </summary>
    Public flag As String

    
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ok_return()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Hide()

    End Sub

    ''刷新图片
    Public Sub refresh_pic()
        ' A missing folder returns before the clearing loop, so the previous thumbnails stay on
        ' screen.
        If Directory.Exists(selectedPath) = False Then
            Return
        End If
        
        ' Starts negative so that the first increment lands near the left edge: with a thumbnail
        ' 101 pixels wide, the first Left is -106 + 101 + 5 = 0.
        Dim ipos As Integer = -106
        Dim arrStrPic() As String
        Dim ipos_top As Integer = 5
        ' Disposing a control removes it from Panel1.Controls, so index 0 always holds the next
        ' old control and the loop ends once the panel is empty; each thumbnail's image is
        ' disposed first.
        Do While Panel1.Controls.Count > 0
            Dim oldCtl As Control = Panel1.Controls(0)
            If TypeOf oldCtl Is uc_pic AndAlso DirectCast(oldCtl, uc_pic).PictureBox1.Image IsNot Nothing Then DirectCast(oldCtl, uc_pic).PictureBox1.Image.Dispose()
            oldCtl.Dispose()
        Loop
        If selectedPath = "" Then Exit Sub
        arrStrPic = Directory.GetFiles(selectedPath)

        Dim counter As Integer

        For counter = 0 To arrStrPic.GetUpperBound(0)  '循环
            Dim filleinfo As New System.IO.FileInfo(arrStrPic(counter))
            ' The extension match ignores case, so ".JPG" or ".PNG" files are listed too.
            Dim ext As String = filleinfo.Extension.ToLowerInvariant()
            If ext = ".jpg" Or ext = ".gif" Or ext = ".bmp" Or ext = ".png" Or ext = ".jpeg" Then


                Dim pici As New uc_pic
                ' Advances one thumbnail plus a 5-pixel gap, wrapping when the next one would
                ' overflow. With a 101-pixel thumbnail and a 400-pixel panel, the Lefts are 0, 106
                ' and 212; the next would be 318 > 299, so it goes to Left 5 on a new row.
                ipos = ipos + pici.Width + 5
                If (ipos > (Panel1.DisplayRectangle.Width - pici.Width)) Then
                    ipos = 5
                    ipos_top = ipos_top + pici.Height + 5
                End If
                pici.loadPic(filleinfo.FullName, filleinfo.Name)
                Panel1.Controls.Add(pici)
                pici.Left = ipos
                pici.Top = ipos_top
                ' Clicks and double-clicks on the user control, its radio button and its picture
                ' box are each wired, so any part of a thumbnail can select or confirm.
                AddHandler pici.selectedChange, AddressOf Me.PictureListItem_Click
                AddHandler pici.DoubleClick, AddressOf Me.PictureListItemDouble_Click
                AddHandler pici.RadioButton1.DoubleClick, AddressOf Me.PictureListItemRdDouble_Click
                AddHandler pici.PictureBox1.DoubleClick, AddressOf Me.PictureListItemPbDouble_Click

            End If
        Next
    End Sub

    Public Sub PictureListItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The selectedChange sender must be a RadioButton whose Tag is the full path. The loop
        ' then unchecks every other thumbnail, because radio buttons in separate uc_pic controls
        ' are not grouped with one another.
        Dim pic As RadioButton = DirectCast(sender, RadioButton)
        selectedFile = pic.Tag
        Label1.Text = "Selected Image/File:" & selectedFile

        Dim counter As Integer

        For counter = 0 To Panel1.Controls.Count - 1
            ' DirectCast assumes that Panel1 holds only uc_pic controls.
            Dim pici As uc_pic = DirectCast(Panel1.Controls(counter), uc_pic)
            If pici.filename = selectedFile Then
            Else
                pici.RadioButton1.Checked = False

            End If
        Next
    End Sub

    Public Sub PictureListItemDouble_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Here the sender is the whole uc_pic, so the path is read from its radio button's Tag;
        ' after unchecking the rest, the choice is confirmed at once.
        Dim pic As uc_pic = sender
        selectedFile = pic.RadioButton1.Tag
        Label1.Text = "Selected Image/File:" & selectedFile

        Dim counter As Integer

        For counter = 0 To Panel1.Controls.Count - 1
            Dim pici As uc_pic = DirectCast(Panel1.Controls(counter), uc_pic)
            If pici.filename = selectedFile Then
            Else
                pici.RadioButton1.Checked = False

            End If
        Next

        Call Me.ok_return()
    End Sub
    Public Sub PictureListItemRdDouble_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Same select-and-confirm as above, for a double-click that lands on the inner radio
        ' button.
        Dim pic As RadioButton = sender
        selectedFile = pic.Tag
        Label1.Text = "Selected Image/File:" & selectedFile

        Dim counter As Integer

        For counter = 0 To Panel1.Controls.Count - 1
            Dim pici As uc_pic = DirectCast(Panel1.Controls(counter), uc_pic)
            If pici.filename = selectedFile Then
            Else
                pici.RadioButton1.Checked = False

            End If
        Next

        Call Me.ok_return()
    End Sub
    Public Sub PictureListItemPbDouble_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Same select-and-confirm, for a double-click on the inner picture box.
        Dim pic As PictureBox = sender
        selectedFile = pic.Tag
        Label1.Text = "Selected Image/File:" & selectedFile

        Dim counter As Integer

        For counter = 0 To Panel1.Controls.Count - 1
            Dim pici As uc_pic = DirectCast(Panel1.Controls(counter), uc_pic)
            If pici.filename = selectedFile Then
            Else
                pici.RadioButton1.Checked = False

            End If
        Next

        Call Me.ok_return()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Rebuilds the tree and sends the grid back to the site root.
        fill_tree()
        selectedPath = site_path
        refresh_pic()
    End Sub

    Private Sub dlg_pic_select_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing a modeless form is cancelled so the instance and its fields survive between uses.
        If Me.Modal Then Return
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub dlg_pic_select_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' selectedPath is set before refresh_pic, which reads it.
        selectedPath = site_path
        fill_tree()
        refresh_pic()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If e.Node Is Nothing = False Then
            ' Folder nodes change the grid, while file nodes only record the selection without
            ' confirming it.
            If e.Node.Tag = "folder" Then
                selectedPath = e.Node.ToolTipText
                refresh_pic()
            End If
            If e.Node.Tag = "file" Then
                selectedFile = e.Node.ToolTipText
                Label1.Text = selectedFile
            End If

        End If
    End Sub

    Public Sub ok_return()
        If selectedFile = "" Then Return
        ' Row 0 of dt_system_set decides the prefix. Example: with site_path "C:\site" and a file
        ' "C:\site\img\a.png", the Replace calls give "/img/a.png", Substring(1) gives
        ' "img/a.png", and the result is "/img/a.png" or "../img/a.png".
        If dt_system_set.Rows(0)("path_is_absolute") = "1" Then
            Me.return_file = "/" & selectedFile.Replace(site_path, "").Replace("\", "/").Substring(1)
        Else
            Me.return_file = "../" & selectedFile.Replace(site_path, "").Replace("\", "/").Substring(1)
        End If
        ' obj is optional; callers can read return_file instead.
        If Not obj Is Nothing Then
            obj.Text = return_file
        End If

        If Me.flag = "1" Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Me.Hide()
        End If
    End Sub

    Private Sub Panel1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.SizeChanged
        ' Rebuilding on resize re-runs the wrap calculation against the new panel width.
        refresh_pic()
    End Sub

    Private Sub TreeView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.Click
    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        ' Double-clicking a file node confirms it immediately; folder nodes are ignored here.
        If Not TreeView1.SelectedNode Is Nothing Then
            If TreeView1.SelectedNode.Tag = "file" Then
                selectedFile = TreeView1.SelectedNode.ToolTipText
                Label1.Text = selectedFile
                Call Me.ok_return()
            End If
        End If
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
      
    End Sub

    ''' <summary>
    ''' Rebuilds the site-folder tree (Tag "folder"/"file", full path in ToolTipText).
    ''' </summary>
    Public Sub fill_tree()
        power.fill_site_tree(TreeView1)
    End Sub
End Class
