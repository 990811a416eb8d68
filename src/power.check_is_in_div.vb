' Hit-tests a screen point against the layout rows in the shared table dt and reports whether it
' falls inside any visible one. It builds a row filter from module state (the level flags, the
' percent scale and dt) and the cut's tab and type options, then asks GetDataTableFromDataTable
' for matching rows. Only whether any row matches is returned.
Imports System.Web
Imports System.Security.Cryptography
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Reflection
Imports DevExpress.XtraTreeList
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Data

Partial Public Module power

    ''' <summary>
    ''' The point m is in screen pixels; the row coordinates x, y, w and h are compared after m is
    ''' divided by percent.
    ''' </summary>
    Public Function check_is_in_div(ByVal cut As ctl_cut, ByVal m As Point) As Boolean

        Dim dtn As DataTable = Nothing
        Dim dtgv_view As String
        Dim str As String = ""
        If cut._is_show_tab_item Then
            ' Tab-item cuts match only rows of the same tab parent and caption. Doubling single
            ' quotes keeps names such as O'Neil (sent as O''Neil) from ending the filter literal
            ' early.
            str = " and is_html_tab_item='1' and is_html_tab_item_father='" & CStr(cut._is_html_tab_item_father).Replace("'", "''") & "' and is_html_tab_item_caption='" & CStr(cut._is_html_tab_item_caption).Replace("'", "''") & "'"
        Else
            ' A cut that is not a tab item matches only rows that are not tab items.
            str = " and is_html_tab_item<>'1'"

        End If
        ' Collects the enabled level numbers for the "level in (...)" clause, for example "1,3,"
        ' when only level1 and level3 are set.
        dtgv_view = ""
        If level1 Then
            dtgv_view &= "1,"
        End If
        If level2 Then
            dtgv_view &= "2,"
        End If
        If level3 Then
            dtgv_view &= "3,"
        End If
        If level4 Then
            dtgv_view &= "4,"
        End If
        If level5 Then
            dtgv_view &= "5,"
        End If
        If level6 Then
            dtgv_view &= "6,"
        End If
        If level7 Then
            dtgv_view &= "7,"
        End If
        If level8 Then
            dtgv_view &= "8,"
        End If
        If level9 Then
            dtgv_view &= "9,"
        End If
        If level9 Then
            dtgv_view &= "10,"
        End If
        If level9 Then
            dtgv_view &= "11,"
        End If
        If level9 Then
            dtgv_view &= "12,"
        End If
        If level9 Then
            dtgv_view &= "13,"
        End If
        If level9 Then
            dtgv_view &= "14,"
        End If
        If level9 Then
            dtgv_view &= "15,"
        End If
        If level9 Then
            dtgv_view &= "16,"
        End If
        ' Dialog cuts ignore the type options and accept any visible row under the point.
        If cut.is_dlg Then
            ' The bounds are strict: with percent = 2 and m.X = 200, the scaled x is 100, so a row
            ' with x = 80 and w = 40 matches (80 < 100 < 120), but a row with x = 100 does not.
            dtn = GetDataTableFromDataTable(1, dt, "x<" & m.X / percent & " and x+w>" & m.X / percent & " and y<" & m.Y / percent & " and y+h>" & m.Y / percent & " and level in (" & dtgv_view & ") and cut_is_show='1' and design_is_visible = '1'" & str, "area asc")
        ElseIf Not cut._is_show_cut_bg And Not cut._is_show_cut_img And Not cut._is_show_cut_data_table And Not cut._is_show_cut_control And Not cut._is_show_cut_field Then
            dtn = GetDataTableFromDataTable(1, dt, "x<" & m.X / percent & " and x+w>" & m.X / percent & " and y<" & m.Y / percent & " and y+h>" & m.Y / percent & " and level in (" & dtgv_view & ") and cut_is_show='1' and design_is_visible = '1'" & str, "area asc")
        Else
            ' Each enabled filter is tried in turn (image, background, data table, control,
            ' field) until one finds a row, so a row matching any enabled filter counts.
            If cut._is_show_cut_img Then
                dtn = GetDataTableFromDataTable(1, dt, "x<" & m.X / percent & " and x+w>" & m.X / percent & " and y<" & m.Y / percent & " and y+h>" & m.Y / percent & " and level in (" & dtgv_view & ") and cut_is_show='1' and design_is_visible = '1' and is_img=true" & str, "area asc")
            End If
            ' Each later query runs only while the earlier enabled ones found nothing, so the
            ' first type that matches decides the result.
            If cut._is_show_cut_bg AndAlso (dtn Is Nothing OrElse dtn.Rows.Count = 0) Then
                dtn = GetDataTableFromDataTable(1, dt, "x<" & m.X / percent & " and x+w>" & m.X / percent & " and y<" & m.Y / percent & " and y+h>" & m.Y / percent & " and level in (" & dtgv_view & ") and cut_is_show='1' and design_is_visible = '1' and is_bg_out=true" & str, "area asc")
            End If
            If cut._is_show_cut_data_table AndAlso (dtn Is Nothing OrElse dtn.Rows.Count = 0) Then
                dtn = GetDataTableFromDataTable(1, dt, "x<" & m.X / percent & " and x+w>" & m.X / percent & " and y<" & m.Y / percent & " and y+h>" & m.Y / percent & " and level in (" & dtgv_view & ") and cut_is_show='1' and design_is_visible = '1' and data_table<>''" & str, "area asc")
            End If
            If cut._is_show_cut_control AndAlso (dtn Is Nothing OrElse dtn.Rows.Count = 0) Then
                ' Counts a row as a control when any of the listed input or display flags is '1'.
                dtn = GetDataTableFromDataTable(1, dt, "x<" & m.X / percent & " and x+w>" & m.X / percent & " and y<" & m.Y / percent & " and y+h>" & m.Y / percent & " and level in (" & dtgv_view & ") and cut_is_show='1' and design_is_visible = '1'  and (is_textbox = '1' Or is_textarea = '1' Or is_label = '1' Or is_combox = '1' Or is_radio = '1' Or is_data_list = '1' Or is_button_img = '1' Or is_checkbox = '1' Or is_data_repeater = '1' Or is_password = '1')" & str, "area asc")
            End If
            If cut._is_show_cut_field AndAlso (dtn Is Nothing OrElse dtn.Rows.Count = 0) Then
                ' Counts a row as a field when it has a non-empty template field title or image
                ' field.
                dtn = GetDataTableFromDataTable(1, dt, "x<" & m.X / percent & " and x+w>" & m.X / percent & " and y<" & m.Y / percent & " and y+h>" & m.Y / percent & " and level in (" & dtgv_view & ") and cut_is_show='1' and design_is_visible = '1'  and (template_item_field_title <> '' or img_field<>'')" & str, "area asc")
            End If
        End If

        ' Only whether a row exists matters here, so the "area asc" ordering has no effect on the
        ' result.
        If dtn.Rows.Count > 0 Then
            Return True
        End If
        Return False
    End Function


End Module
