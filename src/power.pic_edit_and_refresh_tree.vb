' Holds image helpers and slice-layout code shared through the power module. ChangeColor turns an
' image file to grayscale and saves the result. picEdit finds an editor program, asking the user
' when needed, and RunPicEdit launches it on an image. refresh_tree nests rectangular slices in a
' DataTable by containment, mirrors each change into the module's own dt, then fills a TreeView;
' create_div_css runs it before refresh_div. Long loops pump messages and stop early when
' is_out_cancel is set.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Runtime.InteropServices
Imports macro
Imports System.Windows.Forms
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns

Partial Public Module power


    Public Sub ChangeColor(ByVal filename As String)
        ' Does nothing unless is_create_data_banner_admin is set.
        If Not is_create_data_banner_admin Then Exit Sub

        ' The whole file is copied into memory and closed before decoding, so the image does not
        ' hold the file open when the result is saved.
        Dim fs As New System.IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
        Dim s As Integer
        s = fs.Length
        Dim bytes(s - 1) As Byte
        fs.Read(bytes, 0, s)
        fs.Close()
        Dim img As System.Drawing.Image
        img = Image.FromStream(New IO.MemoryStream(bytes))
        Dim bm As New Bitmap(img)
        Dim g As Graphics

        g = Graphics.FromImage(bm)
        Dim ia As New ImageAttributes

        '设置图像的色彩矩阵 
        Dim cm As ColorMatrix
        ' Each output R, G and B becomes 0.299R+0.587G+0.114B, and alpha passes through; pure red
        ' (255,0,0) becomes about (76,76,76).
        Dim mtx()() As Single = { _
        New Single() {0.299, 0.299, 0.299, 0, 0}, _
        New Single() {0.587, 0.587, 0.587, 0, 0}, _
        New Single() {0.114, 0.114, 0.114, 0, 0}, _
        New Single() {0, 0, 0, 1, 0}, _
        New Single() {0, 0, 0, 0, 1}}
        cm = New ColorMatrix(mtx)

        '改变图像的颜色

        ia.SetColorMatrix(cm, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)

        ' Draws the bitmap onto itself through the matrix, replacing each pixel with its gray
        ' value.
        g.DrawImage(bm, New Rectangle(0, 0, bm.Width, bm.Height), 0, 0, bm.Width, bm.Height, GraphicsUnit.Pixel, ia)

        bm.Save(os_path(filename))

    End Sub
    Public Sub picEdit(ByVal filename As String)
        Dim soft As String = pic_edit_soft
        If soft = "" Then
            MessageBox.Show("Please select an image editing software!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim ofd As New OpenFileDialog()
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                soft = ofd.FileName
                pic_edit_soft = soft
                ' Saving the choice to the INI file lets later calls skip this prompt.
                WriteINI("SYSTEM", "pic_edit_soft", pic_edit_soft, iniPath)
            Else
                Exit Sub
            End If
        End If
        If Not File.Exists(soft) Then
            MessageBox.Show("Image processing software didn’t exist, please reset a new one!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Dim ofd As New OpenFileDialog()
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                soft = ofd.FileName
                ' A replacement chosen here goes into dt_system_set's first row under
                ' pic_edit_tool; pic_edit_soft and the INI entry keep their old value.
                dt_system_set.Rows(0).Item("pic_edit_tool") = soft
            Else
                Exit Sub 'it has not picture edit tool, so can't do it
            End If
        End If

        If Not File.Exists(filename) Then
            MessageBox.Show("The picture file not found!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim psi As System.Diagnostics.ProcessStartInfo
        psi = New System.Diagnostics.ProcessStartInfo(soft)
        ' Quoting the path keeps names with spaces as one argument after the -i switch.
        psi.Arguments = " -i " + """" + filename + """"

        RunPicEdit(psi)

    End Sub
    ''' <summary>
    ''' Launches without a shell, so soft must be an executable; returns right after start, always
    ''' True, and Close frees only this Process object, not the editor.
    ''' </summary>
    Public Function RunPicEdit(ByVal psi As System.Diagnostics.ProcessStartInfo) As Boolean
        Dim process As New Process()
        process.StartInfo = psi
        process.StartInfo.UseShellExecute = False '不使用Shell启动　
        '进程重定向 
        process.StartInfo.RedirectStandardError = True '将错误输出流导入到StandardError 
        process.StartInfo.CreateNoWindow = True '不创建窗口 
        process.Start()

        process.Close()
        process.Dispose()

        Return True
    End Function

    Public Sub refresh_tree(ByVal dt As DataTable, ByVal lb As Label, ByVal tv As TreeView, ByVal pb As ProgressBar)
        Dim num As Integer = dt.Rows.Count
        If pb IsNot Nothing Then pb.Minimum = 0
        If pb IsNot Nothing Then pb.Maximum = num
        Dim i As Integer
        Dim direct, sub_direct As String
        i = 0
        ' Resets every row to an unprocessed top-level slice with a path of only its own id, e.g.
        ' ",5,".
        For i = 0 To dt.Rows.Count - 1
            If lb IsNot Nothing Then lb.Text = "Now generating " & i & "/" & num
            If pb IsNot Nothing Then pb.Value = i
            Application.DoEvents()
            dt.Rows(i).Item("is_deal") = 0
            dt.Rows(i).Item("level") = 1
            dt.Rows(i).Item("upid") = 0
            dt.Rows(i).Item("rootid") = "," & dt.Rows(i).Item("id") & ","
        Next
        Dim dt_result, dt_result_sub As DataTable
        Dim tmp_level As Integer
        Dim tmp_rootid As String
        i = 1
        If pb IsNot Nothing Then pb.Minimum = 0
        If pb IsNot Nothing Then pb.Maximum = num
        Do
            Application.DoEvents()
            If is_out_cancel = True Then
                Exit Sub
            End If


            If lb IsNot Nothing Then lb.Text = "Now generating " & i & "/" & num
            If pb IsNot Nothing Then pb.Value = i - 1
            Application.DoEvents()
            ' Takes the unprocessed slice with the largest area first, so a container is handled
            ' before the smaller slices inside it.
            dt_result = GetDataTableFromDataTable(1, dt, "is_deal=0", "area desc")
            ' The loop ends only when no row has is_deal=0, so update_dt_by_id_deal must change
            ' the chosen row's is_deal.
            If dt_result.Rows.Count <= 0 Then
                Exit Do
            Else
                ' Finds processed slices that fully contain the current one; ascending area puts
                ' the tightest container first, and it becomes the parent. A slice at
                ' x=10,y=10,w=20,h=20 needs x<=10, y<=10, x+w>=30, y+h>=30.
                dt_result_sub = GetDataTableFromDataTable(1, dt, "x<=" & dt_result.Rows(0).Item("x") & " and y<=" & dt_result.Rows(0).Item("y") & " and x+w>=" & dt_result.Rows(0).Item("x") + dt_result.Rows(0).Item("w") & " and y+h>=" & dt_result.Rows(0).Item("y") + dt_result.Rows(0).Item("h") & " and id<>" & dt_result.Rows(0).Item("id") & " and is_deal=1", "area asc")
                If dt_result_sub.Rows.Count > 0 Then
                    ' One level below the parent; the path extends the parent's, e.g. ",3," plus
                    ' id 7 gives ",3,7,".
                    tmp_level = dt_result_sub.Rows(0).Item("level") + 1
                    tmp_rootid = ""
                    If tmp_level = 1 Then
                        tmp_rootid = "," & dt_result.Rows(0).Item("id") & ","
                    Else
                        tmp_rootid = dt_result_sub.Rows(0).Item("rootid") & dt_result.Rows(0).Item("id") & ","
                    End If
                    Call update_dt_by_id_deal(dt, dt_result.Rows(0).Item("id"), dt_result_sub.Rows(0).Item("id"), tmp_level, tmp_rootid)
                    ' The same update goes to the module-level dt so both tables stay in step.
                    Call update_dt_by_id_deal(power.dt, dt_result.Rows(0).Item("id"), dt_result_sub.Rows(0).Item("id"), tmp_level, tmp_rootid)
                Else
                    Call update_dt_by_id_deal(dt, dt_result.Rows(0).Item("id"))
                    Call update_dt_by_id_deal(power.dt, dt_result.Rows(0).Item("id"))
                End If
            End If
            i = i + 1
        Loop
        If pb IsNot Nothing Then pb.Minimum = 0
        If pb IsNot Nothing Then pb.Maximum = num
        For i = 0 To dt.Rows.Count - 1
            If lb IsNot Nothing Then lb.Text = "Now generating " & i + 1 & "/" & num
            If pb IsNot Nothing Then pb.Value = i
            Application.DoEvents()
            ' Cancelling here leaves direct and sub_direct set only for rows already visited.
            If is_out_cancel = True Then
                Exit Sub
            End If
            Application.DoEvents()
            ' Runs only after the parent pass ends; each call receives the whole table with the
            ' row.
            direct = check_direct(dt, dt.Rows(i))
            sub_direct = check_sub_direct(dt, dt.Rows(i))
            dt.Rows(i).Item("direct") = direct
            dt.Rows(i).Item("sub_direct") = sub_direct
            Call update_dt(dt, dt.Rows(i).Item("id"), "direct", direct)
            Call update_dt(dt, dt.Rows(i).Item("id"), "sub_direct", sub_direct)
            Call update_dt(power.dt, dt.Rows(i).Item("id"), "direct", direct)
            Call update_dt(power.dt, dt.Rows(i).Item("id"), "sub_direct", sub_direct)
        Next

        If tv Is Nothing Then Exit Sub
        tv.Nodes.Clear()
        Dim myNode As New TreeNode()
        myNode.Text = "Root Directory"
        myNode.Tag = 0
        If lb IsNot Nothing Then lb.Text = "Generating tree structure of slices"
        ' Root Tag 0 and parent id "0" match the upid of 0 given to top-level slices.
        fillTree(dt, myNode, "0", lb)
        tv.Nodes.Add(myNode)
        tv.ExpandAll()
    End Sub
    Public Function create_div_css(ByVal pic As System.Drawing.Image, ByVal dt As DataTable, ByVal lb As Label, ByVal pb As ProgressBar, ByVal tv As TreeView) As String
        ' If refresh_tree stops on cancel, refresh_div still runs on the partly updated table.
        refresh_tree(dt, lb, tv, pb)
        Return refresh_div(pic, dt, True, div_name, lb, pb)
    End Function

End Module
