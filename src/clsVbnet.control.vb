' Generates the source text of a Windows Forms add/edit form from the rows of the class's dt
' table, where each row describes one field by its name, caption, edit type and options.
' createControl walks the rows marked FormShow and builds several parallel code fragments for
' each: declarations, constructor calls, property blocks, Controls.Add calls, combo box fills,
' record-loading code and lookup-button handlers. These fragments are then substituted into the
' control.vb template read from the vb.net folder under the startup path. The output of
' createAddEditCode_control and createAddEditCode_control_check fills the save and check slots. A
' row with missing options raises a message box, but generation still continues.
Imports guanlian_help.Power
Imports System.IO
Imports System.Text

Imports UnRARNET
Partial Public Class clsVbnet

    '单纯的添加控件
    Function createControl(ByVal columns As Integer, ByVal rowHeight As Integer, ByVal labelLeft As Integer) As String
        ' Each string collects one kind of generated code across all fields. pub holds Friend
        ' WithEvents declarations, sd the New calls and BeginInit calls, settings the
        ' designer-style property blocks, sd2 the Controls.Add and EndInit calls, eventlist the
        ' button handlers, initform the form-load combo fills and initControlCode the edit-mode
        ' loading code.
        Dim sd As String = ""
        Dim pub As String = ""
        Dim sd2 As String = ""
        Dim settings As String = ""
        Dim eventlist As String = ""
        Dim initform As String = ""
        Dim controlList As String = ""
        Dim initControlCode As String = ""
        Dim i As Integer
        ' Layout state is shared by every branch. temp_l is the caption label x, temp_c the input
        ' control x and temp_tip the tip label x; all start at 0 and move right as fields are
        ' emitted.
        Dim temp_c As Integer
        Dim width As Integer
        Dim temp_l As Integer
        Dim temp_tip As Integer
        Dim j As Integer
        j = rowHeight
        ' width is used as a y coordinate, not a size. Input controls are placed at y = 56 (width
        ' - 4) and tip labels at y = 60, below the caption labels at y = 20.
        width = 60
        ' tempEnd numbers the generated TabIndex values and the 'LabelN' comments. It starts at 1
        ' and rises by one per shown field, plus one more when that field has a tip.
        Dim tempEnd As Integer = 1
        columns = 1
        ' j is reused below as the item index in the check box branch.
        j = 0
        ' The generated loading code runs only when the form's flag is "mod". It re-reads the
        ' record by id into dt, and each field branch appends a line that copies its column from
        ' dt.Rows(0) into the control. The If opened here is closed after the field loop.
        initControlCode = initControlCode & "       '初始化控件的值" & vbCrLf
        initControlCode = initControlCode & "       If flag = ""mod"" Then" & vbCrLf
        ' The id is concatenated straight into the generated SELECT, and the generated code reuses
        ' the names flag, id, sql and dt, so the produced class has to provide all four.
        initControlCode = initControlCode & "          sql = ""select * from " & dt.TableName & " where id="" & id" & vbCrLf
        initControlCode = initControlCode & "          dt = Power.GetDataTable(sql)" & vbCrLf
        ' Rows whose FormShow is False produce no code at all and do not advance the layout or tab
        ' counters.
        For i = 0 To dt.Rows.Count - 1
            If dt.Rows(i)("FormShow") = True Then
                ' The tip label sits 140 pixels right of the control. For the third shown field
                ' temp_c is 200, so the control lands at (200, 56) and its tip at (340, 60).
                temp_tip = temp_c + 140
                ' Every shown field gets a caption label named lbl_ plus the field name, whatever
                ' its edit type, even when the edit type below emits nothing.
                pub = pub & "    Friend WithEvents lbl_" & dt.Rows(i)("field") & " As System.Windows.Forms.Label" & vbCrLf
                sd = sd & "        Me.lbl_" & dt.Rows(i)("field") & " = New System.Windows.Forms.Label" & vbCrLf
                settings = settings & "        'Label" & tempEnd & vbCrLf
                settings = settings & "        '" & vbCrLf
                settings = settings & "        Me.lbl_" & dt.Rows(i)("field") & ".AutoSize = True" & vbCrLf
                settings = settings & "        Me.lbl_" & dt.Rows(i)("field") & ".Location = New System.Drawing.Point(" & temp_l & ", " & 20 & ")" & vbCrLf
                settings = settings & "        Me.lbl_" & dt.Rows(i)("field") & ".Name = ""lbl_" & dt.Rows(i)("field") & """" & vbCrLf
                settings = settings & "        Me.lbl_" & dt.Rows(i)("field") & ".Size = New System.Drawing.Size(42, 17)" & vbCrLf
                ' All caption labels get TabIndex 2; only input controls take the running tempEnd
                ' number.
                settings = settings & "        Me.lbl_" & dt.Rows(i)("field") & ".TabIndex = 2" & vbCrLf
                settings = settings & "        Me.lbl_" & dt.Rows(i)("field") & ".Text = """ & dt.Rows(i)("caption") & """" & vbCrLf
                settings = settings & "        '" & vbCrLf
                sd2 = sd2 & "        Me.Controls.Add(Me.lbl_" & dt.Rows(i)("field") & ")" & vbCrLf
                ' The edit type text picks the input control. The comparison is case-sensitive,
                ' and a value matching no case leaves the field with only its caption label and
                ' any tip label.
                Select Case dt.Rows(i)("EditType").ToString()
                    Case "MaskedBox"

                        ' An ActiveX masked edit box. BeginInit is emitted with its construction
                        ' and EndInit after it is added, so both calls bracket the property block
                        ' in the generated InitializeComponent.
                        pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & " As AxMSMask.AxMaskEdBox" & vbCrLf
                        sd = sd & "        Me." & dt.Rows(i)("Field") & " = New AxMSMask.AxMaskEdBox" & vbCrLf
                        sd = sd & "        CType(Me." & dt.Rows(i)("Field") & ", System.ComponentModel.ISupportInitialize).BeginInit()" & vbCrLf
                        settings = settings & "        '" & dt.Rows(i)("Field") & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c & ", " & width - 4 & ")" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Name = """ & dt.Rows(i)("Field") & """" & vbCrLf
                        ' The control state is loaded from the form's resources under the key
                        ' '<Field>.OcxState', so the generated form needs a matching resource
                        ' entry.
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".OcxState = CType(resources.GetObject(""" & dt.Rows(i)("Field") & """.OcxState"", System.Windows.Forms.AxHost.State)" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(100, 21)" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & ")" & vbCrLf
                        sd2 = sd2 & "        CType(Me." & dt.Rows(i)("Field") & ", System.ComponentModel.ISupportInitialize).EndInit()" & vbCrLf
                    ' One radio button per field, 160 pixels wide and captioned with the field
                    ' caption. No edit-mode loading line is emitted for it.
                    Case "optionbox"
                        '单选按钮
                        pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & " As System.Windows.Forms.RadioButton" & vbCrLf
                        sd = sd & "        Me." & dt.Rows(i)("Field") & " = New System.Windows.Forms.RadioButton" & vbCrLf
                        settings = settings & "        '" & dt.Rows(i)("Field") & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c & ", " & width - 4 & ")" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Name = """ & dt.Rows(i)("Field") & """" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(160, 21)" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Text =  """ & dt.Rows(i)("caption") & """" & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & ")" & vbCrLf
                    Case "checkbox"
                        '多选框
                        If dt.Rows(i)("checkValue") <> "" Then
                            Dim checkValue As String
                            Dim temp1 As String
                            Dim temp2 As String
                            Dim array1() As String
                            Dim array2() As String
                            checkValue = Trim(dt.Rows(i)("checkValue"))
                            ' Passing the String vbCrLf to Split converts it to its first
                            ' character, a carriage return. Each item after the first therefore
                            ' keeps a leading line feed, which is stripped from the value part
                            ' further down.
                            array1 = checkValue.Split(vbCrLf)
                            ' The generated code splits the stored column value on commas. For
                            ' each stored value, it ticks every box whose Tag equals it. The For
                            ' opened here wraps the per-box If blocks, and its Next is emitted
                            ' after the option loop.
                            initControlCode = initControlCode & "       Dim " & dt.Rows(i)("Field") & " As String = dt.Rows(0)(""" & dt.Rows(i)("Field") & """)" & vbCrLf
                            initControlCode = initControlCode & "       Dim " & dt.Rows(i)("Field") & "_i As Integer" & vbCrLf
                            initControlCode = initControlCode & "       Dim " & dt.Rows(i)("Field") & "Array() As String" & vbCrLf
                            initControlCode = initControlCode & "       " & dt.Rows(i)("Field") & "Array = " & dt.Rows(i)("Field") & ".Split("",""" & ")" & vbCrLf
                            initControlCode = initControlCode & "       For " & dt.Rows(i)("Field") & "_i = 0 To " & dt.Rows(i)("Field") & "Array.Length-1" & vbCrLf
                            For j = 0 To array1.Length - 1
                                ' Only lines with a '|' after the first character become boxes. A
                                ' skipped line still consumes an index j, so the names and x
                                ' positions of later boxes keep the gap.
                                If (array1(j).IndexOf("|") > 0) Then
                                    array1(j) = array1(j).Replace(vbCrLf, "")
                                    ' For the line feed followed by '2|Blue', the value '2'
                                    ' becomes the Tag once the line feed is removed, and 'Blue'
                                    ' becomes the Text. Anything after a second '|' is ignored.
                                    array2 = array1(j).Split("|")
                                    temp1 = array2(1)
                                    temp2 = array2(0).Replace(vbLf, "")
                                    ' Each box is named after the field plus its index and placed
                                    ' 80 pixels right of the previous one. Items 0 and 1 of a
                                    ' field at x 200 sit at 200 and 280.
                                    pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & j & " As System.Windows.Forms.CheckBox" & vbCrLf
                                    sd = sd & "        Me." & dt.Rows(i)("Field") & j & " = New System.Windows.Forms.CheckBox" & vbCrLf
                                    settings = settings & "        '" & dt.Rows(i)("Field") & j & vbCrLf
                                    settings = settings & "        '" & vbCrLf
                                    settings = settings & "        Me." & dt.Rows(i)("Field") & j & ".Location = New System.Drawing.Point(" & temp_c + (j * 80) & ", " & width - 4 & ")" & vbCrLf
                                    settings = settings & "        Me." & dt.Rows(i)("Field") & j & ".Name = """ & dt.Rows(i)("Field") & j & """" & vbCrLf
                                    settings = settings & "        Me." & dt.Rows(i)("Field") & j & ".Size = New System.Drawing.Size(80, 21)" & vbCrLf
                                    settings = settings & "        Me." & dt.Rows(i)("Field") & j & ".TabIndex = " & tempEnd & vbCrLf
                                    settings = settings & "        Me." & dt.Rows(i)("Field") & j & ".Text =  """ & temp1 & """" & vbCrLf
                                    settings = settings & "        Me." & dt.Rows(i)("Field") & j & ".Tag =  """ & temp2 & """" & vbCrLf
                                    settings = settings & "        '" & vbCrLf
                                    sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & j & ")" & vbCrLf

                                    initControlCode = initControlCode & "       If " & dt.Rows(i)("Field") & j & ".Tag = " & dt.Rows(i)("Field") & "Array(" & dt.Rows(i)("Field") & "_i) Then" & vbCrLf
                                    initControlCode = initControlCode & "           " & dt.Rows(i)("Field") & j & ".Checked = True" & vbCrLf
                                    initControlCode = initControlCode & "       End If" & vbCrLf
                                End If
                            Next
                            initControlCode = initControlCode & "       Next" & vbCrLf
                        Else
                            ' The warning names the field and its caption. Generation continues,
                            ' and the field's label is still produced.
                            MessageBox.Show("请设置多选框" & dt.Rows(i)("Field") & "(" & dt.Rows(i)("caption") & ")" & "的选项值!", "Information", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                        End If
                    ' A drop-down list whose items come from fixed values, a lookup table, or
                    ' both.
                    Case "combox"
                        pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & " As System.Windows.Forms.ComboBox" & vbCrLf
                        sd = sd & "        Me." & dt.Rows(i)("Field") & " = New System.Windows.Forms.ComboBox" & vbCrLf
                        settings = settings & "        '" & dt.Rows(i)("Field") & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        If dt.Rows(i)("comboxValue").ToString().Trim() <> "" Then
                            Dim j2 As Integer
                            Dim comboxValue As String
                            Dim s1() As String
                            comboxValue = ""
                            ' The same carriage-return split as for check boxes. Both line feed
                            ' and carriage return are then removed from each item, and blank items
                            ' are skipped.
                            s1 = Trim(dt.Rows(i)("comboxValue")).Split(vbCrLf)
                            For j2 = 0 To s1.Length - 1
                                s1(j2) = s1(j2).Replace(vbLf, "")
                                s1(j2) = s1(j2).Replace(vbCr, "")

                                If s1(j2) <> "" And s1(j2) <> vbCrLf Then
                                    ' Each value is wrapped in quotes and followed by a comma, and
                                    ' the last comma is cut off afterwards. Lines 'A' and 'B'
                                    ' yield "A","B" for the generated AddRange array.
                                    comboxValue = comboxValue & """" & s1(j2) & ""","
                                End If
                            Next
                            comboxValue = comboxValue.Substring(0, comboxValue.Length - 1)
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".Items.AddRange(New Object() {" & comboxValue & "})" & vbCrLf
                        End If
                        ' A lookup table fills the list at form load through Power.initCombox. The
                        ' arguments are the table, then the title, relation, comboxTabletjField
                        ' and order-by fields, then a '--caption--' item. The call is emitted when
                        ' either the relation or the title field is set.
                        If dt.Rows(i)("comboxTable") <> "" Then
                            If dt.Rows(i)("comboxTableRelationField") <> "" Or dt.Rows(i)("comboxTableTitleField") <> "" Then
                                initform = initform & "       Power.initCombox(" & dt.Rows(i)("Field") & ", """ & dt.Rows(i)("comboxTable") & """, """ & dt.Rows(i)("comboxTableTitleField") & """, """ & dt.Rows(i)("comboxTableRelationField") & """,""" & dt.Rows(i)("comboxTabletjField") & """,""" & dt.Rows(i)("comboxTableOrderbyField") & """,""--" & dt.Rows(i)("caption") & "--"")" & vbCrLf
                            Else
                                MessageBox.Show("请设置组合框的关联字段和提示字段!", "Information", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)
                            End If

                        End If
                        ' The combo shares the standard control position and the 80-pixel width.
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c & ", " & width - 4 & ")" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Name = """ & dt.Rows(i)("Field") & """" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(80, 21)" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Text = """"" & vbCrLf
                        ' DropDownList limits the user to the listed items, so the loading code
                        ' has to select an existing entry rather than set free text.
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList" & vbCrLf

                        settings = settings & "        '" & vbCrLf
                        sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & ")" & vbCrLf
                        ' In edit mode, a table-backed list passes its relation field name to
                        ' Power.setCombox together with the stored value, while a fixed list
                        ' passes only the stored value. Each missing setting only triggers a
                        ' warning.
                        If dt.Rows(i)("comboxTable") <> "" Then
                            If dt.Rows(i)("comboxTableRelationField") <> "" Then
                                initControlCode = initControlCode & "       Power.setCombox(" & dt.Rows(i)("Field") & ", """ & dt.Rows(i)("comboxTableRelationField") & """, dt.Rows(0)(""" & dt.Rows(i)("Field") & """))" & vbCrLf
                            Else
                                MessageBox.Show("请设置" & dt.Rows(i)("Field") & "的【组合框关联字段】！", "Information", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)
                            End If
                        Else
                            If dt.Rows(i)("comboxValue") <> "" Then
                                initControlCode = initControlCode & "       Power.setCombox(" & dt.Rows(i)("Field") & ", dt.Rows(0)(""" & dt.Rows(i)("Field") & """))" & vbCrLf
                            Else
                                MessageBox.Show("请设置" & dt.Rows(i)("Field") & "的【组合框值】！", "Information", MessageBoxButtons.OK, _
                                    MessageBoxIcon.Exclamation)
                            End If
                        End If

                    Case "textbox"
                        ' A dialog field generates three controls. A visible subject_ text box
                        ' shows the looked-up title, a Select button opens the picker, and a
                        ' hidden text box named after the field itself holds the stored key.
                        If dt.Rows(i)("isDialog") = True Then
                            '这是一个弹出对话框
                            pub = pub & "    Friend WithEvents subject_" & dt.Rows(i)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                            sd = sd & "        Me.subject_" & dt.Rows(i)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                            settings = settings & "        'subject_" & dt.Rows(i)("caption") & vbCrLf
                            settings = settings & "        '" & vbCrLf
                            settings = settings & "        Me.subject_" & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c & ", " & width - 4 & ")" & vbCrLf
                            settings = settings & "        Me.subject_" & dt.Rows(i)("Field") & ".Name = ""subject_" & dt.Rows(i)("Field") & """" & vbCrLf
                            settings = settings & "        Me.subject_" & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                            settings = settings & "        Me.subject_" & dt.Rows(i)("Field") & ".Text = """"" & vbCrLf
                            settings = settings & "        Me.subject_" & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(80, 25)" & vbCrLf
                            settings = settings & "        '" & vbCrLf
                            sd2 = sd2 & "        Me.Controls.Add(Me.subject_" & dt.Rows(i)("Field") & ")" & vbCrLf
                            ' In edit mode, the visible box shows the title that
                            ' power.getTableTitle finds in dialog_table for the stored key,
                            ' matching on dialog_field and reading dialog_title_field.
                            initControlCode = initControlCode & "       subject_" & dt.Rows(i)("Field") & ".Text = power.getTableTitle(""" & dt.Rows(i)("dialog_table") & """,""" & dt.Rows(i)("dialog_field") & """,""" & dt.Rows(i)("dialog_title_field") & """,dt.rows(0)(""" & dt.Rows(i)("Field") & """))" & vbCrLf
                            pub = pub & "    Friend WithEvents bt_" & dt.Rows(i)("Field") & " As System.Windows.Forms.Button" & vbCrLf
                            sd = sd & "        Me.bt_" & dt.Rows(i)("Field") & " = New System.Windows.Forms.Button" & vbCrLf
                            settings = settings & "        '" & vbCrLf
                            settings = settings & "        'bt_" & dt.Rows(i)("Field") & vbCrLf
                            settings = settings & "        '" & vbCrLf
                            settings = settings & "        Me.bt_" & dt.Rows(i)("Field") & ".FlatStyle = System.Windows.Forms.FlatStyle.Flat" & vbCrLf
                            ' The button sits right after the 80-pixel subject box with a 2-pixel
                            ' gap, at x = temp_c + 82.
                            settings = settings & "        Me.bt_" & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c + 80 + 2 & ", " & width - 4 & ")" & vbCrLf
                            settings = settings & "        Me.bt_" & dt.Rows(i)("Field") & ".Name = ""bt_" & dt.Rows(i)("Field") & """" & vbCrLf
                            settings = settings & "        Me.bt_" & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(24, 25)" & vbCrLf
                            ' The button's TabIndex is fixed at 61, outside the tempEnd numbering.
                            settings = settings & "        Me.bt_" & dt.Rows(i)("Field") & ".TabIndex = 61" & vbCrLf
                            settings = settings & "        Me.bt_" & dt.Rows(i)("Field") & ".Text = ""Select""" & vbCrLf
                            settings = settings & "        Me.bt_" & dt.Rows(i)("Field") & ".UseVisualStyleBackColor = True" & vbCrLf
                            sd2 = sd2 & "        Me.Controls.Add(Me.bt_" & dt.Rows(i)("Field") & ")" & vbCrLf

                            ' The click handler opens the form class named in dialog_form with
                            ' flag "select" and returnField set. On OK, it writes frm.selectValue
                            ' into the hidden box and that value's looked-up title into the
                            ' subject box, so the dialog form must expose flag, returnField and
                            ' selectValue.
                            eventlist = eventlist & "    Private Sub bt_" & dt.Rows(i)("Field") & "_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_" & dt.Rows(i)("Field") & ".Click" & vbCrLf
                            eventlist = eventlist & "        Dim frm As New " & dt.Rows(i)("dialog_form") & "" & vbCrLf
                            eventlist = eventlist & "        frm.flag = ""select""" & vbCrLf
                            eventlist = eventlist & "        frm.returnField = """ & dt.Rows(i)("dialog_field") & """" & vbCrLf
                            eventlist = eventlist & "        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then" & vbCrLf
                            eventlist = eventlist & "            subject_" & dt.Rows(i)("Field") & ".Text = getTableTitle(""" & dt.Rows(i)("dialog_table") & """, """ & dt.Rows(i)("dialog_field") & """, """ & dt.Rows(i)("dialog_title_field") & """, frm.selectValue)" & vbCrLf
                            eventlist = eventlist & "            " & dt.Rows(i)("Field") & ".Text = frm.selectValue" & vbCrLf
                            eventlist = eventlist & "        End If" & vbCrLf
                            eventlist = eventlist & "    End Sub" & vbCrLf & vbCrLf
                            pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                            sd = sd & "        Me." & dt.Rows(i)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                            settings = settings & "        '" & dt.Rows(i)("caption") & vbCrLf
                            settings = settings & "        '" & vbCrLf
                            ' The hidden key box is placed just past the button, at temp_c + 106
                            ' (80 + 24 + 1 + 1).
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c + 80 + 24 + 1 + 1 & ", " & width - 4 & ")" & vbCrLf
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".Name = """ & dt.Rows(i)("Field") & """" & vbCrLf
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                            ' Numeric column types start the box at '0' instead of empty text. The
                            ' same type list is checked again for plain text boxes below.
                            If dt.Rows(i)("Type") = "int" Or dt.Rows(i)("Type") = "bigint" Or dt.Rows(i)("Type") = "decimal" Or dt.Rows(i)("Type") = "float" Or dt.Rows(i)("Type") = "numeric" Or dt.Rows(i)("Type") = "tinyint" Then
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".Text = ""0""" & vbCrLf
                            Else
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".Text = """"" & vbCrLf
                            End If
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(20, 25)" & vbCrLf
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".Visible = False" & vbCrLf
                            settings = settings & "        '" & vbCrLf
                            sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & ")" & vbCrLf
                            ' The key is loaded into the hidden box, separately from the title
                            ' shown in the subject box.
                            initControlCode = initControlCode & "       " & dt.Rows(i)("Field") & ".Text = dt.Rows(0)(""" & dt.Rows(i)("Field") & """)" & vbCrLf

                        Else
                            pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & " As System.Windows.Forms.TextBox" & vbCrLf
                            sd = sd & "        Me." & dt.Rows(i)("Field") & " = New System.Windows.Forms.TextBox" & vbCrLf
                            settings = settings & "        '" & dt.Rows(i)("caption") & vbCrLf
                            settings = settings & "        '" & vbCrLf
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c & ", " & width - 4 & ")" & vbCrLf
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".Name = """ & dt.Rows(i)("Field") & """" & vbCrLf
                            settings = settings & "        Me." & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                            If dt.Rows(i)("Type") = "int" Or dt.Rows(i)("Type") = "bigint" Or dt.Rows(i)("Type") = "decimal" Or dt.Rows(i)("Type") = "float" Or dt.Rows(i)("Type") = "numeric" Or dt.Rows(i)("Type") = "tinyint" Then
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".Text = ""0""" & vbCrLf
                            Else
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".Text = """"" & vbCrLf
                            End If
                            ' A multi-line field doubles the height to 42 and adds a vertical
                            ' scroll bar. Single-line fields stay at 80 by 21.
                            If dt.Rows(i)("multi") = True Then
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".Multiline = true" & vbCrLf
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".ScrollBars = System.Windows.Forms.ScrollBars.Vertical" & vbCrLf
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(80, 42)" & vbCrLf
                            Else
                                settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(80, 21)" & vbCrLf
                            End If
                            settings = settings & "        '" & vbCrLf
                            sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & ")" & vbCrLf
                            ' Plain text boxes load the stored column value directly as text.
                            initControlCode = initControlCode & "       " & dt.Rows(i)("Field") & ".Text = dt.Rows(0)(""" & dt.Rows(i)("Field") & """)" & vbCrLf
                        End If
                    ' A short-format date picker at the standard control position.
                    Case "datetimepicker"

                        pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & " As System.Windows.Forms.DateTimePicker" & vbCrLf
                        sd = sd & "        Me." & dt.Rows(i)("Field") & " = New System.Windows.Forms.DateTimePicker" & vbCrLf
                        settings = settings & "        '" & dt.Rows(i)("caption") & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Format = System.Windows.Forms.DateTimePickerFormat.Short" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c & ", " & width - 4 & ")" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Name = """ & dt.Rows(i)("Field") & """" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(80, 21)" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                        ' ShowUpDown is written as a commented-out line in the generated code, so
                        ' the picker keeps its drop-down calendar.
                        settings = settings & "        'Me." & dt.Rows(i)("Field") & ".ShowUpDown = True" & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & ")" & vbCrLf
                        ' In edit mode, the stored column value is assigned directly to Value.
                        initControlCode = initControlCode & "       " & dt.Rows(i)("Field") & ".value = dt.Rows(0)(""" & dt.Rows(i)("Field") & """)" & vbCrLf
                    ' A 40-pixel numeric spinner, with BeginInit and EndInit emitted in the same
                    ' pairing as the masked box.
                    Case "numericupdown"
                        pub = pub & "    Friend WithEvents " & dt.Rows(i)("Field") & " As System.Windows.Forms.NumericUpDown" & vbCrLf
                        sd = sd & "        Me." & dt.Rows(i)("Field") & " = New System.Windows.Forms.NumericUpDown" & vbCrLf
                        sd = sd & "        CType(Me." & dt.Rows(i)("Field") & ", System.ComponentModel.ISupportInitialize).BeginInit()" & vbCrLf
                        settings = settings & "        '" & dt.Rows(i)("caption") & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Location = New System.Drawing.Point(" & temp_c & ", " & width - 4 & ")" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Name = """ & dt.Rows(i)("Field") & """" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".Size = New System.Drawing.Size(40, 21)" & vbCrLf
                        settings = settings & "        Me." & dt.Rows(i)("Field") & ".TabIndex = " & tempEnd & vbCrLf
                        settings = settings & "        '" & vbCrLf
                        sd2 = sd2 & "        Me.Controls.Add(Me." & dt.Rows(i)("Field") & ")" & vbCrLf
                        sd2 = sd2 & "        CType(Me." & dt.Rows(i)("Field") & ", System.ComponentModel.ISupportInitialize).EndInit()" & vbCrLf

                        initControlCode = initControlCode & "       " & dt.Rows(i)("Field") & ".value = dt.Rows(0)(""" & dt.Rows(i)("Field") & """)" & vbCrLf
                End Select
                ' A non-empty tip adds a label at (temp_tip, 60) and takes its own tempEnd number,
                ' so a field with a tip moves the next field's TabIndex up by two.
                If dt.Rows(i)("tip") <> "" Then
                    tempEnd = tempEnd + 1
                    pub = pub & "    Friend WithEvents lblTip_" & dt.Rows(i)("field") & " As System.Windows.Forms.Label" & vbCrLf
                    sd = sd & "        Me.lblTip_" & dt.Rows(i)("field") & " = New System.Windows.Forms.Label" & vbCrLf
                    settings = settings & "        'Label" & tempEnd & vbCrLf
                    settings = settings & "        '" & vbCrLf
                    settings = settings & "        Me.lblTip_" & dt.Rows(i)("field") & ".AutoSize = True" & vbCrLf
                    settings = settings & "        Me.lblTip_" & dt.Rows(i)("field") & ".Location = New System.Drawing.Point(" & temp_tip & ", " & width & ")" & vbCrLf
                    settings = settings & "        Me.lblTip_" & dt.Rows(i)("field") & ".Name = ""lblTip_" & dt.Rows(i)("field") & """" & vbCrLf
                    settings = settings & "        Me.lblTip_" & dt.Rows(i)("field") & ".Size = New System.Drawing.Size(42, 17)" & vbCrLf
                    settings = settings & "        Me.lblTip_" & dt.Rows(i)("field") & ".TabIndex = 2" & vbCrLf
                    settings = settings & "        Me.lblTip_" & dt.Rows(i)("field") & ".Text = """ & dt.Rows(i)("tip") & """" & vbCrLf
                    settings = settings & "        '" & vbCrLf
                    sd2 = sd2 & "        Me.Controls.Add(Me.lblTip_" & dt.Rows(i)("field") & ")" & vbCrLf
                End If
                ' Advance one 100-pixel column. temp_c always equals temp_l afterwards, so each
                ' control starts at the same x as its caption.
                temp_l = temp_l + 100
                temp_c = temp_l
                tempEnd = tempEnd + 1
            End If
        Next
        ' Closes the edit-mode If that was opened before the field loop.
        initControlCode = initControlCode & "      End If" & vbCrLf
        Dim sLine As String
        Dim sr As StreamReader
        Dim path As String = "control.vb"

        ' The template is read with the system default ANSI encoding from vb.net\control.vb under
        ' the application folder; a missing file raises an exception here.
        sr = New StreamReader(Application.StartupPath & "\vb.net\" & path, Encoding.Default) '读文件
        Dim temp5 As String = ""
        ' temp5 is emitted entirely as comments in the generated form. It shows how add or mod
        ' mode could be chosen by looking up a record through wl_id.
        temp5 = vbCrLf
        temp5 = temp5 & "        '先查找有没有这条记录，如果有则调出来" & vbCrLf
        temp5 = temp5 & "        'sql = ""select top 1 id from " & dt.TableName & " where wl_id="" & wid" & vbCrLf
        temp5 = temp5 & "        'dt = Power.GetDataTable(sql)" & vbCrLf
        temp5 = temp5 & "        'If dt.Rows.Count = 0 Then" & vbCrLf
        temp5 = temp5 & "        '   flag = ""add""" & vbCrLf
        temp5 = temp5 & "        'Else" & vbCrLf
        temp5 = temp5 & "        '   flag = ""mod""" & vbCrLf
        temp5 = temp5 & "        '   id = dt.Rows(0)(""id"")" & vbCrLf
        temp5 = temp5 & "        'End If" & vbCrLf & vbCrLf

        sLine = sr.ReadToEnd
        sr.Close()


        ' Each template placeholder receives one fragment, at every place it occurs. The class
        ' name becomes the table name plus 'Add', and the form-load slot gets the combo fills
        ' followed by temp5.
        sLine = sLine.Replace("{控件声明}", pub)
        sLine = sLine.Replace("{控件创建}", sd)
        sLine = sLine.Replace("{控件属性}", settings)
        sLine = sLine.Replace("{控件添加}", sd2)
        sLine = sLine.Replace("{className}", dt.TableName & "Add")
        sLine = sLine.Replace("{初始化控件}", initform & temp5)
        sLine = sLine.Replace("{初始化代码}", initControlCode)
        ' The save and validation code come from createAddEditCode_control and
        ' createAddEditCode_control_check, which are called at this point.
        sLine = sLine.Replace("{添加保存}", createAddEditCode_control())
        sLine = sLine.Replace("{事件处理}", eventlist)
        sLine = sLine.Replace("{检查}", createAddEditCode_control_check())
        ' The finished source is returned as text; nothing is written to disk here.
        Return sLine


    End Function
End Class
