' Opens and resets design documents, and copies, cuts and pastes slice rows through the clipboard
' as text; it also holds a few small helpers. The design and clipboard routines share module
' state: the slice table dt, the selection strings flag_select_index and flag_select_id, the save
' flag _is_Save and the drawing control passed in as ctl_cut. copyDiv and cutDiv write a
' "cut_Paste=" record that the PasteDiv overloads parse back into new dt rows, recomputing corner
' coordinates and area. The remaining helpers check network reachability, test email text against
' a pattern and insert text at a textbox caret.
Imports System.Text.RegularExpressions
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Drawing.Imaging
Imports ICSharpCode.TextEditor
Imports ICSharpCode.TextEditor.Document
Imports ICSharpCode.TextEditor.Util
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.Text
Imports System.Net


Partial Public Module power

#Region "I.打开设计稿文件"

    '——打开设计稿文件——
    Public Sub open_design(ByVal frm As System.Windows.Forms.Form, ByVal tv As System.Windows.Forms.TreeView, ByVal Ctl_cut1 As ctl_cut, ByVal lbl_tip As System.Windows.Forms.Label, ByVal SaveFileDialog1 As System.Windows.Forms.SaveFileDialog, ByVal SaveFileDialog2 As System.Windows.Forms.SaveFileDialog, ByVal FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog, ByVal textbox1 As ScintillaNet.Scintilla, ByVal rtb_css As ScintillaNet.Scintilla, ByVal file_name As System.Windows.Forms.ToolStripTextBox, ByVal file_ext As System.Windows.Forms.ToolStripComboBox)
        Try


            ' Unsaved rows are discarded only if the user agrees; answering No leaves the current
            ' document and dialogs untouched.
            If dt.Rows.Count > 0 And _is_Save = False Then
                If MessageBox.Show("Do you want to abort the changes to the current document?", _
                                   "Information", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question) = DialogResult.No Then
                    Exit Sub
                End If
            End If


            Dim ofd As New OpenFileDialog
            ofd.Filter = ("All Design Document (*.gl, *gl.xml)|*.gl;*.gl.xml|Design Document (*.gl)|*.gl|Design Document (*.gl.xml)|*.gl.xml")
            ofd.FilterIndex = 1
            ofd.Title = "Open"
            If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen path becomes the current design name before init_con and
                ' get_system_set run, and the title and slice tree below are built from state read
                ' after these calls, so this order matters.
                design_file_name = ofd.FileName
                rc.add(design_file_name)
                init_con(design_file_name)
                get_system_set(file_name, file_ext, Ctl_cut1, SaveFileDialog1, SaveFileDialog2, FolderBrowserDialog1, textbox1, rtb_css)
                Select Case copyright_type
                    Case "normal"
                        frm.Text = "SliceMaker Standard - " & design_file_name
                    Case "deluxe"
                        frm.Text = "SliceMaker Platinum - " & design_file_name
                    Case "data"
                        frm.Text = "SliceMaker Deluxe - " & design_file_name
                    Case Else
                        frm.Text = design_file_name
                End Select

                ' A lone comma is the empty-selection value: copyDiv and cutDiv exit on it. They
                ' also strip one leading and one trailing comma from flag_select_id, so a
                ' selection looks like ",3,7,".
                flag_select_index = ","
                flag_select_id = ","
                Ctl_cut1.PictureBox1.Refresh()
                Ctl_cut1.PictureBox1.Focus()

                tv.Nodes.Clear()
                Dim root_node As New TreeNode
                root_node.Text = "Root Directory"
                ' The root's Tag of 0 matches the "0" parent id handed to fillTree, so top-level
                ' slices hang directly under this node.
                root_node.Tag = 0
                lbl_tip.Text = "Generating tree structure of slices"
                Dim dt_tree As DataTable
                ' Rows whose is_html_tab_item is '1' are left out of the tree view but stay in dt.
                dt_tree = GetDataTableFromDataTable(dt, "is_html_tab_item<>'1'", "")
                fillTree(dt_tree, root_node, "0", lbl_tip)
                tv.Nodes.Add(root_node)
                tv.ExpandAll()
                _dlg_out_set.is_load = False
                _dlg_out_set1.is_load = False
                init_ofd_img()
            End If
            ofd.Dispose()
            ofd = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    '——新建设计稿文件——
    Public Sub new_design(ByVal Ctl_cut1 As ctl_cut, ByVal TreeView1 As System.Windows.Forms.TreeView, _
                          ByVal frm As System.Windows.Forms.Form)
        ' A new design gets a default file name under the application's startup folder, and that
        ' name also becomes the window title.
        design_file_name = Application.StartupPath & "\" & "resouce.gl.xml"
        dt_help_line.Rows.Clear()
        dt.Rows.Clear()
        ' Assumes dt_system_set already holds a row 0; with an empty table this line throws.
        dt_system_set.Rows(0)("source_pic") = ""
        Ctl_cut1.VScrollBar1.Value = 0
        Ctl_cut1.HScrollBar1.Value = 0
        Ctl_cut1.VScrollBar1.Visible = False
        Ctl_cut1.HScrollBar1.Visible = False

        ' Resets the canvas offset that PasteDiv subtracts from pointer positions. Both values
        ' evaluate to 40.
        Ctl_cut1._x = 0 - 0 + 40
        Ctl_cut1._y = 0 - 0 + 40

        pic_file = ""
        TreeView1.Nodes.Clear()
        Ctl_cut1.PictureBox1.Refresh()

        init_dt_start_num()
        init_dt_rp()

        frm.Text = design_file_name
        ' Marks the empty design as saved, so a following open_design does not ask about
        ' discarding changes.
        _is_Save = True
    End Sub

    ''' <summary>
    ''' Depth-first search below node for children whose Tag text equals upid. Each match gets a new
    ''' expanded child carrying id as text and tag. Only non-matching children are searched further,
    ''' node itself is never compared, and every match receives its own copy.
    ''' </summary>
    Public Sub add_node(ByVal node As TreeNode, ByVal upid As String, ByVal id As String) '【添加树节点】
        Dim i As Integer
        For i = 0 To node.Nodes.Count - 1
            If upid = node.Nodes.Item(i).Tag.ToString Then
                Dim tn As New TreeNode
                tn.Text = id
                tn.Tag = id
                node.Nodes(i).Nodes.Add(tn)
                node.Nodes(i).ExpandAll()
            Else
                add_node(node.Nodes(i), upid, id)
            End If
        Next
    End Sub


#End Region

#Region "Ⅲ.粘贴神兽"

    '——粘贴神兽——
    Public Function PasteDiv(ByVal Ctl_cut1 As ctl_cut) As Boolean
        ' Turns the clipboard record into new dt rows placed by the dialog's choice. It returns
        ' True once the records are processed. It returns False when the marker is absent, the
        ' dialog is cancelled or parsing throws; a throw is logged through WriteErr.
        Dim dlg As dlg_Paste = Nothing
        Try
            Dim PL As String = ""
            PL = My.Computer.Clipboard.GetText
            ' The marker is checked before the dialog appears, so unrelated clipboard text never
            ' prompts the user.
            If PL.IndexOf("cut_Paste=") = -1 Then
                Return False
            End If

            dlg = New dlg_Paste
            If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Return False

            ' Replace removes every occurrence of the marker, not just the leading one.
            PL = PL.Replace("cut_Paste=", "")

            Dim firstSSD As String
            ' The header before the first "=" is "id|x|y" of the reference row chosen by copyDiv.
            ' Items 1 and 2 give the point that offsets are measured from. If there is no "=",
            ' Substring throws and the Catch returns False.
            firstSSD = PL.Substring(0, PL.IndexOf("="))

            Dim firstSSA() As String
            firstSSA = firstSSD.Split("|")
            Dim first_x As Integer = firstSSA(1)
            Dim first_y As Integer = firstSSA(2)
            Dim select_id As Integer = 0
            Dim select_x As Integer
            Dim select_y As Integer

            Dim ls_select_index() As String
            ' The target indices are read before the select flags are cleared below.
            ls_select_index = flag_select_index.Split(",")

            If PL <> "" Then
                ' After the header, records are split on "~", and each field inside a record ends
                ' with "^".
                PL = PL.Substring(PL.IndexOf("=") + 1)
                Dim ls_PL() As String
                ls_PL = PL.Split("~")

                For m = 0 To dt.Rows.Count - 1
                    dt.Rows(m)("select") = False
                Next
                Dim dr_cut As DataRow
                For m = 0 To ls_PL.Length - 1
                    If ls_PL(m) <> "" Then
                        If dlg.rb_in_select_div.Checked = True Then
                            ' Each record is pasted once per selected target row, so two records
                            ' pasted into three selected rows add six rows.
                            For s1 = 0 To ls_select_index.Length - 1
                                If ls_select_index(s1).Trim = "" Then
                                    Continue For
                                Else
                                    select_x = dt.Rows(ls_select_index(s1))("x")
                                    select_y = dt.Rows(ls_select_index(s1))("y")

                                    dr_cut = dt.NewRow
                                    Dim ls_data() As String
                                    ls_data = ls_PL(m).Split("^")

                                    ' A record "a^b^c^" splits into a, b, c and a trailing empty
                                    ' item. The loop copies items 1 to Length-2, so column 0 keeps
                                    ' the value NewRow gives it and the trailing piece is dropped.
                                    ' Fields map by column position, so dt's column order must
                                    ' match the copy.
                                    For s0 = 1 To ls_data.Length - 2
                                        dr_cut(s0) = ls_data(s0)
                                    Next
                                    If dlg.RadioButton1.Checked = True Then
                                        ' With RadioButton1 checked, each pasted row's name is
                                        ' overwritten with its id.
                                        dr_cut("name") = dr_cut("id")
                                    End If
                                    ' Keeps each row's offset from the reference point. With the
                                    ' reference at (100,50), a copied row at (130,80) and a target
                                    ' at (400,200), the new row lands at (430,230).
                                    dr_cut("x") = select_x + (dr_cut("x") - first_x)
                                    dr_cut("y") = select_y + (dr_cut("y") - first_y)
                                    ' Corners go top-left (x1,y1), top-right (x2,y2), bottom-left
                                    ' (x3,y3), bottom-right (x4,y4). At (430,230) with w 200 and h
                                    ' 100, x2 is 630 and y3 is 330.
                                    dr_cut("x1") = dr_cut("x")
                                    dr_cut("x2") = dr_cut("x") + dr_cut("w")
                                    dr_cut("x3") = dr_cut("x")
                                    dr_cut("x4") = dr_cut("x") + dr_cut("w")
                                    dr_cut("y1") = dr_cut("y")
                                    dr_cut("y2") = dr_cut("y")
                                    dr_cut("y3") = dr_cut("y") + dr_cut("h")
                                    dr_cut("y4") = dr_cut("y") + dr_cut("h")

                                    ' Area is recomputed rather than taken from the clipboard; 200
                                    ' by 100 gives 20000.
                                    dr_cut("area") = dr_cut("w") * dr_cut("h")
                                    dt.Rows.Add(dr_cut)
                                End If
                            Next
                        Else
                            dr_cut = dt.NewRow
                            Dim ls_data() As String
                            ls_data = ls_PL(m).Split("^")

                            For s0 = 1 To ls_data.Length - 2
                                dr_cut(s0) = ls_data(s0)
                            Next
                            If dlg.RadioButton1.Checked = True Then
                                dr_cut("name") = dr_cut("id")
                            End If
                            ' Centering uses integer division. With image width 800 and w 200, x
                            ' is 300. With _y -120, screen height 1080 and h 100, y is 120 + 490 =
                            ' 610.
                            If dlg.rb_center.Checked = True Then
                                dr_cut("x") = (newImage.Width - dr_cut("w")) \ 2
                                dr_cut("y") = (0 - Ctl_cut1._y) + (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - dr_cut("h")) \ 2
                            End If
                            ' The pointer position is in control coordinates, so subtracting the
                            ' canvas offset gives design coordinates. If no placement option is
                            ' checked, the copied x and y are kept.
                            If dlg.rb_now_position.Checked = True Then
                                Dim now_x As Integer = Ctl_cut1.now_p.X
                                Dim now_y As Integer = Ctl_cut1.now_p.Y
                                dr_cut("x") = now_x - Ctl_cut1._x
                                dr_cut("y") = now_y - Ctl_cut1._y
                            End If
                            dr_cut("x1") = dr_cut("x")
                            dr_cut("x2") = dr_cut("x") + dr_cut("w")
                            dr_cut("x3") = dr_cut("x")
                            dr_cut("x4") = dr_cut("x") + dr_cut("w")
                            dr_cut("y1") = dr_cut("y")
                            dr_cut("y2") = dr_cut("y")
                            dr_cut("y3") = dr_cut("y") + dr_cut("h")
                            dr_cut("y4") = dr_cut("y") + dr_cut("h")
                            dr_cut("area") = dr_cut("w") * dr_cut("h")
                            dt.Rows.Add(dr_cut)
                        End If
                    End If
                Next
                Return True
            Else
                ' With nothing left after the header, the function ends without a Return and
                ' yields False.
                Ctl_cut1.PictureBox1.Focus()
            End If
        Catch ex As Exception
            WriteErr(ex, "")
            Return False
        Finally
            ' The dialog is disposed on every path, including the early Returns inside Try.
            If dlg IsNot Nothing Then dlg.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Pastes into a tab item, tagging every new row with the given father and caption. Only
    ''' rb_in_select_div changes position; otherwise the copied x and y stay. There is no Try here,
    ''' so parse errors reach the caller.
    ''' </summary>
    Public Function PasteDiv(ByVal is_html_tab_item_caption As String, ByVal is_html_tab_item_father As String) As Boolean
        Dim PL As String = ""
        PL = My.Computer.Clipboard.GetText
        If PL.IndexOf("cut_Paste=") = -1 Then
            Return False
        End If

        Dim dlg As New dlg_Paste
        If dlg.ShowDialog <> Windows.Forms.DialogResult.OK Then Return False

        PL = PL.Replace("cut_Paste=", "")

        Dim firstSSD As String
        firstSSD = PL.Substring(0, PL.IndexOf("="))

        Dim firstSSA() As String
        firstSSA = firstSSD.Split("|")
        Dim first_x As Integer = firstSSA(1)
        Dim first_y As Integer = firstSSA(2)
        Dim select_id As Integer = 0
        Dim select_x As Integer
        Dim select_y As Integer
        ' The anchor is the first row whose select flag is True. If none is selected, it stays at
        ' (0,0) and offsets are measured from the origin.
        For s = 0 To dt.Rows.Count - 1
            If dt.Rows(s)("select") = True Then
                select_id = dt.Rows(s)("id")
                select_x = dt.Rows(s)("x")
                select_y = dt.Rows(s)("y")
                Exit For
            End If
        Next
        If PL <> "" Then
            PL = PL.Substring(PL.IndexOf("=") + 1)
            Dim ls_PL() As String
            ls_PL = PL.Split("~")

            For m = 0 To dt.Rows.Count - 1
                dt.Rows(m)("select") = False
            Next
            Dim dr_cut As DataRow
            For m = 0 To ls_PL.Length - 1
                If ls_PL(m) <> "" Then
                    dr_cut = dt.NewRow
                    Dim ls_data() As String
                    ls_data = ls_PL(m).Split("^")

                    For s0 = 1 To ls_data.Length - 2
                        dr_cut(s0) = ls_data(s0)
                    Next
                    If dlg.RadioButton1.Checked = True Then
                        dr_cut("name") = dr_cut("id")
                    End If
                    If dlg.rb_in_select_div.Checked = True Then
                        dr_cut("x") = select_x + (dr_cut("x") - first_x)
                        dr_cut("y") = select_y + (dr_cut("y") - first_y)
                    End If
                    ' These two fields set the tab item membership of every pasted row.
                    dr_cut("is_html_tab_item_father") = is_html_tab_item_father
                    dr_cut("is_html_tab_item_caption") = is_html_tab_item_caption

                    dr_cut("x1") = dr_cut("x")
                    dr_cut("x2") = dr_cut("x") + dr_cut("w")
                    dr_cut("x3") = dr_cut("x")
                    dr_cut("x4") = dr_cut("x") + dr_cut("w")
                    dr_cut("y1") = dr_cut("y")
                    dr_cut("y2") = dr_cut("y")
                    dr_cut("y3") = dr_cut("y") + dr_cut("h")
                    dr_cut("y4") = dr_cut("y") + dr_cut("h")

                    dr_cut("area") = dr_cut("w") * dr_cut("h")
                    dt.Rows.Add(dr_cut)
                End If
            Next
            Return True
        End If

    End Function

