''' <summary>
''' Keeps an undo/redo history of power.dt as a list of whole-table copies, with dt_repeater_index
''' marking the copy that matches the current table. init_dt_rp resets the history to one snapshot.
''' put_operation records the new state after each edit. go_pre and go_next move the index and load
''' the chosen copy back into the existing power.dt by clearing and merging it. At most max_back
''' copies are kept, and the oldest ones are dropped first.
''' </summary>
Public Module repeater
    Public dt_array As ArrayList = New ArrayList
    ''' <summary>
    ''' -1 means nothing is stored yet, so it equals Count-1 on an empty list and put_operation
    ''' appends.
    ''' </summary>
    Public dt_repeater_index As Integer = -1
    Public max_back As Integer = 20

    Public Sub init_dt_rp()
        dt_repeater_index = -1
        dt_array.Clear()
        put_operation()
    End Sub
    Public Sub go_pre(ByVal cata As String)
        dt_repeater_index -= 1
        If dt_repeater_index >= 0 Then
            '去重做上一步
            power.dt.Clear()
            power.dt.Merge(CType(dt_array(dt_repeater_index), DataTable))
        Else
            ' Clamping keeps the index on the oldest copy, so a later redo moves to index 1.
            dt_repeater_index = 0
            MessageBox.Show("Can't Undo!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Public Function go_next(ByVal Ctl_cut1 As ctl_cut, ByVal cata As String) As Boolean
        dt_repeater_index += 1
        If dt_repeater_index < dt_array.Count Then
            '去重做下一步
            power.dt.Clear()
            power.dt.Merge(CType(dt_array(dt_repeater_index), DataTable))
        Else
            ' Clamps to the newest copy, so the next undo steps back exactly one entry.
            dt_repeater_index = dt_array.Count - 1
            MessageBox.Show("Can't Redo!", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Function
    '设定撤销进度的步数
    Public Sub put_operation()
        Dim tmp As DataTable
        ' A copy is needed because later edits change power.dt itself; storing the reference would
        ' make every entry the same table.
        tmp = power.dt.Copy
        If dt_repeater_index = dt_array.Count - 1 Then
            dt_array.Add(tmp)
        Else
            ' An edit after an undo discards the redo entries past the index; for example, index 2
            ' with 5 copies leaves 3 copies before the append.
            While dt_repeater_index < dt_array.Count - 1
                dt_array.RemoveAt(dt_repeater_index + 1)
            End While
            dt_array.Add(tmp)
        End If
        If dt_array.Count > max_back Then
            ' Trimming runs while Count >= max_back, so with max_back 20 and 21 copies it removes
            ' two and leaves 19.
            While dt_array.Count >= max_back
                dt_array.RemoveAt(0)
            End While
        End If
        dt_repeater_index = dt_array.Count - 1
    End Sub
End Module
#If False Then
''' <summary>
''' The surrounding #If False keeps this module out of the build; it logs one row per cut operation,
''' where status 0 means applied and 1 means undone.
''' </summary>
Public Module repeater1
    Public dt_rp As DataTable = New DataTable
    Public Sub init_dt_rp()
        ' Replaces power.dt with a fresh empty table, while the columns below are added to dt_rp.
        power.dt = New DataTable
        power.dt.TableName = "DataSet"
        Dim dc As DataColumn = New DataColumn
        dc.ColumnName = "cata"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        dt_rp.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "id"
        dc.DataType = System.Type.GetType("System.String")
        dc.DefaultValue = ""
        dt_rp.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "x"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 0
        dt_rp.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "y"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 0
        dt_rp.Columns.Add(dc)


        dc = New DataColumn
        dc.ColumnName = "w"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 0
        dt_rp.Columns.Add(dc)

        dc = New DataColumn
        dc.ColumnName = "h"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 0
        dt_rp.Columns.Add(dc)


        dc = New DataColumn
        dc.ColumnName = "status"
        dc.DataType = System.Type.GetType("System.Int16")
        dc.DefaultValue = 0
        dt_rp.Columns.Add(dc)
    End Sub
    Public Sub go_pre(ByVal cata As String)
        Dim i As Integer
        Select Case cata
            Case "cut"
                If dt_rp.Rows.Count > 0 Then
                    For i = dt_rp.Rows.Count - 1 To 0 Step -1
                        ' Undo takes the latest applied log row, removes the last row of power.dt
                        ' and flags the log row as undone.
                        If dt_rp.Rows(i)("status") = 0 And power.dt.Rows.Count > 0 Then
                            power.dt.Rows.RemoveAt(power.dt.Rows.Count - 1)
                            dt_rp.Rows(i)("status") = 1
                            Exit Sub
                        End If
                    Next
                End If
            Case ""
        End Select
    End Sub
    Public Function go_next(ByVal Ctl_cut1 As ctl_cut, ByVal cata As String) As Boolean
        Dim i As Integer
        Select Case cata
            Case "cut"
                If dt_rp.Rows.Count > 0 Then
                    For i = 0 To dt_rp.Rows.Count - 1
                        ' Redo takes the earliest undone row and re-adds it through add, shifting
                        ' x and y by the control's _x and _y.
                        If dt_rp.Rows(i)("status") = 1 Then
                            add(Ctl_cut1, dt_rp.Rows(i)("x") + Ctl_cut1._x, dt_rp.Rows(i)("y") + Ctl_cut1._y, dt_rp.Rows(i)("w"), dt_rp.Rows(i)("h"), False, "", "")
                            dt_rp.Rows(i)("status") = 0
                            Exit Function
                        End If
                    Next
                End If
            Case ""
        End Select
    End Function
    Public Sub put_operation(ByVal cata As String, ByVal id As String, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        Dim dr As DataRow
        Dim i As Integer
        For i = dt_rp.Rows.Count - 1 To 0 Step -1
            ' A new operation first deletes every undone row, so those steps can no longer be
            ' redone; looping backward keeps the remaining indexes valid during removal.
            If dt_rp.Rows(i)("status") = 1 Then dt_rp.Rows.RemoveAt(i)
        Next
        dr = dt_rp.NewRow
        dr("cata") = cata
        dr("id") = id
        dr("x") = x
        dr("y") = y
        dr("w") = w
        dr("h") = h
        dr("status") = 0
        dt_rp.Rows.Add(dr)
    End Sub
End Module
#End If
