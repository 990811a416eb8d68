' Builds the source text of a Windows Forms list-and-search form by walking the rows of the
' class's dt table, where each row describes one field, and pasting generated code fragments into
' a template file. Rows flagged dataListShow become read-only DataGrid text columns. Rows flagged
' seekby become search controls (combo boxes, text boxes or paired date selectors), each with its
' label, layout, change handler and the SQL condition text it appends to tj. The three search
' loops share one layout cursor, so combo boxes are placed first, then text boxes, then date
' ranges. The template is read, and each placeholder replaced, only after every fragment is built.
Imports System.Management
Imports System.IO
Imports System.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports ImageQuantization
Imports Microsoft.Win32

Partial Public Class clsVbnet
    ''' <summary>
    ''' Returns the finished form source as one string; nothing is written to disk here. file_name
    ''' and edit_file_name are used only to fill the {文件名} and {编辑文件名} placeholders. Every fragment
    ''' comes from dt's current rows, so dt must already hold them with columns such as Field,
    ''' caption, seekby, dataListShow, EditType, Type, isDialog and the combox and dialog columns.
    ''' The flag columns are compared with True, so they need values that can be compared that way.
    ''' </summary>
    Function createDatagrid_More_Query(ByVal file_name As String, ByVal edit_file_name As String) As String
        '列声明
        Dim field_var, field_create, field_property, field_add As String
        ' The four column fragments start empty because the loop below only ever appends to them.
        field_var = ""
        field_create = ""
        field_property = ""
        field_add = ""
        '如果数据行不是空，则执行
        Dim i, iStart As Integer
        iStart = 0
        ' This is the grid column pass. It makes one DataGridTextBoxColumn for each row whose
        ' dataListShow is True, in table row order, which is also the order the columns are listed
        ' in field_add.
        For i = iStart To dt.Rows.Count - 1
            If dt.Rows(i).Item("dataListShow") = True Then
                field_var += "    Friend WithEvents dgc_" & dt.Rows(i).Item("Field") & " As System.Windows.Forms.DataGridTextBoxColumn" & vbCrLf
                field_create += "        Me.dgc_" & dt.Rows(i).Item("Field") & " = New System.Windows.Forms.DataGridTextBoxColumn" & vbCrLf
                field_property += "        '" + vbCrLf
                field_property += "        'dgc_" & dt.Rows(i).Item("Field") & vbCrLf
                field_property += "        '" + vbCrLf
                field_property += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".Format = """"" & vbCrLf
                field_property += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".FormatInfo = Nothing" & vbCrLf
                ' HeaderText comes from caption and MappingName from Field, so the generated
                ' column binds to the data column named Field and shows the caption as its
                ' heading. Every column gets width 75 and is read-only.
                field_property += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".HeaderText = """ & dt.Rows(i).Item("caption") & """" & vbCrLf
                field_property += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".MappingName = """ & dt.Rows(i).Item("Field") & """" & vbCrLf
                field_property += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".ReadOnly = True" & vbCrLf
                field_property += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".Width = 75" & vbCrLf
                field_property += "        Me.dgc_" & dt.Rows(i).Item("Field") & ".NullText = """""
                ' Each name is followed by a comma so the names join into one list, and the
                ' trailing comma is trimmed after the loop. For example, fields a and b give
                ' "Me.dgc_a,Me.dgc_b,", which becomes "Me.dgc_a,Me.dgc_b".
                field_add += "Me.dgc_" & dt.Rows(i).Item("Field") & ","
            End If
        Next
        ' If no row has dataListShow set, field_add is empty and is left as it is, so the
        ' template gets no grid columns.
        If field_add.Length > 0 Then field_add = field_add.Substring(0, field_add.Length - 1)

        ' These accumulators are shared by the combo box, text box and date loops below. Each loop
        ' appends to the same declaration, creation, Panel1 add and property text, and
        ' seek_two_control_event collects the handlers from all three.
        Dim edit_control_add, seek_control_var, seek_control_create, seek_control_property, seek_control_combox_initdata, seek_two_control_event As String
        Dim edit_control_left, edit_control_top As Integer
        Dim combox_condition, textbox_condition, date_condition As String
        seek_two_control_event = ""
        seek_control_var = ""
        seek_control_create = ""
        edit_control_add = ""
        seek_control_property = ""
        combox_condition = ""
        seek_control_combox_initdata = ""
        ' This is the layout cursor for search controls on Panel1, starting at (10, 30). Each
        ' label advances it by 100 and each input by 160; whenever left passes 700 it goes back to
        ' 10 and top moves down 30. For example, two combo rows give label (10,30), combo
        ' (110,30), label (270,30) and combo (370,30), and the next label starts at 530.
        edit_control_left = 10
        edit_control_top = 30
        '如果数据行不是空，则执行
        For i = 0 To dt.Rows.Count - 1
            ' This is the combo box search pass. Only rows with seekby True and EditType exactly
            ' "combox" get a label and a drop-down-list combo box.
            If dt.Rows(i).Item("seekby") = True And dt.Rows(i).Item("EditType") = "combox" Then
                seek_control_var += "Friend WithEvents lbl_" & dt.Rows(i).Item("field") & " As System.Windows.Forms.Label" & vbCrLf
                seek_control_var += "Friend WithEvents " & dt.Rows(i).Item("field") & " As System.Windows.Forms.ComboBox" & vbCrLf
                seek_control_create += "Me.lbl_" & dt.Rows(i).Item("field") & " = New System.Windows.Forms.Label" & vbCrLf
                seek_control_create += "Me." & dt.Rows(i).Item("field") & " = New System.Windows.Forms.ComboBox" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me.lbl_" & dt.Rows(i).Item("field") & ")" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me." & dt.Rows(i).Item("field") & ")" & vbCrLf
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        'lbl_" & dt.Rows(i).Item("field") & "" & vbCrLf
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".AutoSize = True" & vbCrLf
                ' The label goes at the current cursor, and the cursor advances before the combo
                ' box is placed. So the combo sits 100 pixels right of its label unless that
                ' advance wraps to a new row.
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Name = ""lbl_date_1_" & dt.Rows(i).Item("field") & """" & vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Size = New System.Drawing.Size(82, 15)" & vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".TabIndex = 19" & vbCrLf
                ' An empty caption falls back to the field name in brackets, so field dept with no
                ' caption shows "[dept:]". Otherwise the label shows the caption with a trailing
                ' colon.
                If dt.Rows(i).Item("caption") = "" Then
                    seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Text = ""[" & dt.Rows(i).Item("field") & ":]""" & vbCrLf
                Else
                    seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Text = """ & dt.Rows(i).Item("caption") & ":""" & vbCrLf
                End If
                edit_control_left += 100
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If
                seek_control_property += "'" + vbCrLf
                seek_control_property += "'" & dt.Rows(i).Item("field") & "" & vbCrLf
                seek_control_property += "'" + vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".Name = """ & dt.Rows(i).Item("field") & """" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".Size = New System.Drawing.Size(127, 25)" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".TabIndex = 19" & vbCrLf
                ' The generated condition is added only when SelectedValue is not DBNull, so a
                ' combo with nothing selected adds nothing to tj.
                combox_condition += "if not isdbnull(" & dt.Rows(i).Item("field") & ".SelectedValue) then" & vbCrLf
                ' Types matching *char* or *text*, such as nvarchar, get the selected value
                ' wrapped in single quotes. Any other type, such as int, is appended bare, giving
                ' for example " and dept=" & dept.SelectedValue.
                If dt.Rows(i).Item("Type") Like "*char*" Or dt.Rows(i).Item("Type") Like "*text*" Then
                    combox_condition += " tj+="" and " & dt.Rows(i).Item("field") & "='"" & " & dt.Rows(i).Item("field") & ".SelectedValue" & " & ""'""" & vbCrLf
                Else
                    combox_condition += " tj+="" and " & dt.Rows(i).Item("field") & "="" & " & dt.Rows(i).Item("field") & ".SelectedValue" & vbCrLf
                End If
                combox_condition += "end if" + vbCrLf
                ' The generated call fills the combo from comboxTable, passing
                ' comboxTableTitleField, comboxTableRelationField, comboxTabletjField and
                ' comboxTableOrderbyField in that order, with "--Select--" as the last argument.
                seek_control_combox_initdata += "Power.initCombox(" & dt.Rows(i).Item("Field") & ", """ & dt.Rows(i).Item("comboxTable") & """, """ & dt.Rows(i).Item("comboxTableTitleField") & """, """ & dt.Rows(i).Item("comboxTableRelationField") & """,""" & dt.Rows(i).Item("comboxTabletjField") & """,""" & dt.Rows(i).Item("comboxTableOrderbyField") & """,""--Select--"")" & vbCrLf
                ' The combo takes 160 pixels of the row, and the next label begins after it; a
                ' combo placed at 370 moves the cursor to 530.
                edit_control_left += 160
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If
                '事件
                seek_two_control_event += "Private Sub " & dt.Rows(i).Item("Field") & "_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles " & dt.Rows(i).Item("Field") & ".SelectedValueChanged" & vbCrLf
                seek_two_control_event += "    If init Then data_refresh()" + vbCrLf
                seek_two_control_event += "End Sub" + vbCrLf + vbCrLf
            End If
        Next


        '组合框初始化设置绑定
        Dim combox_field_type As String
        Dim combox_field_type_value As String
        combox_field_type = ""
        combox_field_type_value = ""
        For i = 0 To dt.Rows.Count - 1
            ' This pass covers rows shown in the grid whose EditType is "combox", whether or not
            ' seekby is set, so a combo field can be shown by title in the grid without being a
            ' search control.
            If dt.Rows(i).Item("dataListShow") = True And dt.Rows(i).Item("EditType") = "combox" Then
                combox_field_type += "dt_clone.Columns(""" & dt.Rows(i).Item("Field") & """).DataType = System.Type.GetType(""System.String"")" & vbCrLf
                ' The generated code retypes the column of dt_clone to String, then replaces each
                ' row's stored value with what Power.getComboxTitle returns. Here the relation
                ' field is passed before the title field, the reverse of the order in the
                ' initCombox call above.
                combox_field_type_value += "dt_clone.Rows(i)(""" & dt.Rows(i).Item("Field") & """) = Power.getComboxTitle(""" & dt.Rows(i).Item("comboxTable") & """, """ & dt.Rows(i).Item("comboxTableRelationField") & """, """ & dt.Rows(i).Item("comboxTableTitleField") & """, dt.Rows(i)(""" & dt.Rows(i).Item("Field") & """), """ & dt.Rows(i).Item("comboxTabletjField") & """)" & vbCrLf
            End If
        Next
        textbox_condition = ""

        For i = 0 To dt.Rows.Count - 1
            ' This is the text box search pass. Its controls continue from wherever the combo box
            ' pass left the layout cursor.
            If dt.Rows(i).Item("seekby") = True And dt.Rows(i).Item("EditType") = "textbox" Then
                textbox_condition += "If " & dt.Rows(i).Item("field") & ".Text.Trim <> """" Then" & vbCrLf
                ' Builds a LIKE '%text%' match on the trimmed text and doubles each single quote
                ' so the typed text stays inside the SQL literal. For example, O'Neil becomes name
                ' like '%O''Neil%'. Empty text adds nothing.
                textbox_condition += "   tj += "" and " & dt.Rows(i).Item("field") & " like '%"" & " & dt.Rows(i).Item("field") & ".Text.Trim.Replace(""'"", ""''"") & ""%'""" & vbCrLf
                textbox_condition += "End If" + vbCrLf
                seek_two_control_event += "Private Sub " & dt.Rows(i).Item("field") & "_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles " & dt.Rows(i).Item("field") & ".TextChanged" & vbCrLf
                seek_two_control_event += "    If init Then data_refresh()" + vbCrLf
                seek_two_control_event += "End Sub" + vbCrLf + vbCrLf
                ' For a dialog field, a Select button handler is generated. It opens dialog_form
                ' with flag "select" and returnField set to dialog_field, and copies selectValue
                ' into the text box when the dialog returns OK.
                If dt.Rows(i).Item("isDialog") = True Then
                    ' If either parameter is empty, a warning is shown and the click handler is
                    ' left out. The button's declaration, creation and placement below depend on
                    ' isDialog alone.
                    If dt.Rows(i).Item("dialog_form") = "" Or dt.Rows(i).Item("dialog_field") = "" Then
                        MessageBox.Show("请输入对话框选择的参数！", "Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        seek_two_control_event += "    Private Sub bt_" & dt.Rows(i).Item("field") & "_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_" & dt.Rows(i).Item("field") & "_select.Click" & vbCrLf
                        seek_two_control_event += "        Dim frm As New " & dt.Rows(i).Item("dialog_form") & vbCrLf
                        seek_two_control_event += "        frm.flag = ""select""" + vbCrLf
                        seek_two_control_event += "        frm.returnField = """ & dt.Rows(i).Item("dialog_field") & """" & vbCrLf
                        seek_two_control_event += "        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then" + vbCrLf
                        seek_two_control_event += "            " & dt.Rows(i).Item("field") & ".Text = frm.selectValue" & vbCrLf
                        seek_two_control_event += "        End If" + vbCrLf
                        seek_two_control_event += "    End Sub" + vbCrLf
                    End If
                End If
                seek_control_var += "Friend WithEvents lbl_" & dt.Rows(i).Item("field") & " As System.Windows.Forms.Label" & vbCrLf
                seek_control_var += "Friend WithEvents " & dt.Rows(i).Item("field") & " As System.Windows.Forms.TextBox" & vbCrLf
                ' The button appears in the declarations, the creation lines and the Panel1 adds
                ' only when isDialog is True, which keeps those three lists in step.
                If dt.Rows(i).Item("isDialog") = True Then seek_control_var += "Friend WithEvents bt_" & dt.Rows(i).Item("field") & "_select As System.Windows.Forms.Button" & vbCrLf
                seek_control_create += "Me.lbl_" & dt.Rows(i).Item("field") & " = New System.Windows.Forms.Label" & vbCrLf
                seek_control_create += "Me." & dt.Rows(i).Item("field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                If dt.Rows(i).Item("isDialog") = True Then seek_control_create += "Me.bt_" & dt.Rows(i).Item("field") & "_select = New System.Windows.Forms.Button" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me.lbl_" & dt.Rows(i).Item("field") & ")" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me." & dt.Rows(i).Item("field") & ")" & vbCrLf
                If dt.Rows(i).Item("isDialog") = True Then edit_control_add += "Me.Panel1.Controls.Add(Me.bt_" & dt.Rows(i).Item("field") & "_select)" & vbCrLf
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        'lbl_" & dt.Rows(i).Item("field") & "" & vbCrLf
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".AutoSize = True" & vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Name = ""lbl_date_1_" & dt.Rows(i).Item("field") & """" & vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Size = New System.Drawing.Size(82, 15)" & vbCrLf
                seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".TabIndex = 19" & vbCrLf
                If dt.Rows(i).Item("caption") = "" Then
                    seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Text = ""[" & dt.Rows(i).Item("field") & ":]""" & vbCrLf
                Else
                    seek_control_property += "        Me.lbl_" & dt.Rows(i).Item("field") & ".Text = """ & dt.Rows(i).Item("caption") & ":""" & vbCrLf
                End If
                edit_control_left += 100
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If
                seek_control_property += "'" + vbCrLf
                seek_control_property += "'" & dt.Rows(i).Item("field") & "" & vbCrLf
                seek_control_property += "'" + vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".Name = """ & dt.Rows(i).Item("field") & """" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".Size = New System.Drawing.Size(127, 25)" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & ".TabIndex = 19" & vbCrLf

                If dt.Rows(i).Item("isDialog") = True Then
                    seek_control_property += vbTab + "'" + vbCrLf
                    seek_control_property += "        'bt_" & dt.Rows(i).Item("field") & "_select" & vbCrLf
                    seek_control_property += "        '" + vbCrLf
                    seek_control_property += "        Me.bt_" & dt.Rows(i).Item("field") & "_select.FlatStyle = System.Windows.Forms.FlatStyle.Flat" & vbCrLf
                    ' The button is placed 128 pixels right of the text box's left edge, just past
                    ' its 127-pixel width and on the same row. It does not move the cursor itself.
                    seek_control_property += "        Me.bt_" & dt.Rows(i).Item("field") & "_select.Location = New System.Drawing.Point(" & (edit_control_left + 128) & ", " & edit_control_top & ")" & vbCrLf
                    seek_control_property += "        Me.bt_" & dt.Rows(i).Item("field") & "_select.Name = ""bt_" & dt.Rows(i).Item("field") & "_select""" & vbCrLf
                    seek_control_property += "        Me.bt_" & dt.Rows(i).Item("field") & "_select.Size = New System.Drawing.Size(24, 25)" & vbCrLf
                    seek_control_property += "        Me.bt_" & dt.Rows(i).Item("field") & "_select.TabIndex = 21" & vbCrLf
                    seek_control_property += "        Me.bt_" & dt.Rows(i).Item("field") & "_select.Text = ""Select""" & vbCrLf
                    seek_control_property += "        Me.bt_" & dt.Rows(i).Item("field") & "_select.UseVisualStyleBackColor = True" & vbCrLf
                End If
                ' This 160 advance covers both the text box and its optional button.
                edit_control_left += 160
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If
            End If
        Next

        date_condition = ""
        For i = 0 To dt.Rows.Count - 1
            ' This is the date range pass. Each seekby row with EditType "datetimepicker" gets two
            ' date selectors: the first bounds the field from below (>=) and the second from above
            ' (<=).
            If dt.Rows(i).Item("seekby") = True And dt.Rows(i).Item("EditType") = "datetimepicker" Then
                ' An empty selectDate skips its bound. A non-empty value that IsDate rejects shows
                ' a message, focuses that selector and exits the generated sub.
                date_condition += "        If " & dt.Rows(i).Item("field") & "_Uc_date_select1.selectDate <> """" Then" & vbCrLf
                date_condition += "            If Not IsDate(" & dt.Rows(i).Item("field") & "_Uc_date_select1.selectDate) Then" & vbCrLf
                date_condition += "                MessageBox.Show(""您输入的日期格式不正确！"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)" + vbCrLf
                date_condition += "                " & dt.Rows(i).Item("field") & "_Uc_date_select1.Focus()" & vbCrLf
                date_condition += "                Exit Sub" + vbCrLf
                date_condition += "            Else" + vbCrLf
                ' The selected text is placed between single quotes exactly as entered, without
                ' reformatting.
                date_condition += "                tj += "" and " & dt.Rows(i).Item("field") & " >='"" & " & dt.Rows(i).Item("field") & "_Uc_date_select1.selectDate & ""'""" & vbCrLf
                date_condition += "            End If" + vbCrLf
                date_condition += "        End If" + vbCrLf
                date_condition += "        If " & dt.Rows(i).Item("field") & "_Uc_date_select2.selectDate <> """" Then" & vbCrLf
                date_condition += "            If Not IsDate(" & dt.Rows(i).Item("field") & "_Uc_date_select2.selectDate) Then" & vbCrLf
                date_condition += "                MessageBox.Show(""您输入的日期格式不正确！"", ""Tip"", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)" + vbCrLf
                date_condition += "                " & dt.Rows(i).Item("field") & "_Uc_date_select2.Focus()" & vbCrLf
                date_condition += "                Exit Sub" + vbCrLf
                date_condition += "            Else" + vbCrLf
                date_condition += "                tj += "" and " & dt.Rows(i).Item("field") & " <='"" & " & dt.Rows(i).Item("field") & "_Uc_date_select2.selectDate & ""'""" & vbCrLf
                date_condition += "            End If" + vbCrLf
                date_condition += "        End If" + vbCrLf
                ' Both selectors raise change, and each generated handler refreshes only while
                ' init is True.
                seek_two_control_event += "Private Sub " & dt.Rows(i).Item("field") & "_Uc_date_select1_change(ByVal sender As Object, ByVal e As System.EventArgs) Handles " & dt.Rows(i).Item("field") & "_Uc_date_select1.change" & vbCrLf
                seek_two_control_event += "    If init Then data_refresh()" + vbCrLf
                seek_two_control_event += "End Sub" + vbCrLf + vbCrLf
                seek_two_control_event += "Private Sub " & dt.Rows(i).Item("field") & "_Uc_date_select2_change(ByVal sender As Object, ByVal e As System.EventArgs) Handles " & dt.Rows(i).Item("field") & "_Uc_date_select2.change" & vbCrLf
                seek_two_control_event += "    If init Then data_refresh()" + vbCrLf
                seek_two_control_event += "End Sub" + vbCrLf + vbCrLf
                ' The names built here, with the lbl_date_1_ and lbl_date_2_ prefixes and the
                ' _Uc_date_select1 and _Uc_date_select2 suffixes, must match the names used in the
                ' condition and handler code above.
                seek_control_var += "Friend WithEvents lbl_date_1_" & dt.Rows(i).Item("field") & " As System.Windows.Forms.Label" & vbCrLf
                seek_control_var += "Friend WithEvents lbl_date_2_" & dt.Rows(i).Item("field") & " As System.Windows.Forms.Label" & vbCrLf
                seek_control_var += "Friend WithEvents " & dt.Rows(i).Item("field") & "_Uc_date_select1 As melvabex.uc_date_select" & vbCrLf
                seek_control_var += "Friend WithEvents " & dt.Rows(i).Item("field") & "_Uc_date_select2 As melvabex.uc_date_select" & vbCrLf
                seek_control_create += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1 = New melvabex.uc_date_select" & vbCrLf
                seek_control_create += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2 = New melvabex.uc_date_select" & vbCrLf
                seek_control_create += "Me.lbl_date_1_" & dt.Rows(i).Item("field") & " = New System.Windows.Forms.Label" & vbCrLf
                seek_control_create += "Me.lbl_date_2_" & dt.Rows(i).Item("field") & " = New System.Windows.Forms.Label" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me." & dt.Rows(i).Item("field") & "_Uc_date_select1)" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me." & dt.Rows(i).Item("field") & "_Uc_date_select2)" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me.lbl_date_1_" & dt.Rows(i).Item("field") & ")" & vbCrLf
                edit_control_add += "Me.Panel1.Controls.Add(Me.lbl_date_2_" & dt.Rows(i).Item("field") & ")" & vbCrLf
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        'lbl_date_1_" & dt.Rows(i).Item("field") & "" & vbCrLf
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        Me.lbl_date_1_" & dt.Rows(i).Item("field") & ".AutoSize = True" & vbCrLf
                seek_control_property += "        Me.lbl_date_1_" & dt.Rows(i).Item("field") & ".Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "        Me.lbl_date_1_" & dt.Rows(i).Item("field") & ".Name = ""lbl_date_1_" & dt.Rows(i).Item("field") & """" & vbCrLf
                seek_control_property += "        Me.lbl_date_1_" & dt.Rows(i).Item("field") & ".Size = New System.Drawing.Size(82, 15)" & vbCrLf
                seek_control_property += "        Me.lbl_date_1_" & dt.Rows(i).Item("field") & ".TabIndex = 19" & vbCrLf
                seek_control_property += "        Me.lbl_date_1_" & dt.Rows(i).Item("field") & ".Text = ""开始日期:""" & vbCrLf
                ' One date field moves the cursor four times, by 100, 160, 100 and 160, for 520 in
                ' all, with a wrap check after each move. Starting at 10, its controls land at 10,
                ' 110, 270 and 370, and the cursor ends at 530.
                edit_control_left += 100
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If
                seek_control_property += "'" + vbCrLf
                seek_control_property += "'" & dt.Rows(i).Item("field") & "_Uc_date_select1" & vbCrLf
                seek_control_property += "'" + vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1.AutoSize = True" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1.Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1.Name = """ & dt.Rows(i).Item("field") & "_Uc_date_select1""" & vbCrLf
                ' selectDate starts empty, which the generated condition code treats as no bound.
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1.selectDate = """"" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1.Size = New System.Drawing.Size(152, 26)" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select1.TabIndex = 20" & vbCrLf
                edit_control_left += 160
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        'lbl_date_2_" & dt.Rows(i).Item("field") & "" & vbCrLf
                seek_control_property += "        '" + vbCrLf
                seek_control_property += "        Me.lbl_date_2_" & dt.Rows(i).Item("field") & ".AutoSize = True" & vbCrLf
                seek_control_property += "        Me.lbl_date_2_" & dt.Rows(i).Item("field") & ".Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "        Me.lbl_date_2_" & dt.Rows(i).Item("field") & ".Name = ""lbl_date_2_" & dt.Rows(i).Item("field") & """" & vbCrLf
                seek_control_property += "        Me.lbl_date_2_" & dt.Rows(i).Item("field") & ".Size = New System.Drawing.Size(82, 15)" & vbCrLf
                seek_control_property += "        Me.lbl_date_2_" & dt.Rows(i).Item("field") & ".TabIndex = 19" & vbCrLf
                seek_control_property += "        Me.lbl_date_2_" & dt.Rows(i).Item("field") & ".Text = ""结束日期:""" & vbCrLf
                edit_control_left += 100
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If
                seek_control_property += "'" + vbCrLf
                seek_control_property += "'" & dt.Rows(i).Item("field") & "_Uc_date_select2" & vbCrLf
                seek_control_property += "'" + vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2.AutoSize = True" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2.Location = New System.Drawing.Point(" & edit_control_left & ", " & edit_control_top & ")" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2.Name = """ & dt.Rows(i).Item("field") & "_Uc_date_select2""" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2.selectDate = """"" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2.Size = New System.Drawing.Size(152, 26)" & vbCrLf
                seek_control_property += "Me." & dt.Rows(i).Item("field") & "_Uc_date_select2.TabIndex = 20" & vbCrLf
                edit_control_left += 160
                If edit_control_left > 700 Then
                    edit_control_left = 10
                    edit_control_top += 30
                End If

            End If
        Next

        '读入模板
        Dim vbnetStr, vbnetTemplateName As String
        vbnetTemplateName = "FormDataGrid.vb"
        ' The template is read from the vb.net folder under the startup directory with
        ' Encoding.Default. The file's encoding must match that for the Chinese placeholders below
        ' to be found, and a missing file makes the StreamReader constructor throw.
        Dim srb As New System.IO.StreamReader(Application.StartupPath & "\vb.net\" & vbnetTemplateName, System.Text.Encoding.Default)
        vbnetStr = srb.ReadToEnd
        srb.Close()

        ' String.Replace swaps every occurrence of a placeholder, so a placeholder may appear
        ' several times in the template. A placeholder the template lacks is simply ignored, and
        ' an empty fragment removes its placeholder.
        vbnetStr = vbnetStr.Replace("{列声明}", field_var)
        vbnetStr = vbnetStr.Replace("{列创建}", field_create)
        vbnetStr = vbnetStr.Replace("{列属性}", field_property)
        vbnetStr = vbnetStr.Replace("{列添加}", field_add)

        vbnetStr = vbnetStr.Replace("{表名}", dt.TableName)
        vbnetStr = vbnetStr.Replace("{文件名}", file_name)
        vbnetStr = vbnetStr.Replace("{编辑文件名}", edit_file_name)

        ' The placeholders named for combo boxes receive the combined output of all three search
        ' passes, not only the combo boxes.
        vbnetStr = vbnetStr.Replace("{搜索组合框声明}", seek_control_var)
        vbnetStr = vbnetStr.Replace("{搜索组合框创建}", seek_control_create)
        vbnetStr = vbnetStr.Replace("{搜索组合框添加}", edit_control_add)
        vbnetStr = vbnetStr.Replace("{搜索组合框属性}", seek_control_property)
        vbnetStr = vbnetStr.Replace("{组合框搜索代码}", combox_condition)
        vbnetStr = vbnetStr.Replace("{文本框搜索代码}", textbox_condition)
        vbnetStr = vbnetStr.Replace("{日期搜索代码}", date_condition)
        vbnetStr = vbnetStr.Replace("{组合框初始化}", seek_control_combox_initdata)
        vbnetStr = vbnetStr.Replace("{搜索控件事件}", seek_two_control_event)
        vbnetStr = vbnetStr.Replace("{combox_field_type}", combox_field_type)
        vbnetStr = vbnetStr.Replace("{combox_field_type_value}", combox_field_type_value)

        Return vbnetStr
    End Function


End Class