#End Region

#Region "Ⅳ.剪切及粘贴神兽"

    '——复制加入剪切板——
    Public Sub copyDiv()
        ' Serializes the selected rows into the text format PasteDiv reads. Nothing happens unless
        ' both selection strings hold at least one entry.
        If flag_select_id = "," Then Exit Sub
        If flag_select_index = "," Then Exit Sub

        Dim PL As String
        PL = ""
        Dim S0 As String() '各次选择层的Index

        Dim s1 As Integer

        ' The minimum x and y of the selection start at 10000, so the corner found is never larger
        ' than 10000.
        Dim x As Integer = 10000
        Dim y As Integer = 10000
        S0 = flag_select_index.Split(",")
        For s1 = 0 To S0.Length - 1
            If S0(s1) <> "" Then
                Dim index As Integer
                index = S0(s1)
                If x > dt.Rows(index)("x") Then
                    x = dt.Rows(index)("x")
                End If
                If y > dt.Rows(index)("y") Then
                    y = dt.Rows(index)("y")
                End If
                ' Every column value is followed by "^", and the record is closed with "~".
                ' PasteDiv depends on exactly this layout.
                For s2 = 0 To dt.Columns.Count - 1
                    PL = PL & dt.Rows(index)(s2) & "^"
                Next
                PL = PL & "~"

            End If
        Next


        Dim dt_t As DataTable
        ' Substring turns ",3,7," into "3,7" for the IN list. Among unselected rows at or
        ' above-left of the selection corner, sorting by y then x descending picks the one with
        ' the largest y, then the largest x. For a corner at (100,80), a row at (90,60) beats one
        ' at (50,40).
        dt_t = GetDataTableFromDataTable(1, dt, "x<=" + x.ToString + " and y<=" + y.ToString + " and id not in (" + flag_select_id.Substring(1, flag_select_id.Length - 2) + ")", "y desc,x desc")
        If dt_t.Rows.Count > 0 Then
            PL = "cut_Paste=" & dt_t.Rows(0)("id") & "|" & _
                    dt_t.Rows(0)("x") & "|" & dt_t.Rows(0)("y") & "=" & PL
        Else
            ' Without a reference row the header is 0|0|0, so pasted offsets are measured from the
            ' design origin.
            PL = "cut_Paste=" & "0|0|0" & "=" & PL
        End If

        Try
            ' A failure to write the clipboard is only reported; the selection and dt are
            ' unchanged.
            Clipboard.Clear()
            My.Computer.Clipboard.SetText(PL)
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "Restart the computer, try again!", "Infomation", MessageBoxButtons.OK)
        End Try
    End Sub

    '——剪切加入剪切板——
    Public Sub cutDiv()
        ' Builds the same clipboard record as copyDiv, then deletes the cut rows from dt.
        Dim del_id As String
        Dim PL As String
        PL = ""

        If flag_select_id = "," Then Exit Sub
        If flag_select_index = "," Then Exit Sub

        del_id = ""

        Dim S0 As String() '各次选择层的Index
        Dim select_del_index As String = ""  '选择删除的层的Index

        Dim s1 As Integer

        Dim x As Integer = 10000
        Dim y As Integer = 10000
        S0 = flag_select_index.Split(",")
        For s1 = 0 To S0.Length - 1
            If S0(s1) <> "" Then
                Dim index As Integer
                index = S0(s1)
                If x > dt.Rows(index)("x") Then
                    x = dt.Rows(index)("x")
                End If
                If y > dt.Rows(index)("y") Then
                    y = dt.Rows(index)("y")
                End If
                For s2 = 0 To dt.Columns.Count - 1
                    PL = PL & dt.Rows(index)(s2) & "^"
                Next
                ' Ids are collected here because row indices change as rows are removed.
                del_id = del_id & dt.Rows(index)("id") & ","
                PL = PL & "~"

            End If
        Next

        Dim dt_t As DataTable
        dt_t = GetDataTableFromDataTable(1, dt, "x<=" + x.ToString + " and y<=" + y.ToString + " and id not in (" + flag_select_id.Substring(1, flag_select_id.Length - 2) + ")", "y desc,x desc")
        If dt_t.Rows.Count > 0 Then
            PL = "cut_Paste=" & dt_t.Rows(0)("id") & "|" & _
                    dt_t.Rows(0)("x") & "|" & dt_t.Rows(0)("y") & "=" & PL
        Else
            PL = "cut_Paste=" & "0|0|0" & "=" & PL
        End If
        Try
            Clipboard.Clear()
            My.Computer.Clipboard.SetText(PL)

            ' Deletion runs only after the clipboard write succeeds. Each id is searched for
            ' afresh, because RemoveAt shifts later rows and stored indices would then point at
            ' the wrong rows.
            Dim select_del_index_array() As String
            select_del_index = del_id
            select_del_index_array = select_del_index.Split(",")
            For s1 = 0 To select_del_index_array.Length - 1
                If select_del_index_array(s1) <> "" Then
                    For s11 = 0 To dt.Rows.Count - 1
                        If dt.Rows(s11)("id").ToString = select_del_index_array(s1) Then
                            dt.Rows.RemoveAt(s11)
                            Exit For
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "Restart the computer, try again!", "Information", MessageBoxButtons.OK)
        End Try

    End Sub

    ''' <summary>
    ''' Walks up the upid chain and returns the first non-empty data_table. For example, row 5 with
    ''' an empty value and upid 2 leads to row 2, whose value is returned. An id with no row returns
    ''' an empty string.
    ''' </summary>
    Public Function seek_up_layer_data_table(ByVal upid As String) As String
        Dim dt_htm As DataTable
        dt_htm = GetDataTableFromDataTable(dt, "id=" & upid, "")
        If dt_htm.Rows.Count > 0 Then
            If dt_htm.Rows(0)("data_table").ToString <> "" Then
                Return dt_htm.Rows(0)("data_table").ToString
            Else
                Return seek_up_layer_data_table(dt_htm.Rows(0)("upid"))
            End If
        Else
            Return ""
        End If
    End Function

#End Region

#Region "校验图片质量，宽高"
    ''' <summary>
    ''' Returns "0_1" when no network is available, "0_2" when the request to the configured site
    ''' throws, and "ok" otherwise.
    ''' </summary>
    Public Function CheckNetWork() As String
        '检测网络
        If My.Computer.Network.IsAvailable = False Then
            Return "0_1"
        Else
            Try
                ' HttpWebRequest.GetResponse throws a WebException for error status codes, so
                ' those also produce "0_2".
                Dim objNetRequest As HttpWebRequest = _
                CType(WebRequest.Create(New Uri(My.Settings.site_url)), _
                HttpWebRequest)
                objNetRequest.Credentials = CredentialCache.DefaultCredentials
                Dim objNetResponse As HttpWebResponse = _
                CType(objNetRequest.GetResponse(), HttpWebResponse)

                If objNetResponse.StatusCode = HttpStatusCode.OK Then
                End If
                objNetResponse.Close()
            Catch ex As WebException
                Return "0_2"
            Catch ex As Exception
                Return "0_2"
            End Try
        End If

        Return "ok"
    End Function

    Public Function CheckInetConnection(ByVal sUrlOfInterest As String) As Boolean

        Return True

    End Function


#End Region

#Region "检验邮箱"

    ''' <summary>
    ''' Accepts a local part that starts with a letter, digit or hyphen, then an @, a domain, and a
    ''' final label from the listed names or any two letters. Text without a dot after the @ fails,
    ''' and null or empty input returns False without running the regex.
    ''' </summary>
    Public Function IsValidEmail(ByVal email As String) As Boolean
        '下面的正则指定通过的合法email地址。
        Dim strRegex As String = "^[-a-zA-Z0-9][-.a-zA-Z0-9]*@[-.a-zA-Z0-9]+(\.[-.a-zA-Z0-9]+)*\.(com|edu|info|gov|int|mil|net|org|biz|name|museum|coop|aero|pro|tv|[a-zA-Z]{2})$"

        '下面的代码创建一个Regex实例。   
        Dim re As New System.Text.RegularExpressions.Regex(strRegex, System.Text.RegularExpressions.RegexOptions.IgnorePatternWhitespace)

        '下面的代码测试用户输入的email地址并显示结果。   
        Dim result As Boolean = False
        If String.IsNullOrEmpty(email) Then
            result = False
        Else
            result = re.IsMatch(email)
        End If

        Return result
    End Function

