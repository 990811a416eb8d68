' Editing helpers in the power module work on the shared table dt, whose rows carry x, y and
' select columns for the elements shown in the ctl_cut view. They also work on the selection
' strings flag_select_id and flag_select_index. Keyboard handling and tree-node selection decide
' which rows are selected and where they sit. The save_property_item overloads copy one editor
' control's value into one column of every selected row. Selection strings use a comma-wrapped
' form such as ",0,3,", and both the selecting code and the save overloads depend on it. A lookup
' routine rebuilds text from numeric codes against a character table loaded from a resource file,
' and a helper creates nested directories.
Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports System.Drawing

Imports MultiColumnComboBoxEx
Imports DevComponents.DotNetBar2
Imports DevComponents.DotNetBar2.Controls
Imports DevComponents.DotNetBar2.Rendering
Imports System.Drawing.Drawing2D

Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Imports System.Web.HttpUtility
Imports System.Web

Imports ScintillaNet

Imports guanlian_help.CryptUtil

Partial Module power



    ''' <summary>
    ''' Loads resource.bin as GB2312 text, strips its CRLF line breaks and passes it through
    ''' CryptUtil.ddString, using the result as a character table. oldstr is read as 4-digit,
    ''' 1-based positions into that table, so "00120003" yields the table's 12th character followed
    ''' by its 3rd. Input with any non-digit returns an empty string. The digit string needs a
    ''' length that is a multiple of four.
    ''' </summary>
    Public Function de_str(ByVal oldstr As String) As String
        Dim sr As New StreamReader(Application.StartupPath() & "\resource.bin", Encoding.GetEncoding("GB2312"))
        Dim content As String = sr.ReadToEnd
        ' Line breaks are removed before ddString, so positions count across one continuous run of
        ' characters rather than per line.
        content = content.Replace(ControlChars.CrLf, "")
        content = guanlian_help.CryptUtil.ddString(content)
        Dim contens() As Char = content.ToCharArray
        sr.Close()
        sr.Dispose()

        Dim intValue As Integer
        Dim str_out_content As String = ""
        ' Only all-digit input is decoded; an empty oldstr also fails this pattern and gives "".
        Dim regexObj As New Regex("^[0-9]+$")
        Dim matchResult As Match = regexObj.Match(oldstr)
        If (matchResult.Success) Then
            For i As Integer = 0 To oldstr.Length - 1 Step 4
                intValue = Integer.Parse(oldstr.Substring(i, 4))
                ' Codes are 1-based and the char array is 0-based, hence the minus one; code 0000,
                ' or a code above the table length, throws an index exception.
                str_out_content = str_out_content & contens(intValue - 1)
            Next
        End If

        Return str_out_content
    End Function

    ''' <summary>
    ''' Keyboard entry point for the editing view. Each case acts on the rows of dt whose select
    ''' column is True, or on the ctl_cut view state. Z, Y, A, plus and minus act only when
    ''' e.Control is set, so the same keys without Ctrl do nothing here.
    ''' </summary>
    Public Sub key_deal(ByVal form As Form, ByVal Ctl_cut1 As ctl_cut, ByVal TreeView1 As System.Windows.Forms.TreeView, ByVal e As System.Windows.Forms.KeyEventArgs, ByVal file_name As ToolStripTextBox, ByVal Uc_property1 As uc_property, ByVal TextBox1 As Scintilla)
        Select Case e.KeyCode
            Case Keys.F5
                run(file_name, Uc_property1, TextBox1, TreeView1, Ctl_cut1)

                '------------ 箭头 ↑

            Case Keys.Up
                ' Each arrow key nudges every selected row by one unit. It keeps oldy (or oldx)
                ' equal to the new value and calls update_cut_position for that row after the
                ' columns change.
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("y") = dt.Rows(i)("y") - 1
                        dt.Rows(i)("oldy") = dt.Rows(i)("y")
                        update_cut_position(i)
                    End If
                Next

                '-------------------------- 箭头 ↓

            Case Keys.Down
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("y") = dt.Rows(i)("y") + 1
                        dt.Rows(i)("oldy") = dt.Rows(i)("y")
                        update_cut_position(i)
                    End If
                Next

                '-------------------------- 箭头 →

            Case Keys.Right
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("x") = dt.Rows(i)("x") + 1
                        dt.Rows(i)("oldx") = dt.Rows(i)("x")
                        update_cut_position(i)
                    End If
                Next

                '-------------------------- 箭头 ←

            Case Keys.Left
                For i As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(i)("select") = True Then
                        dt.Rows(i)("x") = dt.Rows(i)("x") - 1
                        dt.Rows(i)("oldx") = dt.Rows(i)("x")
                        update_cut_position(i)
                    End If
                Next

            Case Keys.Delete, Keys.Back
                Dim del_flag = True
                Dim a As Integer
                ' The scan restarts after every deletion, because removing a row shifts later
                ' indexes and changes Rows.Count. The For loop therefore exits at once, and the
                ' outer loop stops only when a full pass finds no selected row.
                Do While del_flag
                    del_flag = False
                    For a = 0 To dt.Rows.Count - 1

                        '删除------------------------------------------------------ 定义的数据
                        If dt.Rows(a)("select") = True Then

                            ' Rows whose is_html_tab is "1" are handed to del_tab_item by id.
                            ' Other rows are removed directly here.
                            If dt.Rows(a)("is_html_tab").ToString = "1" Then
                                del_tab_item(dt.Rows(a)("id"))
                            Else
                                ' The removed row's index is dropped from the selection string
                                ' first, so with a=2 the value ",2,5," becomes ",5,".
                                flag_select_index = flag_select_index.Replace("," & a & ",", ",")
                                dt.Rows.Remove(dt.Rows(a))
                            End If


                            del_flag = True
                            Exit For
                        End If

                    Next
                Loop

                ' After deletion the select-all flag is cleared, and both selection strings return
                ' to the empty "," form.
                If flag_select_all = True Then
                    flag_select_all = False
                End If

                If flag_select_id <> "," Then
                    flag_select_id = ","
                    flag_select_index = ","
                End If

            ' Space switches to "bg_move" mode with a hand cursor, and the picture box is
            ' repainted to reflect it.
            Case Keys.Space
                Ctl_cut1.Cursor = Cursors.Hand
                operation_flag = "bg_move"
                Ctl_cut1.PictureBox1.Refresh()

            Case Keys.A

                ' With none of the five _is_show_cut_* filters on, Ctrl+A selects every row.
                ' Otherwise each active filter selects its matching rows, so several filters
                ' combine as a union. Ids and indexes are appended to the existing strings, so
                ' ",0," plus row 1 becomes ",0,1,".
                If e.Control = True Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        If Ctl_cut1._is_show_cut_bg = False And Ctl_cut1._is_show_cut_img = False And Ctl_cut1._is_show_cut_data_table = False And Ctl_cut1._is_show_cut_control = False And Ctl_cut1._is_show_cut_field = False Then
                            dt.Rows(i)("select") = True
                            flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                            flag_select_index = flag_select_index & i & ","
                        Else

                            ' The image and background filters test the row's is_img and is_bg_out
                            ' columns as Booleans, not as "1" strings.
                            If Ctl_cut1._is_show_cut_img And dt.Rows(i)("is_img") Then
                                dt.Rows(i)("select") = True
                                flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                flag_select_index = flag_select_index & i & ","
                            End If

                            If Ctl_cut1._is_show_cut_bg And dt.Rows(i)("is_bg_out") Then
                                dt.Rows(i)("select") = True
                                flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                flag_select_index = flag_select_index & i & ","
                            End If


                            If Ctl_cut1._is_show_cut_data_table = True And dt.Rows(i)("data_table").ToString <> "" Then
                                dt.Rows(i)("select") = True
                                flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                flag_select_index = flag_select_index & i & ","
                            End If

                            ' The control filter matches a row when any one of its nine is_* type
                            ' columns holds "1".
                            If Ctl_cut1._is_show_cut_control = True And (dt.Rows(i)("is_textbox").ToString = "1" Or dt.Rows(i)("is_textarea").ToString = "1" Or dt.Rows(i)("is_label").ToString = "1" Or dt.Rows(i)("is_combox").ToString = "1" Or dt.Rows(i)("is_radio").ToString = "1" Or dt.Rows(i)("is_data_list").ToString = "1" Or dt.Rows(i)("is_button_img").ToString = "1" Or dt.Rows(i)("is_checkbox").ToString = "1" Or dt.Rows(i)("is_data_repeater").ToString = "1") Then
                                dt.Rows(i)("select") = True
                                flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                flag_select_index = flag_select_index & i & ","
                            End If

                            ' The field filter matches rows that have either a template field
                            ' title or an image field set.
                            If Ctl_cut1._is_show_cut_field = True And (dt.Rows(i)("template_item_field_title").ToString <> "" Or dt.Rows(i)("img_field").ToString <> "") Then
                                dt.Rows(i)("select") = True
                                flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                                flag_select_index = flag_select_index & i & ","
                            End If
                        End If
                    Next


                    ' Afterwards the mode is "select", the select-all flag is raised, and
                    ' flag_select is set to the box-select value.
                    operation_flag = "select"
                    flag_select_all = True
                    flag_select = "框选"
                End If

            Case Keys.ShiftKey
                ' Only the press sets select_shift; this handler never clears it.
                select_shift = True

                '=================================================================

            Case Keys.Z
                ' Ctrl+Z and Ctrl+Y step the repeater backward and forward through the "cut"
                ' history; only the forward step receives the view.
                If e.Control = True Then
                    repeater.go_pre("cut")
                End If

                '---------------------

            Case Keys.Y
                If e.Control = True Then
                    repeater.go_next(Ctl_cut1, "cut")
                End If

                '=================================================================

            Case Keys.Oemplus
                ' Ctrl+plus steps the zoom 2→5→10, then adds 10 up to 100, then adds 100 up to
                ' 1000. At 1000 or above nothing changes. Each change is followed by bl_deal.
                If e.Control = True Then
                    If Ctl_cut1.view_percent = 2 Then
                        Ctl_cut1.view_percent = 5

                        Ctl_cut1.bl_deal()
                    ElseIf Ctl_cut1.view_percent = 5 Then
                        Ctl_cut1.view_percent = 10
                        Ctl_cut1.bl_deal()
                    ElseIf Ctl_cut1.view_percent >= 10 And Ctl_cut1.view_percent < 100 Then
                        Ctl_cut1.view_percent = Ctl_cut1.view_percent + 10
                        Ctl_cut1.bl_deal()
                    ElseIf Ctl_cut1.view_percent >= 100 And Ctl_cut1.view_percent < 1000 Then
                        Ctl_cut1.view_percent = Ctl_cut1.view_percent + 100
                        Ctl_cut1.bl_deal()
                    End If
                End If

                '-------------------------

            Case Keys.OemMinus
                ' Ctrl+minus mirrors the steps. 10 is caught by the earlier branch and drops to 5,
                ' and 100 falls in the minus-10 range and becomes 90. 200 drops by 100 to 100, 5
                ' goes to 2, and 2 stays unchanged.
                If e.Control = True Then
                    If Ctl_cut1.view_percent = 2 Then

                    ElseIf Ctl_cut1.view_percent = 5 Then
                        Ctl_cut1.view_percent = 2
                        Ctl_cut1.bl_deal()
                    ElseIf Ctl_cut1.view_percent = 10 Then
                        Ctl_cut1.view_percent = 5

                        Ctl_cut1.bl_deal()
                    ElseIf Ctl_cut1.view_percent >= 10 And Ctl_cut1.view_percent <= 100 Then
                        Ctl_cut1.view_percent = Ctl_cut1.view_percent - 10
                        Ctl_cut1.bl_deal()
                    ElseIf Ctl_cut1.view_percent <= 1000 Then
                        Ctl_cut1.view_percent = Ctl_cut1.view_percent - 100
                        Ctl_cut1.bl_deal()
                    End If
                End If

        End Select
    End Sub


    ''' <summary>
    ''' Does nothing while node_select_status is False. Otherwise it replaces the current selection
    ''' with the rows whose id text equals the selected node's Tag. Every previous select flag and
    ''' both selection strings are cleared first, so the new selection does not add to the old one.
    ''' </summary>
    Public Sub tree_node_selected(ByVal TreeView1 As System.Windows.Forms.TreeView, ByVal Ctl_cut1 As ctl_cut)
        If node_select_status = False Then Exit Sub

        If TreeView1.SelectedNode Is Nothing = False Then
            flag_select_id = ","
            flag_select_index = ","


            Dim k As Integer

            For k = 0 To dt.Rows.Count - 1 Step 1
                If dt.Rows(k)("select") = True Then
                    dt.Rows(k)("select") = False
                End If
            Next


            For i As Integer = 0 To dt.Rows.Count - 1
                If TreeView1.SelectedNode.Tag.ToString = dt.Rows(i)("id").ToString Then
                    dt.Rows(i)("select") = True
                    ' The view offset becomes 50 minus the row's y, so a row at y=300 sets _y to
                    ' -250.
                    Ctl_cut1._y = -dt.Rows(i)("y") + 50
                    flag_select_id = flag_select_id & dt.Rows(i)("id") & ","
                    flag_select_index = flag_select_index & i & ","
                End If
            Next

            operation_flag = "select"
            flag_select = ""


            ' init_old_position runs after the selection is rebuilt and before the repaint. Focus
            ' then moves to the picture box so keyboard input goes there.
            init_old_position()
            Ctl_cut1.PictureBox1.Refresh()
            Ctl_cut1.PictureBox1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Builds the path one segment at a time and creates any level that is missing. For
    ''' "D:\out\img" it checks "D:\", then "D:\out\", then "D:\out\img\". Exceptions are passed to
    ''' WriteErr with an empty message and are not rethrown.
    ''' </summary>
    Public Sub createDir(ByVal path As String)
        Try
            Dim dirs() As String = path.Split("\"c)


            Dim CurrentDir As String = ""

            For i As Integer = 0 To dirs.Length - 1
                CurrentDir &= dirs(i) & "\"

                If IO.Directory.Exists(CurrentDir) = False Then
                    IO.Directory.CreateDirectory(CurrentDir)
                End If

            Next
        Catch ex As Exception
            WriteErr(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Every overload first returns unless op_field equals field. A caller can pass the name of the
    ''' edited property to many calls, and only the matching call writes. The value then goes into
    ''' column field of each row listed in flag_select_index. Here the editor text is trimmed and
    ''' passed through filterHtml.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As ICSharpCode.TextEditor.TextEditorControl)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.Text.Trim())
        ' Splitting ",0,3," gives "", "0", "3", "". The empty parts are skipped and the others
        ' parsed with CInt, so the bare "," selection writes to no row.
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores the filtered, trimmed control text followed by Text☂Tag♣ for each item. Items A/1 and
    ''' B/2 therefore append "A☂1♣B☂2♣".
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As ListView)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.Text.Trim())
        For Each item As ListViewItem In o.Items
            str_value = str_value & (item.Text & "☂" & item.Tag & "♣")
        Next

        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As RichTextBox)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.Text.Trim())
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' The colour picker's color value is stored after filterHtml.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As uc_select_color)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.color)
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Image and file selectors store their filtered Text without trimming it.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As uc_img_select)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.Text)
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As uc_file_select)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.Text)
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Joins each item's display text with a trailing "|", so items a and b give "a|b|". These
    ''' values skip filterHtml, and an empty list stores "".
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As ListBox)
        If op_field <> field Then Exit Sub

        Dim str_value As String = ""
        For Each item As Object In o.Items
            str_value = str_value & o.GetItemText(item) & "|"
        Next

        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As TextBox)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.Text.Trim())
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As uc_code_editor)
        If op_field <> field Then Exit Sub

        Dim str_value As String = filterHtml(o.Text.Trim())
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' With isBoolean set, the stored value is CStr(True) or CStr(False), which is "True" or
    ''' "False". Otherwise it is "1" or "0", the form the is_* columns are compared against
    ''' elsewhere in this module.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As CheckBox, ByVal isBoolean As Boolean)
        If op_field <> field Then Exit Sub

        Dim str_value As String
        If isBoolean Then
            If o.Checked Then
                str_value = CStr(True)
            Else
                str_value = CStr(False)
            End If
        ElseIf o.Checked Then
            str_value = "1"
        Else
            str_value = "0"
        End If

        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' A radio button always stores "1" when checked and "0" when not.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As RadioButton)
        If op_field <> field Then Exit Sub

        Dim str_value As String
        If o.Checked Then
            str_value = "1"
        Else
            str_value = "0"
        End If

        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores the Boolean value itself rather than a string, matching columns such as select that
    ''' are compared with True.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal bool_value As Boolean)
        If op_field <> field Then Exit Sub

        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = bool_value
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the given string unchanged, with no trimming or filterHtml.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal value As String)
        If op_field <> field Then Exit Sub

        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = value
            End If
        Next
    End Sub

    ''' <summary>
    ''' The Decimal is converted with CStr, so its text follows the current culture's number format.
    ''' </summary>
    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As NumericUpDown)
        If op_field <> field Then Exit Sub

        Dim str_value As String = CStr(o.Value)
        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

    Public Sub save_property_item(ByVal op_field As String, ByVal field As String, ByVal o As ComboBox)
        If op_field <> field Then Exit Sub

        Dim str_value As String = o.Text
        ' The "-Select-" placeholder is saved as an empty value; any other text is stored as
        ' shown, without filterHtml.
        If str_value = "-Select-" Then
            str_value = ""
        End If

        Dim arr_index() As String = flag_select_index.Split(","c)
        Dim row_index As Integer
        For i As Integer = 0 To arr_index.Length - 1
            If arr_index(i) <> "" Then
                row_index = CInt(arr_index(i))
                dt.Rows(row_index)(field) = str_value
            End If
        Next
    End Sub

End Module
