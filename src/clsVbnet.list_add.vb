' Builds the source of a record add/edit WinForms form from a field-definition table, then writes
' it out. createListAdd reads two template files, walks the rows of the class-level dt (one row
' per field), and for every shown field appends generated VB text to several string buffers:
' declarations, constructions, property settings, Controls.Add calls, startup code and button
' event handlers. Once all rows are processed, the buffers replace brace-delimited placeholders in
' both templates. If the class-level path is set, the results are saved there next to a copied
' .resx. Both texts are also returned joined together.
Imports System.IO
Imports System.Drawing
Imports System.Text
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Security.Cryptography
Partial Public Class clsVbnet


    ''' <summary>
    ''' columns is how many fields share one layout row, rowHeight is the vertical step between
    ''' rows, and labelLeft is the x offset of the first label column. Field controls sit at fixed
    ''' offsets instead: 110 for the input and 280 for the tip, plus 300 per column. Returns the
    ''' Designer text and the code text separated by two blank lines, or an empty string if any step
    ''' throws.
    ''' </summary>
    Public Function createListAdd(ByVal columns As Integer, ByVal rowHeight As Integer, ByVal labelLeft As Integer) As String
        Try
            ' Set once any textbox field has upload enabled, and afterwards selects
            ' createAddEditCode_binnay over createAddEditCode for the save placeholder.
            Dim binary = False

            ' Templates are resolved from the application startup folder and read with the system
            ' default ANSI encoding, while the results are later written as GB2312.
            Dim template_Designer As String = System.Windows.Forms.Application.StartupPath & "\vb.net\template_no_other\list_add.Designer.vb"
            Dim sr As New System.IO.StreamReader(template_Designer, System.Text.Encoding.Default)
            Dim template_Designer_content As String = ""
            template_Designer_content = sr.ReadToEnd()
            sr.Close()
            ' The plain code-behind template goes through the same placeholder replacements as the
            ' Designer template below, so each marker is filled in whichever file contains it.
            Dim template As String = System.Windows.Forms.Application.StartupPath & "\vb.net\template_no_other\list_add.vb"
            Dim sr2 As New System.IO.StreamReader(template, System.Text.Encoding.Default)
            Dim template_content As String = ""
            template_content = sr2.ReadToEnd()
            sr2.Close()

            ' The table name of dt becomes the generated form's base name, and the generated class
            ' is later named the table name plus "Add".
            template_Designer_content = template_Designer_content.Replace("{tablename}", dt.TableName)
            template_content = template_content.Replace("{tablename}", dt.TableName)

            ' label_sb holds Friend WithEvents declarations for every generated control, not just
            ' labels; control_sb holds New/BeginInit lines; properties_sb holds property
            ' assignments; add_sb holds Controls.Add/EndInit lines.
            Dim label_sb As String = ""
            Dim control_sb As String = ""
            Dim properties_sb As String = ""
            Dim add_sb As String = ""

            ' eventDeal collects the Click handlers for dialog-picker buttons, and init collects
            ' combo-box loading calls that run before any record fill.
            Dim eventDeal As String = ""
            Dim init As String = ""


            ' top is the y coordinate of the current layout row, and it only advances after a
            ' row's last column is filled; tabIndex grows by one per shown field, plus one more
            ' when that field has a tip.
            Dim strRowHeight As Integer = rowHeight
            Dim top As Integer = 20
            Dim tabIndex As Integer = 1


            ' column cycles from 0 to columns-1 and drives the 300-pixel horizontal offset of
            ' every control in the field.
            Dim column As Integer = 0

            Dim init_fill As String = ""
            Dim init_getdata As String = ""


            ' The generated fill code runs only in "mod" mode and reloads the record by id into
            ' the form's own dt, so every later init_fill line can read dt.Rows(0). The block is
            ' closed after the loop.
            init_fill &= "       '初始化控件的值" & vbCrLf
            init_fill &= "       If flag = ""mod"" Then" & vbCrLf
            init_fill &= "          sql = ""select * from " & dt.TableName & " where id="" & id" & vbCrLf
            init_fill &= "          dt = Power.GetDataTable(sql)" & vbCrLf
            ' Only rows with FormShow True produce controls or advance the column and row
            ' counters, so hidden fields leave no gap in the layout.
            For m As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(m)("FormShow") = True Then
                    ' Worked example with labelLeft 20 and columns 2: the first column puts the
                    ' label at 20, the input at 110 and the tip at 280; the second puts them at
                    ' 320, 410 and 580.
                    Dim dlbl As Integer = labelLeft + 300 * column
                    Dim dctrl As Integer = 110 + 300 * column
                    Dim ddctrl As Integer = 280 + 300 * column

                    ' Every shown field gets a caption label named lbl_ plus the field name, with
                    ' the caption followed by a colon, placed at the row's top.
                    label_sb += "    Friend WithEvents lbl_" & dt.Rows(m)("field") & " As System.Windows.Forms.Label" & vbCrLf
                    control_sb += "        Me.lbl_" & dt.Rows(m)("field") & " = New System.Windows.Forms.Label" & vbCrLf
                    properties_sb += "        'Label" & tabIndex & vbCrLf
                    properties_sb += "        '" & vbCrLf

                    properties_sb += "        Me.lbl_" & dt.Rows(m)("field") & ".AutoSize = True" & vbCrLf

                    properties_sb += "        Me.lbl_" & dt.Rows(m)("field") & ".Location = New System.Drawing.Point(" & dlbl & ", " & top & ")" & vbCrLf
                    properties_sb += "        Me.lbl_" & dt.Rows(m)("field") & ".Name = ""lbl_" & dt.Rows(m)("field") & """" & vbCrLf
                    properties_sb += "        Me.lbl_" & dt.Rows(m)("field") & ".Size = New System.Drawing.Size(42, 17)" & vbCrLf
                    ' All caption labels share TabIndex 2, and only the input controls take the
                    ' running tabIndex.
                    properties_sb += "        Me.lbl_" & dt.Rows(m)("field") & ".TabIndex = 2" & vbCrLf
                    properties_sb += "        Me.lbl_" & dt.Rows(m)("field") & ".Text = """ & dt.Rows(m)("caption") & ":""" & vbCrLf
                    properties_sb += "        '" & vbCrLf

                    add_sb += "        Me.Controls.Add(Me.lbl_" & dt.Rows(m)("field") & ")" & vbCrLf


                    ' An EditType matching no case below leaves the field with its caption label
                    ' only, though it still uses up a tab index and a layout column.
                    Select Case dt.Rows(m)("EditType").ToString()
                        Case "MaskedBox"

                            ' Input controls are drawn 4 pixels above the label's top so the
                            ' taller boxes line up with the label text.
                            label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & " As AxMSMask.AxMaskEdBox" & vbCrLf
                            control_sb += "        Me." & dt.Rows(m)("Field") & " = New AxMSMask.AxMaskEdBox" & vbCrLf
                            control_sb += "        CType(Me." & dt.Rows(m)("Field") & ", System.ComponentModel.ISupportInitialize).BeginInit()" & vbCrLf
                            properties_sb += "        '" & dt.Rows(m)("Field") & vbCrLf
                            properties_sb += "        '" & vbCrLf

                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & ", " & top - 4 & ")" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Name = """ & dt.Rows(m)("Field") & """" & vbCrLf
                            ' The masked edit box gets its OcxState from the form's resources,
                            ' which is why the template .resx is copied next to the generated
                            ' files.
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".OcxState = CType(resources.GetObject(""" & dt.Rows(m)("Field") & ".OcxState""), System.Windows.Forms.AxHost.State)" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                            properties_sb += "        '" & vbCrLf

                            add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & ")" & vbCrLf
                            ' The EndInit call goes into add_sb so it runs after the control is
                            ' added, pairing with the BeginInit emitted in control_sb.
                            add_sb += "        CType(Me." & dt.Rows(m)("Field") & ", System.ComponentModel.ISupportInitialize).EndInit()" & vbCrLf

                        ' Radio buttons use the field caption as their text, and no fill line is
                        ' generated for them in mod mode.
                        Case "optionbox"
                            label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & " As System.Windows.Forms.RadioButton" & vbCrLf
                            control_sb += "        Me." & dt.Rows(m)("Field") & " = New System.Windows.Forms.RadioButton" & vbCrLf
                            properties_sb += "        '" & dt.Rows(m)("Field") & vbCrLf
                            properties_sb += "        '" & vbCrLf

                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & ", " & top - 4 & ")" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Name = """ & dt.Rows(m)("Field") & """" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Text =  """ & dt.Rows(m)("caption") & """" & vbCrLf
                            properties_sb += "        '" & vbCrLf

                            add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & ")" & vbCrLf

                        ' A checkbox field expands into one CheckBox per option line of
                        ' checkValue. The generated fill code loops over the stored
                        ' comma-separated value and ticks each box whose Tag equals an element.
                        Case "checkbox"
                            ' With no option text, the designer is warned and no checkboxes are
                            ' generated; the field's label, tab index and column are still used.
                            If dt.Rows(m)("checkValue") <> "" Then
                                Dim checkValueTrim = Trim(dt.Rows(m)("checkValue"))

                                ' Option lines are split on line breaks, and leftover vbCr/vbLf
                                ' characters are stripped from the pieces further down.
                                Dim cvArray = checkValueTrim.Split(vbCrLf)
                                ' These lines declare, in the generated fill code, the stored
                                ' value, a loop index and the array from splitting it on commas.
                                ' Each name is prefixed by the field name so that several checkbox
                                ' fields do not clash.
                                init_fill &= "       Dim " & dt.Rows(m)("Field") & " As String = dt.Rows(0)(""" & dt.Rows(m)("Field") & """)" & vbCrLf
                                init_fill &= "       Dim " & dt.Rows(m)("Field") & "_i As Integer" & vbCrLf
                                init_fill &= "       Dim " & dt.Rows(m)("Field") & "Array() As String" & vbCrLf
                                init_fill &= "       " & dt.Rows(m)("Field") & "Array = " & dt.Rows(m)("Field") & ".Split("","")" & vbCrLf
                                init_fill &= "       For " & dt.Rows(m)("Field") & "_i = 0 To " & dt.Rows(m)("Field") & "Array.Length-1" & vbCrLf

                                ' Checkboxes start at the field's input x and at the row's top,
                                ' not top-4, and wrap independently of the outer row.
                                Dim checkboxLeft = dctrl
                                Dim checkboxTop As Integer = top

                                ' The If/End If emitted for each option sits inside the generated
                                ' For loop opened above, so every stored element is compared
                                ' against every box.
                                For i As Integer = 0 To cvArray.Length - 1
                                    ' A line is used only if its pipe comes after position 0, so
                                    ' lines without a pipe or starting with one are skipped. The
                                    ' index i still advances, so box names can skip numbers.
                                    If cvArray(i).IndexOf("|") > 0 Then
                                        cvArray(i) = cvArray(i).Replace(vbCrLf, "")
                                        ' For an option line "1|Yes", the Tag becomes "1" (the
                                        ' stored value) and the Text becomes "Yes" (what the user
                                        ' sees); only the first two pipe-separated parts are used.
                                        Dim tmp = cvArray(i).Split("|")
                                        Dim checkboxValue = tmp(1)
                                        Dim checkboxTag = tmp(0).Replace(vbLf, "")

                                        label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & i & " As System.Windows.Forms.CheckBox" & vbCrLf
                                        control_sb += "        Me." & dt.Rows(m)("Field") & i & " = New System.Windows.Forms.CheckBox" & vbCrLf

                                        properties_sb += "        '" & dt.Rows(m)("Field") & i & vbCrLf
                                        properties_sb += "        '" & vbCrLf

                                        properties_sb += "        Me." & dt.Rows(m)("Field") & i & ".Location = New System.Drawing.Point(" & checkboxLeft & ", " & checkboxTop & ")" & vbCrLf
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & i & ".Name = """ & dt.Rows(m)("Field") & i & """" & vbCrLf
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & i & ".Size = New System.Drawing.Size(80, 21)" & vbCrLf
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & i & ".TabIndex = " & tabIndex & vbCrLf
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & i & ".Text =  """ & checkboxValue & """" & vbCrLf
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & i & ".Tag =  """ & checkboxTag & """" & vbCrLf
                                        properties_sb += "        '" & vbCrLf

                                        add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & i & ")" & vbCrLf

                                        ' Tag holds a string and the array element is a string, so
                                        ' a box is ticked when its Tag equals the stored element
                                        ' exactly.
                                        init_fill &= "       If " & dt.Rows(m)("Field") & i & ".Tag = " & dt.Rows(m)("Field") & "Array(" & dt.Rows(m)("Field") & "_i) Then" & vbCrLf
                                        init_fill &= "           " & dt.Rows(m)("Field") & i & ".Checked = True" & vbCrLf
                                        init_fill &= "       End If" & vbCrLf
                                        ' Boxes are spaced 90 pixels apart, and a box pushed past
                                        ' x=800 goes back to the input x one rowHeight lower. From
                                        ' 110, that gives 110, 200, up to 740, eight per line,
                                        ' before wrapping. The outer top does not move for these
                                        ' wrapped lines.
                                        checkboxLeft = checkboxLeft + 90
                                        If checkboxLeft > 800 Then
                                            checkboxLeft = dctrl
                                            checkboxTop += strRowHeight
                                        End If

                                    End If

                                Next
                                ' Closes the generated For loop over the stored comma-separated
                                ' values, after every box's test has been emitted.
                                init_fill &= "       Next" & vbCrLf
                            Else
                                ' Generation continues after this warning, leaving a checkbox
                                ' field without any option controls.
                                MessageBox.Show("请设置多选框" & dt.Rows(m)("Field") & "(" & dt.Rows(m)("caption") & ")" & "的选项值!", "Information", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        ' A combo box can get fixed items from comboxValue, items loaded from a
                        ' table through Power.initCombox, or both. It is always a DropDownList, so
                        ' the user can only pick listed items.
                        Case "combox"

                            label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & " As System.Windows.Forms.ComboBox" & vbCrLf
                            control_sb += "        Me." & dt.Rows(m)("Field") & " = New System.Windows.Forms.ComboBox" & vbCrLf
                            properties_sb += "        '" & dt.Rows(m)("Field") & vbCrLf
                            properties_sb += "        '" & vbCrLf

                            ' Fixed items come from the lines of comboxValue, each emitted as a
                            ' quoted string in one Items.AddRange call.
                            If Trim(dt.Rows(m)("comboxValue")) <> "" Then
                                Dim nameList As String = ""
                                ' Leftover line-break characters are removed below, and empty
                                ' pieces are dropped so blank lines add no empty items.
                                Dim cvArray = Trim(dt.Rows(m)("comboxValue")).Split(vbCrLf)
                                For k As Integer = 0 To cvArray.Length - 1
                                    cvArray(k) = cvArray(k).Replace(vbLf, "")
                                    cvArray(k) = cvArray(k).Replace(vbCr, "")
                                    If cvArray(k) <> "" And cvArray(k) <> vbCrLf Then
                                        nameList &= """" & cvArray(k) & ""","
                                    End If
                                Next
                                ' Removes the trailing comma; for lines "A" and "B" the list
                                ' becomes "A","B".
                                nameList = nameList.Substring(0, nameList.Length - 1)
                                properties_sb &= "        Me." & dt.Rows(m)("Field") & ".Items.AddRange(New Object() {" & nameList & "})" & vbCrLf
                            End If



                            ' Table-backed combos are loaded in the init block, which comes ahead
                            ' of the mod-mode fill in the generated startup code. A relation field
                            ' or a title field is enough to emit the call.
                            If dt.Rows(m)("comboxTable") <> "" Then
                                If dt.Rows(m)("comboxTableRelationField") <> "" Or dt.Rows(m)("comboxTableTitleField") <> "" Then
                                    ' The generated call passes the table, title field, relation
                                    ' field, condition field and order-by field columns, plus a
                                    ' "--caption--" prompt text.
                                    init &= "       Power.initCombox(" & dt.Rows(m)("Field") & ", """ & dt.Rows(m)("comboxTable") & """, """ & dt.Rows(m)("comboxTableTitleField") & """, """ & dt.Rows(m)("comboxTableRelationField") & """,""" & dt.Rows(m)("comboxTabletjField") & """,""" & dt.Rows(m)("comboxTableOrderbyField") & """,""--" & dt.Rows(m)("caption") & "--"")" & vbCrLf
                                Else
                                    MessageBox.Show("请设置组合框的关联字段和提示字段!", "Information", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If

                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & ", " & top - 4 & ")" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Name = """ & dt.Rows(m)("Field") & """" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Text = """"" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList" & vbCrLf
                            properties_sb += "        '" & vbCrLf

                            add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & ")" & vbCrLf

                            ' The fill line picks its Power.setCombox form by source. Table-backed
                            ' combos pass the relation field along with the stored value.
                            ' Fixed-list combos pass only the stored value.
                            If dt.Rows(m)("comboxTable") <> "" Then
                                If dt.Rows(m)("comboxTableRelationField") <> "" Then

                                    ' If the relation field is empty, only a warning is shown and
                                    ' no fill line is produced for this combo.
                                    init_fill &= "       Power.setCombox(" & dt.Rows(m)("Field") & ", """ & dt.Rows(m)("comboxTableRelationField") & """, dt.Rows(0)(""" & dt.Rows(m)("Field") & """))" & vbCrLf

                                Else

                                    MessageBox.Show("请设置" & dt.Rows(m)("Field") & "的【组合框关联字段】！", "Information", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            Else
                                If dt.Rows(m)("comboxValue") <> "" Then
                                    ' The test reads comboxValue untrimmed, while the AddRange
                                    ' branch above used the trimmed value.
                                    init_fill &= "       Power.setCombox(" & dt.Rows(m)("Field") & ", dt.Rows(0)(""" & dt.Rows(m)("Field") & """))" & vbCrLf
                                Else
                                    MessageBox.Show("请设置" & dt.Rows(m)("Field") & "的【组合框值】！", "Information", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                End If
                            End If
                        ' A textbox field becomes one of three things: a dialog picker when
                        ' isDialog is True, an upload control when upload is True, or a plain
                        ' TextBox.
                        Case "textbox"
                            ' A dialog picker uses three controls: a visible subject_ textbox
                            ' showing a readable title, a "Select" button, and a hidden textbox
                            ' named after the field that holds the stored value.
                            If dt.Rows(m)("isDialog") = True Then
                                label_sb += "    Friend WithEvents subject_" & dt.Rows(m)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                                control_sb += "        Me.subject_" & dt.Rows(m)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                                properties_sb += "        'subject_" & dt.Rows(m)("caption") & vbCrLf
                                properties_sb += "        '" & vbCrLf
                                ' Here the visible box is 25 pixels tall instead of 21, to match
                                ' the 25-pixel Select button beside it.
                                properties_sb += "        Me.subject_" & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & ", " & top - 4 & ")" & vbCrLf
                                properties_sb += "        Me.subject_" & dt.Rows(m)("Field") & ".Name = ""subject_" & dt.Rows(m)("Field") & """" & vbCrLf
                                properties_sb += "        Me.subject_" & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                                properties_sb += "        Me.subject_" & dt.Rows(m)("Field") & ".Text = """"" & vbCrLf
                                properties_sb += "        Me.subject_" & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(160, 25)" & vbCrLf
                                properties_sb += "        '" & vbCrLf

                                add_sb += "        Me.Controls.Add(Me.subject_" & dt.Rows(m)("Field") & ")" & vbCrLf

                                init_fill &= "       subject_" & dt.Rows(m)("Field") & ".Text = power.getTableTitle(""" & dt.Rows(m)("dialog_table") & """,""" & dt.Rows(m)("dialog_field") & """,""" & dt.Rows(m)("dialog_title_field") & """,dt.rows(0)(""" & dt.Rows(m)("Field") & """))" & vbCrLf

                                label_sb += "    Friend WithEvents bt_" & dt.Rows(m)("Field") & " As System.Windows.Forms.Button" & vbCrLf
                                control_sb += "        Me.bt_" & dt.Rows(m)("Field") & " = New System.Windows.Forms.Button" & vbCrLf

                                properties_sb += "        '" & vbCrLf
                                properties_sb += "        'bt_" & dt.Rows(m)("Field") & vbCrLf
                                properties_sb += "        '" & vbCrLf

                                properties_sb += "        Me.bt_" & dt.Rows(m)("Field") & ".FlatStyle = System.Windows.Forms.FlatStyle.Flat" & vbCrLf
                                ' The button sits right after the 160-pixel visible textbox with a
                                ' 2-pixel gap, at input x + 162.
                                properties_sb += "        Me.bt_" & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & (dctrl + 160 + 2) & ", " & (top - 4) & ")" & vbCrLf
                                properties_sb += "        Me.bt_" & dt.Rows(m)("Field") & ".Name = ""bt_" & dt.Rows(m)("Field") & """" & vbCrLf
                                properties_sb += "        Me.bt_" & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(24, 25)" & vbCrLf
                                properties_sb += "        Me.bt_" & dt.Rows(m)("Field") & ".TabIndex = 61" & vbCrLf
                                properties_sb += "        Me.bt_" & dt.Rows(m)("Field") & ".Text = ""Select""" & vbCrLf

                                properties_sb += "        Me.bt_" & dt.Rows(m)("Field") & ".UseVisualStyleBackColor = True" & vbCrLf

                                add_sb += "        Me.Controls.Add(Me.bt_" & dt.Rows(m)("Field") & ")" & vbCrLf

                                ' The generated handler opens the form named in dialog_form in
                                ' "select" mode and passes returnField. On OK, the hidden field
                                ' gets selectValue and the visible box gets the matching title
                                ' from getTableTitle.
                                eventDeal += "    Private Sub bt_" & dt.Rows(m)("Field") & "_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_" & dt.Rows(m)("Field") & ".Click" & vbCrLf
                                eventDeal += "        Dim frm As New " & dt.Rows(m)("dialog_form") & "" & vbCrLf
                                eventDeal += "        frm.flag = ""select""" & vbCrLf
                                eventDeal += "        frm.returnField = """ & dt.Rows(m)("dialog_field") & """" & vbCrLf
                                eventDeal += "        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then" & vbCrLf
                                eventDeal += "            subject_" & dt.Rows(m)("Field") & ".Text = getTableTitle(""" & dt.Rows(m)("dialog_table") & """, """ & dt.Rows(m)("dialog_field") & """, """ & dt.Rows(m)("dialog_title_field") & """, frm.selectValue)" & vbCrLf
                                eventDeal += "            " & dt.Rows(m)("Field") & ".Text = frm.selectValue" & vbCrLf
                                eventDeal += "        End If" & vbCrLf
                                eventDeal += "    End Sub" & vbCrLf & vbCrLf

                                label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                                control_sb += "        Me." & dt.Rows(m)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                                properties_sb += "        '" & dt.Rows(m)("caption") & vbCrLf
                                properties_sb += "        '" & vbCrLf
                                ' The hidden value box is placed after the button, at input x +
                                ' 160 + 24 + 2 + 2 = input x + 188.
                                properties_sb += "        Me." & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & (dctrl + 160 + 24 + 2 + 2) & ", " & top - 4 & ")" & vbCrLf
                                properties_sb += "        Me." & dt.Rows(m)("Field") & ".Name = """ & dt.Rows(m)("Field") & """" & vbCrLf
                                properties_sb += "        Me." & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                                ' Numeric column types (int, bigint, decimal, float, numeric,
                                ' tinyint) start with "0", and every other type starts with an
                                ' empty string.
                                If dt.Rows(m)("Type") = "int" Or dt.Rows(m)("Type") = "bigint" Or dt.Rows(m)("Type") = "decimal" Or _
                                    dt.Rows(m)("Type") = "float" Or dt.Rows(m)("Type") = "numeric" Or dt.Rows(m)("Type") = "tinyint" Then
                                    properties_sb += "        Me." & dt.Rows(m)("Field") & ".Text = ""0""" & vbCrLf
                                Else
                                    properties_sb += "        Me." & dt.Rows(m)("Field") & ".Text = """"" & vbCrLf
                                End If

                                ' The value box is hidden, so its 20-pixel size only matters for
                                ' the generated layout.
                                properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(20, 25)" & vbCrLf
                                properties_sb += "        Me." & dt.Rows(m)("Field") & ".Visible = False" & vbCrLf
                                properties_sb += "        '" & vbCrLf

                                add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & ")" & vbCrLf
                                ' In mod mode the stored value is assigned to the hidden box, and
                                ' the title line emitted above fills the visible one.
                                init_fill &= "       " & dt.Rows(m)("Field") & ".Text = dt.Rows(0)(""" & dt.Rows(m)("Field") & """)" & vbCrLf
                            Else
                                'upload uc_upfile
                                If dt.Rows(m)("upload") = True Then
                                    ' Marks that at least one field stores binary data, which
                                    ' switches the save code chosen for the {添加保存} placeholder.
                                    binary = True
                                    label_sb += "    Friend WithEvents Uc_upfile_" & dt.Rows(m)("Field") & " As 签到管理系统.uc_upfile" & vbCrLf
                                    control_sb += "        Me.Uc_upfile_" & dt.Rows(m)("Field") & " = New 签到管理系统.uc_upfile" & vbCrLf
                                    properties_sb += "                '" & vbCrLf
                                    properties_sb += "                'Uc_upfile_" & dt.Rows(m)("Field") & "" & vbCrLf
                                    properties_sb += "                '" & vbCrLf

                                    properties_sb += "                Me.Uc_upfile_" & dt.Rows(m)("Field") & ".AutoSize = True" & vbCrLf
                                    ' The upload control's data property starts as a one-byte
                                    ' array and is replaced by the stored column value in mod
                                    ' mode.
                                    properties_sb += "                Me.Uc_upfile_" & dt.Rows(m)("Field") & ".data = New Byte() {CType(0, Byte)}" & vbCrLf
                                    properties_sb += "                Me.Uc_upfile_" & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & "," & (top - 4) & ")" & vbCrLf
                                    properties_sb += "                Me.Uc_upfile_" & dt.Rows(m)("Field") & ".Name = ""Uc_upfile_" & dt.Rows(m)("Field") & """" & vbCrLf
                                    properties_sb += "                Me.Uc_upfile_" & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(220, 60)" & vbCrLf
                                    properties_sb += "                Me.Uc_upfile_" & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf


                                    add_sb += "        Me.Controls.Add(Me.Uc_upfile_" & dt.Rows(m)("Field") & ")" & vbCrLf

                                    ' The stored column is assigned to the control's data
                                    ' property.
                                    init_fill &= "       Uc_upfile_" & dt.Rows(m)("Field") & ".data = dt.Rows(0)(""" & dt.Rows(m)("Field") & """)" & vbCrLf

                                Else
                                    ' A plain textbox gets its width and height below from the
                                    ' multi setting.
                                    label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                                    control_sb += "        Me." & dt.Rows(m)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf

                                    properties_sb += "        '" & dt.Rows(m)("caption") & vbCrLf
                                    properties_sb += "        '" & vbCrLf
                                    properties_sb += "        Me." & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & ", " & top - 4 & ")" & vbCrLf
                                    properties_sb += "        Me." & dt.Rows(m)("Field") & ".Name = """ & dt.Rows(m)("Field") & """" & vbCrLf
                                    properties_sb += "        Me." & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf

                                    If dt.Rows(m)("Type") = "int" Or dt.Rows(m)("Type") = "bigint" Or dt.Rows(m)("Type") = "decimal" Or _
                                        dt.Rows(m)("Type") = "float" Or dt.Rows(m)("Type") = "numeric" Or dt.Rows(m)("Type") = "tinyint" Then
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & ".Text = ""0""" & vbCrLf
                                    Else
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & ".Text = """"" & vbCrLf
                                    End If

                                    ' A multiline box is 42 pixels tall with a vertical scrollbar.
                                    ' The row-advance logic below adds 21 extra pixels when such a
                                    ' field ends a row.
                                    If dt.Rows(m)("multi") = True Then
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & ".Multiline = true" & vbCrLf
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & ".ScrollBars = System.Windows.Forms.ScrollBars.Vertical" & vbCrLf
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(160, 42)" & vbCrLf
                                    Else
                                        properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                                    End If

                                    properties_sb += "        '" & vbCrLf
                                    add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & ")" & vbCrLf

                                    ' ToString turns any stored value, including DBNull, into text
                                    ' for the Text property.
                                    init_fill &= "       " & dt.Rows(m)("Field") & ".Text = dt.Rows(0)(""" & dt.Rows(m)("Field") & """).ToString()" & vbCrLf
                                End If
                                'upload end
                            End If

                        ' Date fields use a short-format picker with up/down spin buttons instead
                        ' of a drop-down calendar.
                        Case "datetimepicker"
                            label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & " As System.Windows.Forms.DateTimePicker" & vbCrLf
                            control_sb += "        Me." & dt.Rows(m)("Field") & " = New System.Windows.Forms.DateTimePicker" & vbCrLf
                            properties_sb += "        '" & dt.Rows(m)("caption") & vbCrLf
                            properties_sb += "        '" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Format = System.Windows.Forms.DateTimePickerFormat.Short" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & ", " & top - 4 & ")" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Name = """ & dt.Rows(m)("Field") & """" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(88, 21)" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".ShowUpDown = True" & vbCrLf
                            properties_sb += "        '" & vbCrLf
                            add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & ")" & vbCrLf
                            ' The generated fill assigns the stored column straight to the
                            ' picker's Value.
                            init_fill &= "       " & dt.Rows(m)("Field") & ".value = dt.Rows(0)(""" & dt.Rows(m)("Field") & """)" & vbCrLf
                        ' NumericUpDown, like the masked box, is wrapped in BeginInit/EndInit,
                        ' split between control_sb and add_sb.
                        Case "numericupdown"

                            label_sb += "    Friend WithEvents " & dt.Rows(m)("Field") & " As System.Windows.Forms.NumericUpDown" & vbCrLf
                            control_sb += "        Me." & dt.Rows(m)("Field") & " = New System.Windows.Forms.NumericUpDown" & vbCrLf
                            control_sb += "        CType(Me." & dt.Rows(m)("Field") & ", System.ComponentModel.ISupportInitialize).BeginInit()" & vbCrLf
                            properties_sb += "        '" & dt.Rows(m)("caption") & vbCrLf
                            properties_sb += "        '" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Location = New System.Drawing.Point(" & dctrl & ", " & top - 4 & ")" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Name = """ & dt.Rows(m)("Field") & """" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".Size = New System.Drawing.Size(40, 21)" & vbCrLf
                            properties_sb += "        Me." & dt.Rows(m)("Field") & ".TabIndex = " & tabIndex & vbCrLf
                            properties_sb += "        '" & vbCrLf
                            add_sb += "        Me.Controls.Add(Me." & dt.Rows(m)("Field") & ")" & vbCrLf
                            add_sb += "        CType(Me." & dt.Rows(m)("Field") & ", System.ComponentModel.ISupportInitialize).EndInit()" & vbCrLf
                            init_fill &= "       " & dt.Rows(m)("Field") & ".value = dt.Rows(0)(""" & dt.Rows(m)("Field") & """)" & vbCrLf


                    End Select


                    ' A non-empty tip adds a hint label to the right of the input, at the column's
                    ' 280-pixel offset and at the row's top.
                    If dt.Rows(m)("tip") <> "" Then
                        ' The increment here gives the tip its own number in the "'Label" header
                        ' comment, and the tip label itself uses TabIndex 2.
                        tabIndex += 1

                        label_sb += "    Friend WithEvents tip_" & dt.Rows(m)("field") & " As System.Windows.Forms.Label" & vbCrLf
                        control_sb += "        Me.tip_" & dt.Rows(m)("field") & " = New System.Windows.Forms.Label" & vbCrLf
                        properties_sb += "        'Label" & tabIndex & vbCrLf
                        properties_sb += "        '" & vbCrLf

                        properties_sb += "        Me.tip_" & dt.Rows(m)("field") & ".AutoSize = True" & vbCrLf

                        properties_sb += "        Me.tip_" & dt.Rows(m)("field") & ".Location = New System.Drawing.Point(" & ddctrl & ", " & top & ")" & vbCrLf
                        properties_sb += "        Me.tip_" & dt.Rows(m)("field") & ".Name = ""tip_" & dt.Rows(m)("field") & """" & vbCrLf
                        properties_sb += "        Me.tip_" & dt.Rows(m)("field") & ".Size = New System.Drawing.Size(42, 17)" & vbCrLf
                        properties_sb += "        Me.tip_" & dt.Rows(m)("field") & ".TabIndex = 2" & vbCrLf
                        properties_sb += "        Me.tip_" & dt.Rows(m)("field") & ".Text = """ & dt.Rows(m)("tip") & """" & vbCrLf
                        properties_sb += "        '" & vbCrLf

                        add_sb += "        Me.Controls.Add(Me.tip_" & dt.Rows(m)("field") & ")" & vbCrLf
                    End If

                    ' Advances the tab order for the next field, whether or not this field
                    ' produced an input control.
                    tabIndex += 1
                    ' The row only moves down after the last column, and the step comes from that
                    ' last field alone. Multiline text adds rowHeight+21, upload adds a fixed 65
                    ' for its 60-pixel control, and anything else adds rowHeight.
                    If column = columns - 1 Then
                        If dt.Rows(m)("EditType") = "textbox" And dt.Rows(m)("multi") = True Then
                            top += strRowHeight + 21
                        Else
                            ' This test runs for every field ending a row whose type is not a
                            ' multiline textbox, so the upload column is read whatever the
                            ' EditType.
                            If CBool(dt.Rows(m)("upload")) Then
                                top += 65
                            Else
                                top += strRowHeight
                            End If
                        End If
                    End If

                    ' Wraps the column counter; with columns = 1, every shown field starts a new
                    ' row.
                    If column < columns - 1 Then
                        column += 1
                    Else
                        column = 0
                    End If
                End If
            Next

            ' Closes the If flag = "mod" block opened before the loop, so all per-field fill lines
            ' sit inside it.
            init_fill &= "      End If" & vbCrLf
            ' This block is a commented-out lookup that the generated form carries for reference.
            ' It would find an existing record and set flag and id accordingly.
            init_getdata = vbCrLf
            init_getdata &= "        '先查找有没有这条记录，如果有则调出来" & vbCrLf
            init_getdata &= "        'sql = ""select top 1 id from " & dt.TableName & " where wl_id="" & wid" & vbCrLf
            init_getdata &= "        'dt = Power.GetDataTable(sql)" & vbCrLf
            init_getdata &= "        'If dt.Rows.Count = 0 Then" & vbCrLf
            init_getdata &= "        '   flag = ""add""" & vbCrLf
            init_getdata &= "        'Else" & vbCrLf
            init_getdata &= "        '   flag = ""mod""" & vbCrLf
            init_getdata &= "        '   id = dt.Rows(0)(""id"")" & vbCrLf
            init_getdata &= "        'End If" & vbCrLf & vbCrLf

            ' Each buffer replaces the same marker in both templates, and Replace leaves a
            ' template unchanged if the marker is absent.
            template_Designer_content = template_Designer_content.Replace("{控件声明}", label_sb)
            template_Designer_content = template_Designer_content.Replace("{控件创建}", control_sb)
            template_Designer_content = template_Designer_content.Replace("{控件属性}", properties_sb)
            template_Designer_content = template_Designer_content.Replace("{控件添加}", add_sb)
            template_Designer_content = template_Designer_content.Replace("{className}", dt.TableName & "Add")

            ' Startup code order is combo loading, then the optional lookup, then the mod-mode
            ' fill, so combos are loaded before setCombox picks a value.
            template_Designer_content = template_Designer_content.Replace("{初始化}", init & init_getdata & init_fill)

            ' The choice between the two save-code generators depends only on whether any shown
            ' field set the upload flag.
            If binary = True Then
                template_Designer_content = template_Designer_content.Replace("{添加保存}", createAddEditCode_binnay())
            Else
                template_Designer_content = template_Designer_content.Replace("{添加保存}", createAddEditCode())
            End If

            template_Designer_content = template_Designer_content.Replace("{事件处理}", eventDeal)

            ' The code-behind template gets the identical set of replacements, so either template
            ' may hold any marker.
            template_content = template_content.Replace("{控件声明}", label_sb)
            template_content = template_content.Replace("{控件创建}", control_sb)
            template_content = template_content.Replace("{控件属性}", properties_sb)
            template_content = template_content.Replace("{控件添加}", add_sb)
            template_content = template_content.Replace("{className}", dt.TableName & "Add")
            template_content = template_content.Replace("{初始化}", init & init_getdata & init_fill)

            If binary = True Then
                template_content = template_content.Replace("{添加保存}", createAddEditCode_binnay())
            Else
                template_content = template_content.Replace("{添加保存}", createAddEditCode())
            End If

            template_content = template_content.Replace("{事件处理}", eventDeal)


            ' With an empty path, nothing is written and the text is only returned.
            If path <> "" Then
                ' Existing files are overwritten (append False), and each output file is named
                ' after the table with an _add suffix, written as GB2312.
                Dim sw As New StreamWriter(path & "\" & dt.TableName & "_add.Designer.vb", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(template_Designer_content)
                sw.Close()

                sw = New StreamWriter(path & "\" & dt.TableName & "_add.vb", False, System.Text.Encoding.GetEncoding("gb2312"))
                sw.Write(template_content)
                sw.Close()

                ' The template .resx is copied with overwrite on, and is where the generated
                ' masked boxes read their OcxState resources from.
                File.Copy(System.Windows.Forms.Application.StartupPath & "\vb.net\template_no_other\list_add.resx", path & "\" & dt.TableName & "_add.resx", True)

            End If

            ' The caller receives both generated files in one string, Designer text first.
            createListAdd = template_Designer_content & vbCrLf & vbCrLf & template_content

        Catch ex As Exception
            ' Any exception, including a missing template or a missing column in dt, shows the
            ' stack trace and gives an empty result, with no partial text returned.
            MessageBox.Show(ex.StackTrace)
            createListAdd = ""
        End Try
    End Function


End Class