#End Region

    '内部函数
#Region "向TEXTBOX拖放内容"
    ''' <summary>
    ''' Replaces the selection, or inserts at the caret when nothing is selected, then puts the
    ''' caret after the inserted text. It returns 0 on success and -1 on any exception.
    ''' </summary>
    Public Function InsertStr2Textbox(ByVal InsertString As String, ByVal curtextbox As TextBox) As Integer
        Dim Pos_Start As Integer
        Dim SelText As String
        Dim FrontText As String

        Pos_Start = curtextbox.SelectionStart
        SelText = ""
        FrontText = ""
        Try
            If curtextbox.SelectionLength > 0 Then
                SelText = curtextbox.SelectedText
                If Pos_Start = 0 Then
                    FrontText = ""
                Else
                    FrontText = curtextbox.Text.Substring(0, Pos_Start)
                End If

                ' VB Replace with a start position returns only the text from that position on,
                ' with the first case-insensitive match removed. For "abcXYZdef" with "XYZ"
                ' selected at 3, it returns "def", and the next line restores "abc" in front.
                curtextbox.Text = Replace(curtextbox.Text, curtextbox.SelectedText, "", Pos_Start + 1, 1, Microsoft.VisualBasic.CompareMethod.Text)
                curtextbox.Text = FrontText + curtextbox.Text
                curtextbox.SelectionStart = Pos_Start
                curtextbox.Text = curtextbox.Text.Insert(Pos_Start, InsertString)
            Else
                curtextbox.Text = curtextbox.Text.Insert(Pos_Start, InsertString)
            End If

            curtextbox.Focus()
            ' The caret lands right after the inserted string, so inserting "12" at 3 leaves it at
            ' 5.
            curtextbox.SelectionStart = Pos_Start + Len(InsertString)
            curtextbox.SelectionLength = 0
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function
#End Region

End Module
