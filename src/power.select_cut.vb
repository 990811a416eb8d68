' Hit-tests a clicked point against rectangles stored as rows of dt (columns x, y, w, h scaled by
' power.percent) and picks the smallest containing row, either reporting it for a dialog or
' toggling its "select" column. Selection is mirrored in two comma-wrapped strings, flag_select_id
' and flag_select_index, which always begin with "," so that a ",value," search or replace finds
' whole entries. select_cut, select_down, is_more_cut and shift_select_index all read or rewrite
' those shared lists, so they must stay in step with the "select" column. The remaining helpers
' pick ComboBox items by value, count characters, and colour keyword matches in a RichTextBox.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Web
Imports System.Web.HttpServerUtility
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Module power
    ''' <summary>
    ''' Returns "id,name" of the hit row when is_dlg is set and leaves selection alone; otherwise it
    ''' toggles the hit row's selection, updates the shared lists and returns that row's name, or ""
    ''' when nothing ends up selected by the click.
    ''' </summary>
    Public Function select_cut(ByVal cut As ctl_cut, ByVal m As Point, ByVal is_dlg As Boolean) As String
        Dim str_tab As String = ""
        ' When the cut is shown as a tab item, every query below is narrowed to rows of that tab;
        ' the caption's single quotes are doubled so the caption stays one literal inside the
        ' filter expression.
        If cut._is_show_tab_item = True Then
            str_tab = " and is_html_tab_item='1' and is_html_tab_item_father='" & cut._is_html_tab_item_father & "' and is_html_tab_item_caption='" & cut._is_html_tab_item_caption.Replace("'", "''") & "'"
        End If
        ' Area is recomputed for every row on each call so the "area asc" sort below reflects the
        ' current sizes; for example a row with w=40 and h=25 gets area 1000.
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("area") = dt.Rows(i)("w") * dt.Rows(i)("h")
        Next
        ' Dialog path: only looks up the innermost row under the point and never changes the
        ' "select" column or the shared lists.
        If is_dlg Then
            Dim id As String = ""
            Dim name As String = ""
            Dim level_string As String = ""
            ' Each enabled level flag appends its number and a comma, so with only level1 and
            ' level3 set the list becomes "1,3,".
            If level1 = True Then
                level_string = level_string & "1" & ","
            End If
            If level2 = True Then
                level_string = level_string & "2" & ","
            End If
            If level3 = True Then
                level_string = level_string & "3" & ","
            End If
            If level4 = True Then
                level_string = level_string & "4" & ","
            End If
            If level5 = True Then
                level_string = level_string & "5" & ","
            End If
            If level6 = True Then
                level_string = level_string & "6" & ","
            End If
            If level7 = True Then
                level_string = level_string & "7" & ","
            End If
            If level8 = True Then
                level_string = level_string & "8" & ","
            End If
            If level9 = True Then
                level_string = level_string & "9" & ","
            End If
            If level9 = True Then
                level_string = level_string & "10" & ","
            End If
            If level9 = True Then
                level_string = level_string & "11" & ","
            End If
            If level9 = True Then
                level_string = level_string & "12" & ","
            End If
            If level9 = True Then
                level_string = level_string & "13" & ","
            End If
            If level9 = True Then
                level_string = level_string & "14" & ","
            End If
            If level9 = True Then
                level_string = level_string & "15" & ","
            End If
            If level9 = True Then
                level_string = level_string & "16" & ","
            End If
            ' The point is divided by power.percent and compared with strict inequalities, so a
            ' point exactly on an edge is outside; for m=(200,100) and percent 2 the test point is
            ' (100,50), and a row with x=90, w=20 passes because 90<100 and 110>100. Sorting by
            ' area ascending puts the smallest enclosing rectangle in row 0.
            Dim dt1 As DataTable = GetDataTableFromDataTable(1, power.dt, "x<" & m.X / power.percent & " and x+w>" & m.X / power.percent & " and y<" & m.Y / power.percent & " and y+h>" & m.Y / power.percent & " and level in (" & level_string & ") and cut_is_show='1' and design_is_visible = '1'" & str_tab, "area asc")
            If dt1.Rows.Count > 0 Then
                ' Only the first, smallest match is reported; if no row encloses the point the
                ' empty string is returned.
                id = dt1.Rows(0)("id") & "," & dt1.Rows(0)("name")
            End If
            Return id
        Else
            ' Click path: finds the row under the point and toggles its selection, honouring
            ' select_shift for multi-select.
            Dim dt1 As DataTable
            Dim name As String = ""
            Dim level_string As String = ""
            If level1 = True Then
                level_string = level_string & "1" & ","
            End If
            If level2 = True Then
                level_string = level_string & "2" & ","
            End If
            If level3 = True Then
                level_string = level_string & "3" & ","
            End If
            If level4 = True Then
                level_string = level_string & "4" & ","
            End If
            If level5 = True Then
                level_string = level_string & "5" & ","
            End If
            If level6 = True Then
                level_string = level_string & "6" & ","
            End If
            If level7 = True Then
                level_string = level_string & "7" & ","
            End If
            If level8 = True Then
                level_string = level_string & "8" & ","
            End If
            If level9 = True Then
                level_string = level_string & "9" & ","
            End If
            If level9 = True Then
                level_string = level_string & "0"
            End If
            If level9 = True Then
                level_string = level_string & "10" & ","
            End If
            If level9 = True Then
                level_string = level_string & "11" & ","
            End If
            If level9 = True Then
                level_string = level_string & "12" & ","
            End If
            If level9 = True Then
                level_string = level_string & "13" & ","
            End If
            If level9 = True Then
                level_string = level_string & "14" & ","
            End If
            If level9 = True Then
                level_string = level_string & "15" & ","
            End If
            If level9 = True Then
                level_string = level_string & "16" & ","
            End If
            If level9 = True Then
                level_string = level_string & "17" & ","
            End If
            If level9 = True Then
                level_string = level_string & "18" & ","
            End If
            If level9 = True Then
                level_string = level_string & "19" & ","
            End If
            If level9 = True Then
                level_string = level_string & "20" & ","
            End If
            If level9 = True Then
                level_string = level_string & "21" & ","
            End If
            If level9 = True Then
                level_string = level_string & "22" & ","
            End If
            If level9 = True Then
                level_string = level_string & "23" & ","
            End If
            If level9 = True Then
                level_string = level_string & "24" & ","
            End If
            If level9 = True Then
                level_string = level_string & "25" & ","
            End If
            If level9 = True Then
                level_string = level_string & "26" & ","
            End If
            If level9 = True Then
                level_string = level_string & "27" & ","
            End If
            If level9 = True Then
                level_string = level_string & "28" & ","
            End If
            If level9 = True Then
                level_string = level_string & "29" & ","
            End If
            If level9 = True Then
                level_string = level_string & "30" & ","
            End If
            If level9 = True Then
                level_string = level_string & "31" & ","
            End If
            If level9 = True Then
                level_string = level_string & "32" & ","
            End If
            If level9 = True Then
                level_string = level_string & "33" & ","
            End If
            If level9 = True Then
                level_string = level_string & "34" & ","
            End If
            If level9 = True Then
                level_string = level_string & "35" & ","
            End If
            If level9 = True Then
                level_string = level_string & "36" & ","
            End If
            If level9 = True Then
                level_string = level_string & "37" & ","
            End If
            If level9 = True Then
                level_string = level_string & "38" & ","
            End If
            If level9 = True Then
                level_string = level_string & "39" & ","
            End If
            If level9 = True Then
                level_string = level_string & "40" & ","
            End If
            If level9 = True Then
                level_string = level_string & "41" & ","
            End If
            If level9 = True Then
                level_string = level_string & "42" & ","
            End If
            If level9 = True Then
                level_string = level_string & "43" & ","
            End If
            If level9 = True Then
                level_string = level_string & "44" & ","
            End If
            If level9 = True Then
                level_string = level_string & "45" & ","
            End If
            If level9 = True Then
                level_string = level_string & "46" & ","
            End If
            If level9 = True Then
                level_string = level_string & "47" & ","
            End If
            If level9 = True Then
                level_string = level_string & "48" & ","
            End If
            If level9 = True Then
                level_string = level_string & "49" & ","
            End If
            If level9 = True Then
                level_string = level_string & "50"
            End If
            ' With no category flag set on the cut, any visible row under the point can be hit;
            ' otherwise each enabled category runs its own query.
            If cut._is_show_cut_bg = False And cut._is_show_cut_img = False And cut._is_show_cut_data_table = False And cut._is_show_cut_control = False And cut._is_show_cut_field = False Then
                dt1 = GetDataTableFromDataTable(10, power.dt, "x<" & m.X / power.percent & " and x+w>" & m.X / power.percent & " and y<" & m.Y / power.percent & " and y+h>" & m.Y / power.percent & " and level in (" & level_string & ") and cut_is_show='1' and design_is_visible = '1'" & str_tab, "area asc")
            Else
                ' These queries run in sequence and each assigns dt1, so when several categories
                ' are enabled the last enabled one in the order image, background, data table,
                ' control, field decides the hit.
                If cut._is_show_cut_img = True Then
                    dt1 = GetDataTableFromDataTable(1, power.dt, "x<" & m.X / power.percent & " and x+w>" & m.X / power.percent & " and y<" & m.Y / power.percent & " and y+h>" & m.Y / power.percent & " and level in (" & level_string & ") and cut_is_show='1' and design_is_visible = '1' and is_img=true" & str_tab, "area asc")
                End If
                If cut._is_show_cut_bg = True Then
                    dt1 = GetDataTableFromDataTable(1, power.dt, "x<" & m.X / power.percent & " and x+w>" & m.X / power.percent & " and y<" & m.Y / power.percent & " and y+h>" & m.Y / power.percent & " and level in (" & level_string & ") and cut_is_show='1' and design_is_visible = '1' and is_bg_out=true" & str_tab, "area asc")
                End If
                If cut._is_show_cut_data_table = True Then
                    dt1 = GetDataTableFromDataTable(1, power.dt, "x<" & m.X / power.percent & " and x+w>" & m.X / power.percent & " and y<" & m.Y / power.percent & " and y+h>" & m.Y / power.percent & " and level in (" & level_string & ") and cut_is_show='1' and design_is_visible = '1' and data_table<>''" & str_tab, "area asc")
                End If
                If cut._is_show_cut_control = True Then
                    dt1 = GetDataTableFromDataTable(1, power.dt, "x<" & m.X / power.percent & " and x+w>" & m.X / power.percent & " and y<" & m.Y / power.percent & " and y+h>" & m.Y / power.percent & " and level in (" & level_string & ") and cut_is_show='1' and design_is_visible = '1'  and (is_textbox = '1' Or is_textarea = '1' Or is_label = '1' Or is_combox = '1' Or is_radio = '1' Or is_data_list = '1' Or is_button_img = '1' Or is_checkbox = '1' Or is_data_repeater = '1' Or is_password = '1')" & str_tab, "area asc")
                End If
                If cut._is_show_cut_field = True Then
                    dt1 = GetDataTableFromDataTable(1, power.dt, "x<" & m.X / power.percent & " and x+w>" & m.X / power.percent & " and y<" & m.Y / power.percent & " and y+h>" & m.Y / power.percent & " and level in (" & level_string & ") and cut_is_show='1' and design_is_visible = '1'  and (template_item_field_title <> '' or img_field<>'')" & str_tab, "area asc")
                End If
            End If
            ' Only the first row of dt1, the smallest enclosing rectangle, takes part in the
            ' toggle below.
            If dt1.Rows.Count > 0 Then
                flag_select_all = False
                ' Without shift, the whole selection is cleared and both lists are reset to the
                ' bare leading comma before the hit row is toggled.
                If select_shift = False Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        dt.Rows(i)("select") = False
                    Next
                    flag_select_id = ","
                    flag_select_index = ","
                End If
                ' Walks every row so the matched row can be toggled and, without shift, all others
                ' deselected; i is the row's position, which is what flag_select_index records.
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("id") = dt1.Rows(0)("id") Then
                        ' Plain toggle: an unselected row is added to both lists and its name
                        ' kept; a selected row is removed by replacing ",id," with ",", so ",3,7,"
                        ' minus id 7 becomes ",3,".
                        If cut._is_show_cut_bg = False And cut._is_show_cut_img = False And cut._is_show_cut_data_table = False And cut._is_show_cut_control = False And cut._is_show_cut_field = False Then
                            If dt.Rows(i)("select") = False Then
                                dt.Rows(i)("select") = True
                                flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                flag_select_index = flag_select_index & i & ","
                                name = dt.Rows(i)("name")
                            Else
                                dt.Rows(i)("select") = False
                                flag_select_id = flag_select_id.Replace("," & dt.Rows(i)("id") & ",", ",")
                                flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                                name = ""
                            End If
                        Else
                            ' In category mode the row must also carry that category's attribute
                            ' before it is toggled, matching the filter used to find it.
                            If cut._is_show_cut_img And dt.Rows(i)("is_img") Then
                                If dt.Rows(i)("select") = False Then
                                    dt.Rows(i)("select") = True
                                    flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                    flag_select_index = flag_select_index & i & ","
                                    name = dt.Rows(i)("name")
                                Else
                                    dt.Rows(i)("select") = False
                                    flag_select_id = flag_select_id.Replace("," & dt.Rows(i)("id") & ",", ",")
                                    flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                                    name = ""
                                End If
                            End If
                            If cut._is_show_cut_bg And dt.Rows(i)("is_bg_out") Then
                                If dt.Rows(i)("select") = False Then
                                    dt.Rows(i)("select") = True
                                    flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                    flag_select_index = flag_select_index & i & ","
                                    name = dt.Rows(i)("name")
                                Else
                                    dt.Rows(i)("select") = False
                                    flag_select_id = flag_select_id.Replace("," & dt.Rows(i)("id") & ",", ",")
                                    flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                                    name = ""
                                End If
                            End If
                            If cut._is_show_cut_data_table = True And dt.Rows(i)("data_table").ToString <> "" Then
                                If dt.Rows(i)("select") = False Then
                                    dt.Rows(i)("select") = True
                                    flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                    flag_select_index = flag_select_index & i & ","
                                    name = dt.Rows(i)("name")
                                Else
                                    dt.Rows(i)("select") = False
                                    flag_select_id = flag_select_id.Replace("," & dt.Rows(i)("id") & ",", ",")
                                    flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                                    name = ""
                                End If
                            End If
                            If cut._is_show_cut_control = True And (dt.Rows(i)("is_textbox").ToString = "1" Or dt.Rows(i)("is_textarea").ToString = "1" Or dt.Rows(i)("is_label").ToString = "1" Or dt.Rows(i)("is_combox").ToString = "1" Or dt.Rows(i)("is_radio").ToString = "1" Or dt.Rows(i)("is_data_list").ToString = "1" Or dt.Rows(i)("is_button_img").ToString = "1" Or dt.Rows(i)("is_checkbox").ToString = "1" Or dt.Rows(i)("is_data_repeater").ToString = "1" Or dt.Rows(i)("is_password").ToString = "1") Then
                                If dt.Rows(i)("select") = False Then
                                    dt.Rows(i)("select") = True
                                    flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                    flag_select_index = flag_select_index & i & ","
                                    name = dt.Rows(i)("name")
                                Else
                                    dt.Rows(i)("select") = False
                                    flag_select_id = flag_select_id.Replace("," & dt.Rows(i)("id") & ",", ",")
                                    flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                                    name = ""
                                End If
                            End If
                        End If
                        ' This check sits outside the category Else, but it only acts when the
                        ' field category is enabled, which also means the plain toggle above did
                        ' not run.
                        If cut._is_show_cut_field = True And (dt.Rows(i)("template_item_field_title").ToString <> "" Or dt.Rows(i)("img_field").ToString <> "") Then
                            If dt.Rows(i)("select") = False Then
                                dt.Rows(i)("select") = True
                                flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                flag_select_index = flag_select_index & i & ","
                                name = dt.Rows(i)("name")
                            Else
                                dt.Rows(i)("select") = False
                                flag_select_id = flag_select_id.Replace("," & dt.Rows(i)("id") & ",", ",")
                                flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                                name = ""
                            End If
                        End If
                    Else
                        ' With shift held, rows other than the hit keep their selection, so each
                        ' click adds to or removes from the current set.
                        If select_shift = False Then
                            dt.Rows(i)("select") = False
                            flag_select_id = flag_select_id.Replace("," & dt.Rows(i)("id") & ",", ",")
                            flag_select_index = flag_select_index.Replace("," & i & ",", ",")
                            name = ""
                        End If
                    End If
                Next
            Else
                ' A click on empty space sets flag_select to this marker and deselects every row;
                ' flag_select_id and flag_select_index are left as they were.
                flag_select = "框选"
                For i As Integer = 0 To dt.Rows.Count - 1
                    dt.Rows(i)("select") = False
                Next
            End If
            ' Holds the name from the last toggle on the hit row, or "" when it was toggled off,
            ' not matched by a category check, or nothing was hit.
            Return name
        End If
    End Function

    ''' <summary>
    ''' Selects every row whose rootid contains ",id,", for example a rootid of ",1,4,9," when id is
    ''' "4"; rows already in flag_select_id are not appended again, so the lists gain no duplicates.
    ''' </summary>
    Sub select_down(ByVal id As String)
        For j1 As Integer = 0 To power.dt.Rows.Count - 1
            If power.dt.Rows(j1)("rootid").ToString.IndexOf("," & id & ",") <> -1 Then
                power.dt.Rows(j1)("select") = True
                If power.flag_select_id.IndexOf("," & power.dt.Rows(j1)("id") & ",") = -1 Then
                    power.flag_select_id = power.flag_select_id & power.dt.Rows(j1)("id") & ","
                    power.flag_select_index = power.flag_select_index & j1 & ","
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Counts commas in flag_select_id: the bare "," gives 1 and returns False, while ",3," gives 2
    ''' and ",3,7," gives 3, both returning True.
    ''' </summary>
    Function is_more_cut() As Boolean
        Dim flag As Boolean = False
        If power.get_string_char_num(power.flag_select_id, ",") > 1 Then
            flag = True
        End If
        Return flag
    End Function
    ''' <summary>
    ''' Selects the first item equal to value and stops; when no item matches, the current selection
    ''' is left unchanged.
    ''' </summary>
    Sub setCombox(ByVal cbx As ComboBox, ByVal value As String)
        For i As Integer = 0 To cbx.Items.Count - 1
            If cbx.Items(i) = value Then
                cbx.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' For data-bound items, reads the ValueMember field of each item; an empty value first selects
    ''' item 0, and items whose field is DBNull are skipped so they are never compared with value.
    ''' </summary>
    Sub setCombox(ByVal cbx As ComboBox, ByVal ValueMember As String, ByVal value As String)
        ' If a non-empty value matches nothing, SelectedIndex keeps whatever it was before the
        ' call.
        If cbx.Items.Count > 0 And value = "" Then
            cbx.SelectedIndex = 0
        End If
        For i As Integer = 0 To cbx.Items.Count - 1
            If IsDBNull(cbx.Items(i)(ValueMember)) = False Then
                If cbx.Items(i)(ValueMember) = value Then
                    cbx.SelectedIndex = i
                    Exit For
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Counts occurrences of flag in instr; Nothing yields 0, and "a,b,c" with "," yields 2.
    ''' </summary>
    Function get_string_char_num(ByVal instr As String, ByVal flag As Char) As Integer
        Dim num As Integer = 0
        If instr IsNot Nothing Then
            Dim c() As Char = instr.ToCharArray
            For i As Integer = 0 To c.Length - 1
                If c(i) = flag Then
                    num += 1
                End If
            Next
        End If
        Return num
    End Function
    ''' <summary>  
    ''' 关键词变色(按行)  
    ''' </summary>  
    ''' <param name="str1">关键字</param>  
    ''' <param name="color">颜色</param>  
    Public Sub SeekColorRow(ByVal str1 As String, ByVal color As Color, ByVal code As RichTextBox)
        ' Colours from each keyword match up to the next carriage return or line feed, since Find
        ' with a character array returns the first character from that set at or after the start.
        Dim index As Integer = 0
        Dim index2 As Integer = 0
        Try
            Dim s1 As Char() = str1.ToCharArray()
            Dim sline As Char() = vbCrLf.ToCharArray()
            index = code.Find(str1, RichTextBoxFinds.None)
            If index <> -1 Then
                index2 = code.Find(sline, index)
            End If
            ' Stops as soon as either search fails, so a match with no line break after it is left
            ' uncoloured; the next keyword search starts at the line break just found.
            While index <> -1 And index2 <> -1 And index2 > index
                code.SelectionStart = index
                code.SelectionLength = index2 - index
                code.SelectionColor = color
                ' Searching from index2 means a second match on the same coloured line is skipped,
                ' because that span has already been coloured.
                index = code.Find(str1, index2, RichTextBoxFinds.None)
                If index = -1 Or index < 0 Then
                    Exit While
                End If
                index2 = code.Find(sline, index)
            End While
        Catch ex As Exception
            ' Any failure, such as a Nothing keyword making ToCharArray throw, is shown in a
            ' message box instead of being passed to the caller.
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>  
    ''' 关键字变色(按单词)  
    ''' </summary>  
    ''' <param name="str1">关键字</param>  
    ''' <param name="color">变色</param>  
    Public Sub SeekColorWord(ByVal str1 As String, ByVal color As Color, ByVal code As RichTextBox)
        ' Colours every match of the keyword by selecting it and setting SelectionColor, which
        ' leaves the last match selected when the loop ends.
        Dim index As Integer = 0
        Try
            Dim s1 As Char() = str1.ToCharArray()
            index = code.Find(str1, RichTextBoxFinds.None)
            While index >= 0
                code.SelectionStart = index
                code.SelectionLength = str1.Length
                code.SelectionColor = color
                ' The next search resumes after the end of the current match, so overlapping
                ' matches are skipped: "aa" in "aaa" is coloured only at position 0.
                index = code.Find(str1, index + str1.Length, RichTextBoxFinds.None)
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Drops the removed index from a comma list of row indices and moves the later indices down
    ''' by one, so they still point at the same rows.
    ''' </summary>
    Public Function shift_select_index(ByVal list As String, ByVal removed As Integer) As String
        ' Example: ",2,5,7," with removed 5 keeps the leading comma, keeps 2, drops 5 and lowers 7
        ' to 6, giving ",2,6,".
        Dim result As String = ""
        If list.StartsWith(",") Then result = ","
        ' Splitting on commas yields empty pieces at both ends of a comma-wrapped list; those and
        ' any non-numeric pieces are dropped rather than copied.
        For Each s As String In list.Split(CChar(","))
            Dim n As Integer
            If s = "" OrElse Not Integer.TryParse(s, n) OrElse n = removed Then Continue For
            ' Only indices above the removed one move down, because the rows before it keep their
            ' positions.
            If n > removed Then n -= 1
            result &= n & ","
        Next
        Return result
    End Function
End Module
