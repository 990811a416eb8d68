' Turns a flat table of rectangles (x, y, w, h, area, id) into a containment tree, then into CSS
' margin text and a WinForms tree view. refresh_structure must run first. It rewrites the shared
' dt table so that each row's upid, level and rootid point to its smallest enclosing rectangle,
' and the filter-based helpers below all query those columns. check_direct and check_sub_direct
' classify a sibling group as stacked vertically ("2"), laid out horizontally ("1") or neither
' ("0"). get_margin and get_margin_left turn that code into pixel gaps measured from the parent or
' from the previous sibling. fillTree and tree_node_select walk the same upid links to build and
' search the tree view.
Partial Public Module power

    ''' <summary>
    ''' Returns how many rows of old_dt match the filter expression tj; no return type is declared,
    ''' so the count comes back as Object.
    ''' </summary>
    Public function get_count(ByVal old_dt As DataTable, ByVal tj As String) 
        Dim old_dt1 As DataTable = GetDataTableFromDataTable(old_dt, tj, "")
        Return old_dt1.Rows.Count
    End Function

    ''' <summary>
    ''' Looks up the row whose id equals upid and returns True only when its data_top_num exceeds 1;
    ''' when no row matches, the result is False.
    ''' </summary>
    Public Function top_div_data_top_num_not_is_zero(ByVal dt As DataTable, ByVal upid As String) As Boolean
        Dim old_dt As DataTable = GetDataTableFromDataTable(dt, "id=" & upid, "")
        If old_dt.Rows.Count > 0 Then
            If old_dt.Rows(0).Item("data_top_num") > 1 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

 
    End Function

    ''' <summary>
    ''' Classifies a's siblings, a included, by sweeping them in y order: each must start at or
    ''' below the running bottom edge (y + h) of those before it. Example: boxes at y=0,h=50 and
    ''' y=60,h=20 pass because 60 &gt;= 50, giving "2". If the vertical sweep fails, the same test
    ''' runs on x and w, giving "1"; if both fail the result is "0".
    ''' </summary>
    Public Function check_direct(ByVal dt As DataTable, ByVal a As DataRow) As String
        Dim old_dt As DataTable
        Dim y, x As Integer
        Dim bj As Boolean
        Dim direct As String = "0"
        '判断同排图片
        Dim upid As String = a.Item("upid")
        ' A top-level row (upid empty or 0) has no sibling group to classify, so the empty string
        ' is returned instead of a code.
        If upid = "" Or upid = "0" Then
            direct = ""
            Return direct
        End If

        old_dt = GetDataTableFromDataTable(dt, "upid=" & upid, "y asc")
        If old_dt.Rows.Count = 0 Then
            Return direct
        End If
        y = 0
        bj = True
        For i As Integer = 0 To old_dt.Rows.Count - 1
            ' The running edge starts at 0, so a first sibling at a negative y already fails the
            ' vertical test.
            If y <= old_dt.Rows(i).Item("y") Then
                y = old_dt.Rows(i).Item("y") + old_dt.Rows(i).Item("h")
            Else
                bj = False
                Exit For
            End If
        Next
        If bj = True Then
            direct = "2"
            Return direct
        End If

        old_dt = GetDataTableFromDataTable(dt, "upid=" & upid, "x asc")
        x = 0
        bj = True
        For i As Integer = 0 To old_dt.Rows.Count - 1
            If x <= old_dt.Rows(i).Item("x") Then
                x = old_dt.Rows(i).Item("x") + old_dt.Rows(i).Item("w")
            Else
                bj = False
                Exit For
            End If
        Next
        If bj = True Then

            direct = "1"
            Return direct
        End If


        Return direct
    End Function

    '判断后续同级排列方向
    Public Function check_sub_direct(ByVal dt As DataTable, ByVal a As DataRow) As String
        Dim old_dt As DataTable
        Dim x, y As Integer
        Dim bj As Boolean
        Dim direct As String = "0"
        '判断同排图片
        Dim id As String = a.Item("id")
        ' Same sweep as check_direct, but over a's children (rows whose upid is a's id) rather
        ' than its siblings, and with no top-level shortcut; a row with no children yields "0".
        old_dt = GetDataTableFromDataTable(dt, "upid=" & id, "y asc")
        If old_dt.Rows.Count = 0 Then
            Return direct
        End If
        y = 0
        bj = True
        For i As Integer = 0 To old_dt.Rows.Count - 1
            If y <= old_dt.Rows(i).Item("y") Then
                y = old_dt.Rows(i).Item("y") + old_dt.Rows(i).Item("h")
            Else
                bj = False
                Exit For
            End If
        Next
        If bj = True Then
            direct = "2"
            Return direct
        End If

        old_dt = GetDataTableFromDataTable(dt, "upid=" & id, "x asc")
        x = 0
        bj = True
        For i As Integer = 0 To old_dt.Rows.Count - 1
            If x <= old_dt.Rows(i).Item("x") Then
                x = old_dt.Rows(i).Item("x") + old_dt.Rows(i).Item("w")
            Else
                bj = False
                Exit For
            End If
        Next
        If bj = True Then

            direct = "1"
            Return direct
        End If


        Return direct
    End Function

    '父宽100%
    Public Function get_up_is_width_100(ByVal dt As DataTable, ByVal a As DataRow) As Boolean
        ' Reads w_100 from dr's parent row; only the text "1" counts as full width, and a missing
        ' parent yields False. The margin builders use this to drop margin-left for children of a
        ' full-width parent.
        Dim dt1 As DataTable = GetDataTableFromDataTable(1, dt, "id=" & a.Item("upid"), "")
        If dt1.Rows.Count > 0 Then
            If dt1.Rows(0).Item("w_100") = "1" Then
                Return True
            Else
                Return False
            End If


        Else
            Return False
        End If
    End Function
    
    ''' <summary>
    ''' Builds only the margin-left CSS line for dr, using direct as returned by check_direct for
    ''' dr's sibling group; first-level rows always get an empty string, and nothing is emitted
    ''' under a full-width parent.
    ''' </summary>
    Public function get_margin_left(ByVal dt As DataTable, ByVal dr As DataRow, ByVal upid As String, ByVal direct As String) As String
        Dim margin_left As String = ""
        Dim old_dt As DataTable
        '第一级排列
        If dr.Item("level") = 1 Then
            old_dt = GetDataTableFromDataTable(1, dt, "y<" & dr.Item("y") & " and upid=0", "y desc")
            If old_dt.Rows.Count > 0 Then
            Else
            End If

        Else
            Dim up As DataTable = GetDataTableFromDataTable(dt, "id=" & upid, "")
            If up.Rows.Count > 0 Then
                Select Case direct
                    Case "1"

                        ' In a horizontal row the gap is measured from the nearest sibling on the
                        ' left, the one with the largest x below dr's. Example: dr.x=300 with a
                        ' neighbour at x=100,w=150 gives margin-left:50px; with no left neighbour,
                        ' the offset from the parent's x is used instead.
                        old_dt = GetDataTableFromDataTable(1, dt, "x<" & dr.Item("x") & " and upid=" & upid, "x desc")
                        If old_dt.Rows.Count > 0 Then
                            If Not get_up_is_width_100(dt, dr) Then
                                ' Subtraction binds tighter than &, so the pixel number is
                                ' computed before it is joined into the text.
                                margin_left += "    margin-left:" & dr.Item("x") - old_dt.Rows(0).Item("x") - old_dt.Rows(0).Item("w") & "px;" & NL
                            End If


                        Else
                             If Not get_up_is_width_100(dt, dr) Then
                                margin_left += "    margin-left:" & dr.Item("x") - up.Rows(0).Item("x") & "px;" & NL
                            End If
                             
                        End If

                    Case "2"
                        ' In a vertical stack, and in the unclassified case "0", each child is
                        ' indented from the parent's left edge rather than from a sibling.
                        If Not get_up_is_width_100(dt, dr) Then
                            margin_left += "    margin-left:" & dr.Item("x") - up.Rows(0).Item("x") & "px;" & NL
                        End If

                        old_dt = GetDataTableFromDataTable(1, dt, "y<" & dr.Item("y") & " and upid=" & upid, "y desc")
                        If old_dt.Rows.Count > 0 Then

                        Else

                        End If
                        Dim old_dt2 As DataTable = GetDataTableFromDataTable(1, dt, "upid=" & upid, "y desc")
                        If old_dt2.Rows.Count > 0 Then
                            If dr.Item("id").ToString = old_dt2.Rows(0).Item("id") And CDbl(getSubject(dt, "data_top_num", "id=" & upid)) < 2 Then
                            Else

                            End If
                        End If
                       
                    Case "0"
                        If Not get_up_is_width_100(dt, dr) Then
                            margin_left += "    margin-left:" & dr.Item("x") - up.Rows(0).Item("x") & "px;" & NL
                        End If
                End Select


            End If
        End If


        Return margin_left
    End Function
    '设置间距
    Public Function get_margin(ByVal dt As DataTable, ByVal dr As DataRow, ByVal upid As String, ByVal direct As String) As String
        ' Applies the same horizontal rules as get_margin_left, plus margin-top: against the
        ' previous top-level box for level 1, against the nearest sibling above in a vertical
        ' stack, and against the parent's top edge otherwise.
        Dim margin As String = ""
        Dim old_dt As DataTable
        '第一级排列
        If dr.Item("level") = 1 Then
            ' Finds the nearest first-level box above dr (largest y still below dr's); margin-top
            ' is the gap between that box's bottom and dr's top, and the topmost box gets no
            ' margin-top.
            old_dt = GetDataTableFromDataTable(1, dt, "y<" & dr.Item("y") & "  and upid=0", "y desc")
            If old_dt.Rows.Count > 0 Then
                margin += "    margin-top:" & dr.Item("y") - old_dt.Rows(0).Item("y") - old_dt.Rows(0).Item("h") & "px;" & NL
            End If

        Else
            Dim up As DataTable = GetDataTableFromDataTable(dt, "id=" & upid, "")
            If up.Rows.Count > 0 Then
                Select Case direct
                    Case "1"

                        old_dt = GetDataTableFromDataTable(1, dt, "x<" & dr.Item("x") & "  and upid=" & upid, "x desc")
                        If old_dt.Rows.Count > 0 Then
                            If Not get_up_is_width_100(dt, dr) Then
                                margin += "    margin-left:" & dr.Item("x") - old_dt.Rows(0).Item("x") - old_dt.Rows(0).Item("w") & "px;" & NL
                            End If


                        Else
                            If Not get_up_is_width_100(dt, dr) Then
                                margin += "    margin-left:" & dr.Item("x") - up.Rows(0).Item("x") & "px;" & NL
                            End If

                        End If
                        ' In a horizontal row every child's top is offset from the parent, so
                        ' margin-top ignores siblings here.
                        margin += "    margin-top:" & dr.Item("y") - up.Rows(0).Item("y") & "px;" & NL
                    Case "2"
                        If Not get_up_is_width_100(dt, dr) Then
                            margin += "    margin-left:" & dr.Item("x") - up.Rows(0).Item("x") & "px;" & NL
                        End If

                        old_dt = GetDataTableFromDataTable(1, dt, "y<" & dr.Item("y") & " and upid=" & upid, "y desc")
                        If old_dt.Rows.Count > 0 Then
                            ' Example: dr.y=120 below a sibling at y=40,h=60 gives
                            ' margin-top:20px; the topmost child falls back to its offset from the
                            ' parent's y.
                            margin += "    margin-top:" & dr.Item("y") - old_dt.Rows(0).Item("y") - old_dt.Rows(0).Item("h") & "px;" & NL
                        Else
                            margin += "    margin-top:" & dr.Item("y") - up.Rows(0).Item("y") & "px;" & NL
                        End If

                        Dim old_dt2 As DataTable = GetDataTableFromDataTable(1, dt, "upid=" & upid, "y desc")
                        If old_dt2.Rows.Count > 0 Then
                            If dr.Item("id").ToString = old_dt2.Rows(0).Item("id") And CDbl(getSubject(dt, "data_top_num", "id=" & upid)) < 2 Then
                            Else

                            End If
                        End If
                       
                    Case "0"
                        If Not get_up_is_width_100(dt, dr) Then
                            margin += "    margin-left:" & dr.Item("x") - up.Rows(0).Item("x") & "px;" & NL
                        End If

                        margin += "    margin-top:" & dr.Item("y") - up.Rows(0).Item("y") & "px;" & NL
                End Select


            End If
        End If

        ' Rows whose type is "1" also get an explicit zero bottom margin, whatever their level or
        ' direction.
        If dr.Item("type").ToString = "1" Then
            margin += "    margin-bottom:0px;" & NL
        End If
        Return margin
    End Function

    ''' <summary>
    ''' Returns returnField from the first row matching filter tj, or "" when no row matches.
    ''' </summary>
    Public Function getSubject(ByVal dt As DataTable, ByVal returnField As String, ByVal tj As String) As String
        Dim dt1 As DataTable = GetDataTableFromDataTable(dt, tj, "")
        If dt1.Rows.Count > 0 Then
            Return dt1.Rows(0).Item(returnField)
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Rows are processed largest area first, so every possible container is already marked
    ''' is_deal=1 before anything inside it is examined; the parent chosen is the smallest processed
    ''' rectangle that fully encloses the row.
    ''' </summary>
    Public Sub refresh_structure()

        Dim old_dt1, old_dts As DataTable
        Dim level As Integer
        Dim rootid As String
        Dim i As Integer
            ' Reset every row to an unprocessed top-level root whose rootid path holds only its
            ' own id; rows with no container keep these values.
            For i = 0 To dt.Rows.Count - 1
                dt.Rows(i).Item("is_deal") = 0
                dt.Rows(i).Item("level") = 1
                dt.Rows(i).Item("upid") = 0
                dt.Rows(i).Item("rootid") = "," & dt.Rows(i).Item("id") & ","
            Next
        i = 1
        Do
            ' Pumps the WinForms message queue so the UI stays responsive; each pass marks one row
            ' processed, so the loop stops after one pass per row plus a final empty query.
            System.Windows.Forms.Application.DoEvents()
            old_dt1 = GetDataTableFromDataTable(1, dt, "is_deal=0", "area desc")
            If old_dt1.Rows.Count > 0 Then
                ' Containment is inclusive on all four edges, so two rectangles of equal size
                ' contain each other, and whichever is processed first becomes the other's parent.
                old_dts = GetDataTableFromDataTable(1, dt, "x<=" & old_dt1.Rows(0).Item("x") & " and y<=" & old_dt1.Rows(0).Item("y") & _
                                                    " and x+w>=" & old_dt1.Rows(0).Item("x") + old_dt1.Rows(0).Item("w") & _
                                                    " and y+h>=" & old_dt1.Rows(0).Item("y") + old_dt1.Rows(0).Item("h") & _
                                                    " and id<>" & old_dt1.Rows(0).Item("id") & " and is_deal=1", "area asc")
                If old_dts.Rows.Count > 0 Then

                    level = old_dts.Rows(0).Item("level") + 1
                    rootid = ""
                    If level = 1 Then
                        rootid = "," & old_dt1.Rows(0).Item("id") & ","
                      
                    Else
                        ' rootid is the comma-wrapped id path from the root down; for example,
                        ' parent path ",3," and id 7 give ",3,7,".
                        rootid = old_dts.Rows(0).Item("rootid") & old_dt1.Rows(0).Item("id") & ","
                        
                    End If
                    update_dt_by_id_deal(dt, old_dt1.Rows(0).Item("id"), old_dts.Rows(0).Item("id"), level, rootid)

                Else
                    ' With no enclosing rectangle only is_deal changes, leaving the reset root
                    ' values in place.
                    update_dt_by_id_deal(dt, old_dt1.Rows(0).Item("id"))

                End If

            Else
                Exit Do
            End If

            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Updates the first row whose id text equals id, marking it processed and attaching it to its
    ''' parent; later rows with the same id are left untouched.
    ''' </summary>
    Public Sub update_dt_by_id_deal(ByVal dt As DataTable, ByVal id As String, ByVal upid As String, ByVal level As String, ByVal rootid As String)
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("id").ToString = id Then
                dt.Rows(i).Item("is_deal") = 1
                dt.Rows(i).Item("level") = level
                dt.Rows(i).Item("upid") = upid
                dt.Rows(i).Item("rootid") = rootid
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Marks the first matching row processed without changing its place in the tree.
    ''' </summary>
    Public Sub update_dt_by_id_deal(ByVal dt As DataTable, ByVal id As String)
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("id").ToString = id Then
                dt.Rows(i).Item("is_deal") = 1

                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets one named column on the first row whose id text matches; if the id is absent, no row
    ''' changes.
    ''' </summary>
    Public Sub update_dt(ByVal dt As DataTable, ByVal id As String, ByVal field As String, ByVal field_value As String)
        For i As Integer = 0 To dt.Rows.Count - 1
            If dt.Rows(i).Item("id").ToString = id Then
                dt.Rows(i).Item(field) = field_value

                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds upid's children to node in top-to-bottom order, filling each child's own subtree before
    ''' attaching it, and shows the current row's name in lbl as progress. Calling it with upid "0"
    ''' builds the whole forest, because refresh_structure gives roots upid 0.
    ''' </summary>
    Public Sub fillTree(ByVal dt As DataTable, ByVal node As System.Windows.Forms.TreeNode, ByVal upid As String, ByVal lbl As System.Windows.Forms.Label)
        Dim old_dt As DataTable
        old_dt = GetDataTableFromDataTable(dt, "upid=" & upid, "y asc")
        Dim n As System.Windows.Forms.TreeNode
        For Each dr As DataRow In old_dt.Rows
            lbl.Text = "Generating tree structure of slices:" & dr.Item("name")
            n = New System.Windows.Forms.TreeNode
            n.Text = dr.Item("name")
            n.Tag = dr.Item("id")
            fillTree(dt, n, dr.Item("id").ToString, lbl)
            node.Nodes.Add(n)
        Next
    End Sub

    ''' <summary>
    ''' Depth-first search of node's descendants for the node whose Tag, wrapped in commas, equals
    ''' flag_select_id, so flag_select_id must hold an id in that ",id," form.
    ''' </summary>
    Public Sub tree_node_select(ByVal tv As System.Windows.Forms.TreeView, ByVal node As System.Windows.Forms.TreeNode)
        Dim n As System.Windows.Forms.TreeNode
        For Each n In node.Nodes
            If "," & n.Tag & "," = flag_select_id Then
                n.EnsureVisible()
                ' The found node is scrolled into view and selected between BeginUpdate and
                ' EndUpdate, then the view takes focus; Exit For ends only the current level, so
                ' ancestor levels keep scanning their remaining siblings.
                tv.BeginUpdate()
                tv.SelectedNode = n
                tv.Select()
                tv.EndUpdate()
                Exit For
            Else
                tree_node_select(tv, n)
            End If
        Next
    End Sub

End Module
